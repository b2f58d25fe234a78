' Finds installed copies of MelneZo.exe in folders named MelneZo* under the chosen drive root and
' under its SchoolProKaikei folder, and lists each one checked in LBKekka. The checked entries are
' then replaced with the copy beside this updater, after each is backed up. A search runs from the
' search button and again whenever a drive is picked in ComboBox1, and it refuses to run while a
' MelneZo process is running. Updating reads paths straight back from LBKekka's rows.
Imports System.IO

Public Class Form1

    Private pgname As String

    Public Shared Function PrevInstance() As Boolean
        ' The match is by process name alone, so a MelneZo process running from any folder counts.
        If Process.GetProcessesByName("MelneZo").Length > 0 Then 'If Runing 
            Return True
        Else
            Return False
        End If

    End Function


    Private Sub BtnKensaku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnKensaku.Click

        If PrevInstance() = True Then
            MessageBox.Show("対象プログラムが起動中です。停止して再度実行してください。", "起動確認")
            Exit Sub
        End If

        LBKekka.Items.Clear()
        ' The leading backslash is needed because folder paths from GetDirectories carry no
        ' trailing separator.
        pgname = "\MelneZo.exe"

        Call subDirGet01()
        ' This separator row splits the drive-root results from the SchoolProKaikei results and is
        ' added unchecked.
        LBKekka.Items.Add("+---------------------+")

        Call subDirGet02()

    End Sub

    Private Sub subDirGet01()

        Try


            Dim stFileName As String

            ' With the root "C:\" this searches folders such as C:\MelneZo*. Any error, such as a
            ' missing root, is swallowed and leaves the list partial.
            For Each stFileName In Directory.GetDirectories(ComboBox1.Text.Trim, "MelneZo*")
                If File.Exists(stFileName & pgname) Then
                    LBKekka.Items.Add(stFileName & pgname, True)
                Else
                    ' A blank row keeps one entry per matched folder even when it has no
                    ' executable.
                    LBKekka.Items.Add("")
                End If
            Next


        Catch ex As Exception

        End Try

    End Sub

    Private Sub subDirGet02()

        Try


            Dim stFileName As String

            ' The root is joined without a separator, so "C:\" gives C:\SchoolProKaikei.
            For Each stFileName In Directory.GetDirectories(ComboBox1.Text.Trim & "SchoolProKaikei", "MelneZo*")
                If File.Exists(stFileName & pgname) Then
                    LBKekka.Items.Add(stFileName & pgname, True)
                Else
                    LBKekka.Items.Add("")
                End If
            Next


        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        Me.Dispose()
    End Sub

    Private Sub BtnJikkou_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnJikkou.Click

        Dim Dtarget As String
        Dim Droot As String
        Dim Dpgname As String
        Dim successED As Decimal
        Dim FaildED As Decimal

        If LBKekka.Items.Count >= 1 Then

            ' Only checked rows are processed, and found executables are added already checked.
            For Each index As Integer In LBKekka.CheckedIndices

                Dtarget = LBKekka.Items(index).ToString
                Droot = IO.Path.GetDirectoryName(Dtarget)
                Dpgname = IO.Path.GetFileName(Dtarget)

                Try
                    ' A path that has vanished is skipped and counts as neither success nor
                    ' failure.
                    If File.Exists(Dtarget) = True Then

                        Dim fileAttr As FileAttributes

                        ' Backs up to bk\yyyyMMddHHmmssMelneZo.exe beside the target. No
                        ' overwrite: a missing bk folder or same-second name throws, the target
                        ' stays unreplaced and counts as failed.
                        File.Copy(Dtarget, Droot & "\bk\" & Now.Date.ToString("yyyyMMdd") & Now.ToString("HHmmss") & Dpgname)

                        fileAttr = File.GetAttributes(Dtarget)
                        ' Clearing read-only lets the overwriting copy below succeed.
                        fileAttr = fileAttr And Not FileAttributes.ReadOnly
                        File.SetAttributes(Dtarget, fileAttr)

                        ' The source is the file of the same name in the updater's own startup
                        ' folder.
                        File.Copy(Application.StartupPath & "\" & Dpgname, Dtarget, True)

                        fileAttr = File.GetAttributes(Dtarget)
                        ' This drops any read-only flag carried over from the source file.
                        fileAttr = fileAttr And Not FileAttributes.ReadOnly
                        File.SetAttributes(Dtarget, fileAttr)

                        successED = successED + 1

                    End If

                Catch ex As Exception
                    FaildED = FaildED + 1

                End Try

            Next

            MessageBox.Show(successED.ToString & "件更新しました。" & vbCrLf & _
                            "成功：" & successED.ToString & _
                            "失敗：" & FaildED.ToString, "終了")


        End If

    End Sub

    Private Sub SerchDrv()

        Dim stDisk As String

        For Each stDisk In IO.Directory.GetLogicalDrives
            ComboBox1.Items.Add(stDisk)
        Next

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SerchDrv()

        ComboBox1.Text = "C:\"
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Choosing a drive reruns the search against the new root.
        BtnKensaku_Click(Me, Nothing)

    End Sub

End Class
