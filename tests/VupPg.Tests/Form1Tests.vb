Imports System.Reflection
Imports System.Diagnostics
Imports VupPg

''' <summary>
''' 検索 and アップデート実行: Form1's own handlers on folders laid out under a temporary "drive".
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder. The trailing "/" lets the tests join
    ''' folder names to it by plain concatenation.
    ''' </summary>
    Private ReadOnly m_Drive As String = Path.Combine(Path.GetTempPath(), "vup-" & Guid.NewGuid().ToString("N")) & "/"

    Private Shared Sub Handler(form As Form1, name As String)
        ' The handler is invoked with the form as sender and EventArgs.Empty, as a click would
        ' pass them.
        GetType(Form1).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
    End Sub

    Private Shared Function Control(Of T)(form As Form1, name As String) As T
        ' The controls are read through properties, which may be non-public.
        Return CType(GetType(Form1).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(form), T)
    End Function

    Private Function Install(folder As String, withExe As Boolean) As String
        Dim dir = Path.Combine(m_Drive, folder)
        Directory.CreateDirectory(dir)
        ' The content "old" lets the update test tell an original exe from its replacement.
        If withExe Then File.WriteAllText(Path.Combine(dir, "MelneZo.exe"), "old")
        Return dir
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The whole temporary drive is deleted recursively after each test.
        Directory.Delete(m_Drive, True)
    End Sub

    Private Function Searched() As Form1
        Dim form As New Form1()
        ' Picking a drive in the combo searches at once.
        Dim combo = Control(Of ComboBox)(form, "ComboBox1")
        combo.Items.Add(m_Drive)
        combo.SelectedItem = m_Drive
        Return form
    End Function

    <Fact>
    Public Sub SearchListsEveryMelneZoFolderUnderTheDriveAndSchoolProKaikei()
        Install("MelneZoA", True)
        ' This folder has no exe and is expected not to be listed. "Other" has an exe, but it is
        ' expected not to be listed either, because its name does not match.
        Install("MelneZoEmpty", False)
        Install("Other", True)
        Install(Path.Combine("SchoolProKaikei", "MelneZo2021"), True)

        Using form = Searched()
            Dim list = Control(Of CheckedListBox)(form, "LBKekka")
            Dim rows = list.Items.Cast(Of Object).Select(Function(o) o.ToString()).ToList()
            ' The drive's folders come in the file system's order: a ticked path and a blank row.
            Assert.Equal({"", m_Drive & "MelneZoA\MelneZo.exe"}, rows.Take(2).OrderBy(Function(r) r).ToArray())
            ' The second group begins with a separator row. The listed paths end in "\MelneZo.exe"
            ' even where the drive side uses "/".
            Assert.Equal({"+---------------------+", m_Drive & "SchoolProKaikei/MelneZo2021\MelneZo.exe"}, rows.Skip(2).ToArray())
            ' Only the two exe rows are ticked: MelneZoA's and row 3, the SchoolProKaikei one. The
            ' blank row and the separator are not ticked.
            Assert.Equal({rows.IndexOf(m_Drive & "MelneZoA\MelneZo.exe"), 3}, list.CheckedIndices.Cast(Of Integer).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SearchRefusesWhileMelneZoRuns()
        Install("MelneZoA", True)
        Dim exe = Path.Combine(m_Drive, "MelneZo")
        ' A copy of sleep named MelneZo makes a running process with that name, which the search
        ' is expected to detect.
        File.Copy("/bin/sleep", exe)
        Using running = Process.Start(exe, "30")
            Try
                ' Dialogs starts before the form, so its timer is already running when the search
                ' shows its box.
                Using boxes As New Dialogs(), form = Searched()
                    Assert.Equal("対象プログラムが起動中です。停止して再度実行してください。", boxes.Messages.Single())
                    Assert.Empty(Control(Of CheckedListBox)(form, "LBKekka").Items)
                End Using
            Finally
                ' The process is killed in Finally, so that a failing assertion does not leave it
                ' running.
                running.Kill()
                running.WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub UpdateBacksUpAndReplacesTickedTargetsAndCountsAMissingBkFolderAsFailure()
        Dim withBk = Install("MelneZoA", True)
        Directory.CreateDirectory(Path.Combine(withBk, "bk"))
        Dim noBk = Install("MelneZoB", True)
        ' The target is made read-only, and the update is still expected to replace it.
        File.SetAttributes(Path.Combine(withBk, "MelneZo.exe"), FileAttributes.ReadOnly)
        ' The replacement exe is placed in the test binary's StartupPath, where the handler is
        ' expected to take it from.
        Dim replacement = Path.Combine(Application.StartupPath, "MelneZo.exe")
        File.WriteAllText(replacement, "new")

        Try
            Using form = Searched(), boxes As New Dialogs()
                Handler(form, "BtnJikkou_Click")
                Assert.Equal("1件更新しました。" & vbCrLf & "成功：1失敗：1", boxes.Messages.Single())
            End Using
        Finally
            File.Delete(replacement)
        End Try

        Assert.Equal("new", File.ReadAllText(Path.Combine(withBk, "MelneZo.exe")))
        ' The old exe is expected in bk under a name that ends in MelneZo.exe.
        Assert.Equal("old", File.ReadAllText(Directory.GetFiles(Path.Combine(withBk, "bk"), "*MelneZo.exe").Single()))
        ' MelneZoB has no bk folder, so it counts as the failure and keeps its old exe.
        Assert.Equal("old", File.ReadAllText(Path.Combine(noBk, "MelneZo.exe")))
    End Sub
End Class
