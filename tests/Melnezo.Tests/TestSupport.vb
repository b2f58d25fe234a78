Imports System.Reflection

''' <summary>
''' Answers the dialogs a handler opens while a test runs, and keeps the texts of its message
''' boxes. A timer on the test's thread ticks inside the modal loop of the dialog.
''' A message box takes the next answer queued in Answers (OK or Yes when none is queued); any
''' other modal form is handed to OnForm, which works it and closes it.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Public OnForm As Action(Of Form)
    Private WithEvents m_Timer As New Timer With {.Interval = 50}
    Private ReadOnly m_Seen As New HashSet(Of Form)

    Public Sub New(Optional onForm As Action(Of Form) = Nothing)
        Me.OnForm = onForm
        m_Timer.Start()
    End Sub

    Private Sub m_Timer_Tick(sender As Object, e As EventArgs) Handles m_Timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(f)))
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                If Answers.Count > 0 Then
                    f.DialogResult = Answers.Dequeue()
                ElseIf buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel Then
                    f.DialogResult = DialogResult.Yes
                Else
                    f.DialogResult = DialogResult.OK
                End If
            ElseIf f.Modal AndAlso f.Visible AndAlso m_Seen.Add(f) Then
                If OnForm IsNot Nothing Then OnForm(f) Else f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
    End Sub
End Class

''' <summary>
''' What the tests share: a fresh database laid out from the schema that ships with the program,
''' and calls into the forms' private handlers.
''' </summary>
Public Module TestSupport

    ''' <summary>The repository's folder, found upwards from the tests' own folder.</summary>
    Public Function RepoPath(ParamArray parts() As String) As String
        Dim dir = New DirectoryInfo(Application.StartupPath)
        Do Until Directory.Exists(Path.Combine(dir.FullName, "002_Melnezo"))
            dir = dir.Parent
        Loop
        Return Path.Combine({dir.FullName}.Concat(parts).ToArray())
    End Function

    ''' <summary>
    ''' Lays out StartupPath\DataSP2015\Kaikei.mdb anew from the schema, and sets what frmログイン's
    ''' Load sets after the licence check (no acc.dat): kaikeiMdb, mdl_AccSettei, mdl_SeverName, mdl_conn.
    ''' </summary>
    Public Sub FreshDatabase()
        Dim dir = Path.Combine(Application.StartupPath, "DataSP2015")
        Directory.CreateDirectory(dir)
        Dim file = Path.Combine(dir, "Kaikei.mdb")
        IO.File.Delete(file)
        Using cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & file)
            cn.Open()
            For Each script In Directory.GetFiles(RepoPath("002_Melnezo", "src", "DataSP2015"), "*.sql").OrderBy(Function(s) s)
                Using cmd As New Mono.Data.Sqlite.SqliteCommand(IO.File.ReadAllText(script), cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
        kaikeiMdb = Application.StartupPath & "\DataSP2015\Kaikei.mdb"
        mdl_AccSettei = Application.StartupPath & "\acc.dat"
        mdl_SeverName = ""
        mdl_conn = "Provider=""Microsoft.Jet.OLEDB.4.0"";Data Source=""" & kaikeiMdb & """;"
    End Sub

    ''' <summary>Runs one of the database's statements (test data, checks).</summary>
    Public Function Sql(text As String) As DataTable
        Dim db As New clsDB(text)
        db.pConn = Stand("OleDbConnection", mdl_conn)
        db.read()
        Return db.pTable
    End Function

    ''' <summary>Runs a statement that changes the database (test data).</summary>
    Public Sub Exec(text As String, ParamArray values() As Object)
        Dim cn = Stand("OleDbConnection", mdl_conn), cmd = Stand("OleDbCommand", text, cn)
        For Each v In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        cn.Open()
        cmd.ExecuteNonQuery()
        cn.Dispose()
    End Sub

    ' The program's OleDb stand-in types share their names with System.Data's.
    Private Function Stand(name As String, ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(clsDB).Assembly.GetType("System.Data.OleDb." & name), args)
    End Function

    ''' <summary>Calls a form's private event handler as the control would.</summary>
    Public Sub Handler(form As Object, name As String, Optional e As EventArgs = Nothing)
        Dim m = form.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            m.Invoke(form, If(m.GetParameters().Length = 0, Nothing, {form, If(e, EventArgs.Empty)}))
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub
End Module
