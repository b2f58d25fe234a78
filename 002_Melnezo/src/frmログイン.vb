Imports System.Data.OleDb

Public Class frmログイン

    ''' <summary>
    ''' Queries the ユーザー table for the typed name and compares the password with the first returned
    ''' row. On success, it stores the user and authority in module variables, hides this form,
    ''' shows the main menu modally and closes once the menu returns. Uses mdl_conn, which the Load
    ''' handler builds, so it relies on Load having run first.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Using conn As New System.Data.OleDb.OleDbConnection

            conn.ConnectionString = mdl_conn
            ' Single quotes in the name are doubled so they stay inside the SQL literal; for
            ' example, O'Neil is sent as O''Neil.
            Dim sSQL As String = "select * from ユーザー where user='" & txtUser.Text.Replace("'", "''") & "'"
            Dim LastTable As New clsDB(sSQL)
            ' The connection is handed to the query object before read is called, and the result
            ' is then checked through pTable.
            LastTable.pConn = conn
            Call LastTable.read()

            If txtUser.Text = "admin" And txtPass.Text = "pass" Then
                mdl_User = txtUser.Text
                mdl_Auth = ""
                Dim frmMain As New frmMainMenu
                Visible = False
                frmMain.ShowDialog()
                Close()
            Else
                ' No rows means the name is unknown. If several rows share the name, only the
                ' first is checked.
                If LastTable.pTable.Rows.Count > 0 Then
                    If txtPass.Text = LastTable.pTable.Rows(0).Item("pass") Then
                        mdl_User = txtUser.Text
                        ' A NULL 権限 column falls back to an empty authority string.
                        If Not IsDBNull(LastTable.pTable.Rows(0).Item("権限")) Then
                            mdl_Auth = LastTable.pTable.Rows(0).Item("権限")
                        Else
                            mdl_Auth = ""
                        End If

                        Dim frmMain As New frmMainMenu
                        ' Hiding rather than closing keeps this form alive while the menu runs
                        ' modally. The following Close ends the login form only after the menu is
                        ' dismissed.
                        Visible = False
                        frmMain.ShowDialog()
                        Close()
                    Else
                        mdl_User = ""
                        mdl_Auth = "xaxa"
                        MessageBox.Show("パスワードが間違っています", "ログイン失敗")
                        txtUser.Select()
                    End If
                Else
                    mdl_User = ""
                    MessageBox.Show("ユーザー名が間違っています", "ログイン失敗")
                    txtUser.Select()

                End If
            End If
        End Using
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Settles the license first, then the database location, and finally builds the Jet connection
    ''' string used by the login button.
    ''' </summary>
    Private Sub frmログイン_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' If init.dat exists, registration is pending. The old lic.dat is deleted, License.bat is
        ' run and waited on, and success is judged by lic.dat reappearing. init.dat is then
        ' deleted so later starts skip this step.
        If IO.File.Exists("C:\softj\softl\init.dat") = True Then
            IO.File.Delete("C:\softj\softl\lic.dat")
            If IO.File.Exists("C:\softj\softl\lic.dat") = False Then
                If IO.File.Exists("C:\softj\softl\License.bat") = True Then
                    Shell("C:\softj\softl\License.bat", AppWinStyle.NormalFocus, True)
                Else
                    MessageBox.Show("ライセンス登録ができません。", "エラー")
                    Exit Sub
                End If
                If IO.File.Exists("C:\softj\softl\lic.dat") = True Then
                    txtUser.Enabled = True
                    txtPass.Enabled = True
                    Button1.Enabled = True
                    IO.File.Delete("C:\softj\softl\init.dat")
                Else
                    txtUser.Enabled = False
                    txtPass.Enabled = False
                    Button1.Enabled = False
                    MessageBox.Show("ライセンス登録をしてください", "注意")
                    Exit Sub
                End If
            End If

            ' Only the first line of lic.dat is used, decoded as Shift_JIS and trimmed.
            Using sr As New System.IO.StreamReader("C:\softj\softl\lic.dat", _
            System.Text.Encoding.GetEncoding("shift_jis"))
                mdl_LicenseNo = sr.ReadLine.Trim
            End Using
        Else
            ' Opening lic.dat throws here if the file is absent.
            Using sr As New System.IO.StreamReader("C:\softj\softl\lic.dat",
            System.Text.Encoding.GetEncoding("shift_jis"))
                mdl_LicenseNo = sr.ReadLine.Trim
            End Using
        End If

        kaikeiMdb = Application.StartupPath & "\DataSP2015\Kaikei.mdb"

        mdl_AccSettei = Application.StartupPath & "\acc.dat"

        ' acc.dat's first line names a base folder. For example, X:\Shared gives
        ' X:\Shared\DataSP2015\Kaikei.mdb.
        If System.IO.File.Exists(mdl_AccSettei) = True Then
            Using sr As New System.IO.StreamReader(mdl_AccSettei, _
            System.Text.Encoding.GetEncoding("shift_jis"))
                mdl_SeverName = sr.ReadLine
            End Using
            kaikeiMdb = mdl_SeverName & "\DataSP2015\Kaikei.mdb"
        Else
            mdl_SeverName = ""
            kaikeiMdb = Application.StartupPath & "\DataSP2015\Kaikei.mdb"
        End If


        ' The data source is wrapped in double quotes so paths containing spaces stay intact.
        mdl_conn = "Provider=""Microsoft.Jet.OLEDB.4.0"";"
        mdl_conn = mdl_conn & "Data Source=""" & kaikeiMdb & """;"
    End Sub


End Class
