' Lets the user pick the folder holding DataSP2015\Kaikei.mdb, saves that path as one Shift_JIS
' line in a settings file, and points the shared module variables (server name, database path, Jet
' connection string) at it. A one-row DataTable bound to the text box tracks unsaved edits. Load
' and each successful Save call AcceptChanges to set the baseline, so closing asks to save only
' after the text has changed.
Imports System.IO
Imports System.Text
Public Class frmDbNetworkSettei
    ''' <summary>
    ''' Save overwrites this file with the chosen path, or deletes it when the user reverts to the
    ''' default.
    ''' </summary>
    Private wSetteiFile As String = mdl_AppPath & "\acc.dat"
    ''' <summary>
    ''' Holds one column and one row and serves only to track changes to the text box.
    ''' </summary>
    Private _tbl As New DataTable
    Private _bindingsorce As New BindingSource

    Private Sub frmDbNetworkSettei_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If mdl_AppPath.StartsWith("C:\MelneZo") OrElse mdl_AppPath.StartsWith("C:\ScoolProKaikei") Then
            Label1.Text = "スクールプロ会計のインストールフォルダー(例: " & mdl_AppPath & ")フォルダよりデータベースフォルダ(dataSP2015)をコピーします。"
        End If
        _tbl.Columns.Add("DbFolderPath", GetType(String))
        _bindingsorce.DataSource = _tbl
        DataBinding()
        ' AddNew followed by EndEdit commits a single empty row, so the bound text box has a
        ' current row to write into.
        _bindingsorce.AddNew()
        _bindingsorce.EndEdit()

        ' Only the first line is read; if the file is missing the box stays empty.
        If File.Exists(mdl_AccSettei) Then
            Using sr As New StreamReader(mdl_AccSettei, Encoding.GetEncoding("shift_jis"))
                TxtDbFolderPath.Text = sr.ReadLine
            End Using
        End If
        ' Makes the loaded value the baseline, so CmdClose finds no changes until the user edits.
        _tbl.AcceptChanges
    End Sub
    Private Sub DataBinding()

        ' OnPropertyChanged pushes every text change into the row at once, marking it Modified.
        TxtDbFolderPath.DataBindings.Add("Text", _bindingsorce, "DbFolderPath", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub
    Private Sub CmdRef_Click(sender As System.Object, e As System.EventArgs) Handles CmdRef.Click
        fbd.Description = "フォルダを指定してください。"
        fbd.RootFolder = System.Environment.SpecialFolder.Desktop
        fbd.SelectedPath = CStr(0)
        fbd.ShowNewFolderButton = True

        ' Only OK copies the chosen path; cancelling leaves the box as it was.
        If fbd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TxtDbFolderPath.Text = fbd.SelectedPath
        End If
    End Sub

    Private Sub CmdReg_Click(sender As System.Object, e As System.EventArgs) Handles CmdReg.Click
        ' Commits any pending edit to the row first, so the AcceptChanges inside Save clears it.
        Me.Validate
        _bindingsorce.EndEdit
        Save
    End Sub

    Private Sub CmdClose_Click(sender As System.Object, e As System.EventArgs) Handles CmdClose.Click
        ' GetChanges is Nothing only when the row is unchanged since the last AcceptChanges; Yes
        ' saves but keeps the form open, and Cancel does nothing.
        If _tbl.GetChanges Is Nothing Then
            Me.Close
            Exit Sub
        Else
            Dim ret As DialogResult = MessageBox.Show("設定変更後登録されていないデータがあります。保存しますか？", "確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ret = DialogResult.Yes Then
                Save
            ElseIf ret = DialogResult.No Then
                Me.Close
            End If
        End If

    End Sub
    Private Sub Save()
        ' Blank or whitespace text means revert to the startup folder; answering No leaves
        ' everything unchanged.
        If String.IsNullOrWhiteSpace(TxtDbFolderPath.Text) Then
            If MessageBox.Show("データベースが存在するフォルダが指定されていません。" & System.Environment.NewLine &
                "初期値の「" & System.Windows.Forms.Application.StartupPath & "」に変更しますがよろしいですか？",
                "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If File.Exists(wSetteiFile) Then File.Delete(wSetteiFile)
                TxtDbFolderPath.ResetText
                _tbl.AcceptChanges

                ' The connection string now targets StartupPath\DataSP2015\Kaikei.mdb and the
                ' server name is cleared.
                mdl_SeverName = ""
                kaikeiMdb = System.Windows.Forms.Application.StartupPath & "\DataSP2015\Kaikei.mdb"
                mdl_conn = "Provider=""Microsoft.Jet.OLEDB.4.0"";"
                mdl_conn = mdl_conn & "Data Source=""" & kaikeiMdb & """" & ";"

                _tbl.AcceptChanges
                MessageBox.Show("登録しました", "登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        Else
            If Not System.IO.Directory.Exists(TxtDbFolderPath.Text) Then
                MessageBox.Show("指定されたフォルダが存在しない又はアクセスできません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' For example, D:\Share gives D:\Share\DataSP2015\Kaikei.mdb, so selecting
            ' D:\Share\DataSP2015 itself fails the next check.
            Dim dbPath As String = System.IO.Path.Combine(TxtDbFolderPath.Text, "DataSP2015", "Kaikei.mdb")

            If Not System.IO.File.Exists(dbPath) Then
                MessageBox.Show("「DataSP2015」フォルダが存在しない又はDataSP2015」フォルダ配下に「Kaikei.mdb」がありません。" & vbCrLf &
                                "又は「DataSP2015」フォルダまで指定している可能性があります。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Try
                ' Overwrites the file, not appending. The shared variables change only after the
                ' write succeeds; on failure the row stays Modified.
                Using sw As New StreamWriter(wSetteiFile, False, Encoding.GetEncoding("shift_jis"))
                    sw.WriteLine(TxtDbFolderPath.Text)
                End Using
                    mdl_SeverName = TxtDbFolderPath.Text

                    kaikeiMdb = dbPath
                    mdl_conn = "Provider=""Microsoft.Jet.OLEDB.4.0"";"
                    mdl_conn = mdl_conn & "Data Source=""" & dbPath & """" & ";"

                    _tbl.AcceptChanges
                    MessageBox.Show("登録しました", "登録", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception
                MessageBox.Show("エラーが発生しました。" & System.Environment.NewLine & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If

    End Sub

    Private Sub Rdo_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RdoLocal.CheckedChanged, RdoNetwork.CheckedChanged

    End Sub
End Class
