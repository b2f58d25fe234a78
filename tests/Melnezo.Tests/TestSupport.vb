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
                ' The box's buttons stand in the order of its MessageBoxButtons (Yes/OK first, Cancel last);
                ' the answer is clicked, as the user would.
                Dim buttons = CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button()).Where(Function(b) b IsNot Nothing).ToArray()
                Dim answer = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                Select Case answer
                    Case DialogResult.No, DialogResult.Retry : buttons(1).PerformClick()
                    Case DialogResult.Cancel : buttons.Last().PerformClick()
                    Case Else : buttons(0).PerformClick()
                End Select
            ElseIf f.Modal AndAlso f.Visible AndAlso m_Seen.Add(f) Then
                ' Worked from the message queue, so that the timer goes on ticking for the boxes it opens.
                ' An exception there is kept among the messages, and the form closed.
                If OnForm Is Nothing Then
                    f.Close()
                Else
                    f.BeginInvoke(Sub()
                                      Try
                                          OnForm(f)
                                      Catch ex As Exception
                                          Messages.Add(ex.ToString())
                                          f.Close()
                                      End Try
                                  End Sub)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Also disposes the forms it was handed: the program leaves a closed dialog to the finalizer,
    ''' where Mono detaches it from its owner and can crash in GDI+.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timer.Dispose()
        For Each f In m_Seen
            f.Dispose()
        Next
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

    ''' <summary>
    ''' A new, closed connection on mdl_conn, of the program's OleDb stand-in (stubs/OleDb). Here the name
    ''' OleDbConnection alone is ambiguous: System.Data has one too, so the object is late-bound.
    ''' </summary>
    Public Function Connection() As Object
        Return Activator.CreateInstance(GetType(clsDB).GetProperty("pConn").PropertyType, mdl_conn)
    End Function

    ''' <summary>Runs one of the database's statements (test data, checks).</summary>
    Public Function Sql(text As String) As DataTable
        Dim db As New clsDB(text)
        db.pConn = Connection()
        db.read()
        Return db.pTable
    End Function

    ''' <summary>Runs a statement that changes the database (test data).</summary>
    Public Sub Exec(text As String, ParamArray values() As Object)
        Dim cn = Connection()
        Try
            Dim cmd = cn.CreateCommand()
            cmd.CommandText = text
            For Each v In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cn.Open()
            cmd.ExecuteNonQuery()
        Finally
            cn.Dispose()
        End Try
    End Sub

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
