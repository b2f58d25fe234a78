''' <summary>
''' Shows and saves the approver names held in 書式決裁者マスタ, with one table row per 区分 from 1 to 7 and
''' one group of text boxes per 区分. On load, sub決裁者表示 reads every row and copies the 決裁者 columns
''' into the matching boxes. F12 (Button12) deletes the whole table, writes seven rows back from the
''' boxes, records history and closes the form. F1 (Button1) closes without saving. When chkKinto is
''' checked, leaving any name box respaces its text to a fixed layout.
''' </summary>
Public Class frmKessaisha
    ''' <summary>
    ''' F1 and F12 route to the button handlers; Nothing is passed for the event arguments because
    ''' neither handler reads them.
    ''' </summary>
    Private Sub frmKessaisha_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Me.Button1_Click(Me, Nothing)
            Case Keys.F12
                Me.Button12_Click(Me, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Shared by the load and save paths; it keeps the last statement set so the save error message
    ''' can show which statement failed.
    ''' </summary>
    Dim sqlstr As String

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Starts with respacing off, so names are shown and typed as they are until the user
            ' turns it on.
            chkKinto.Checked = False

            sub決裁者表示()
        Catch exp As Exception
            MessageBox.Show(exp.Message, "Form1_Loadでエラー")
        End Try
    End Sub

    Private Sub sub決裁者表示()
        Dim tbl As New DataTable
        Using conn As New Data.OleDb.OleDbConnection
            sqlstr = "select * from 書式決裁者マスタ order by 区分"
            ' clsDB is given the query, then the connection built from mdl_conn; read then fills
            ' pTable, which is copied out below.
            Dim cls As New clsDB(sqlstr)
            conn.ConnectionString = mdl_conn
            cls.pConn = conn
            cls.read()
            tbl = cls.pTable
            ' Rows are matched only by 区分, so a 区分 outside 1 to 7 is ignored, and if a 区分 appears
            ' twice the later row in the sort order overwrites the boxes.
            For i As Integer = 0 To tbl.Rows.Count - 1
                If tbl.Rows(i).Item("区分") = 1 Then
                    txt収入1.Text = tbl.Rows(i).Item("決裁者１")
                    txt収入2.Text = tbl.Rows(i).Item("決裁者２")
                    txt収入3.Text = tbl.Rows(i).Item("決裁者３")
                    txt収入4.Text = tbl.Rows(i).Item("決裁者４")
                    txt収入5.Text = tbl.Rows(i).Item("決裁者５")
                    txt収入6.Text = tbl.Rows(i).Item("決裁者６")
                    txt収入7.Text = tbl.Rows(i).Item("決裁者７")
                End If
                If tbl.Rows(i).Item("区分") = 2 Then
                    txt支出1.Text = tbl.Rows(i).Item("決裁者１")
                    txt支出2.Text = tbl.Rows(i).Item("決裁者２")
                    txt支出3.Text = tbl.Rows(i).Item("決裁者３")
                    txt支出4.Text = tbl.Rows(i).Item("決裁者４")
                    txt支出5.Text = tbl.Rows(i).Item("決裁者５")
                    txt支出6.Text = tbl.Rows(i).Item("決裁者６")
                    txt支出7.Text = tbl.Rows(i).Item("決裁者７")
                End If
                If tbl.Rows(i).Item("区分") = 3 Then
                    txt戻出1.Text = tbl.Rows(i).Item("決裁者１")
                    txt戻出2.Text = tbl.Rows(i).Item("決裁者２")
                    txt戻出3.Text = tbl.Rows(i).Item("決裁者３")
                    txt戻出4.Text = tbl.Rows(i).Item("決裁者４")
                    txt戻出5.Text = tbl.Rows(i).Item("決裁者５")
                    txt戻出6.Text = tbl.Rows(i).Item("決裁者６")
                    txt戻出7.Text = tbl.Rows(i).Item("決裁者７")
                End If
                If tbl.Rows(i).Item("区分") = 4 Then
                    txt戻入1.Text = tbl.Rows(i).Item("決裁者１")
                    txt戻入2.Text = tbl.Rows(i).Item("決裁者２")
                    txt戻入3.Text = tbl.Rows(i).Item("決裁者３")
                    txt戻入4.Text = tbl.Rows(i).Item("決裁者４")
                    txt戻入5.Text = tbl.Rows(i).Item("決裁者５")
                    txt戻入6.Text = tbl.Rows(i).Item("決裁者６")
                    txt戻入7.Text = tbl.Rows(i).Item("決裁者７")
                End If
                If tbl.Rows(i).Item("区分") = 5 Then
                    ' 区分 5 and 6 use only three approver columns and 区分 7 uses six, matching the
                    ' columns the save path fills with parameters.
                    txt収入裁決1.Text = tbl.Rows(i).Item("決裁者１")
                    txt収入裁決2.Text = tbl.Rows(i).Item("決裁者２")
                    txt収入裁決3.Text = tbl.Rows(i).Item("決裁者３")
                End If
                If tbl.Rows(i).Item("区分") = 6 Then
                    txt支出裁決1.Text = tbl.Rows(i).Item("決裁者１")
                    txt支出裁決2.Text = tbl.Rows(i).Item("決裁者２")
                    txt支出裁決3.Text = tbl.Rows(i).Item("決裁者３")
                End If
                If tbl.Rows(i).Item("区分") = 7 Then
                    txt資金前渡1.Text = tbl.Rows(i).Item("決裁者１")
                    txt資金前渡2.Text = tbl.Rows(i).Item("決裁者２")
                    txt資金前渡3.Text = tbl.Rows(i).Item("決裁者３")
                    txt資金前渡4.Text = tbl.Rows(i).Item("決裁者４")
                    txt資金前渡5.Text = tbl.Rows(i).Item("決裁者５")
                    txt資金前渡6.Text = tbl.Rows(i).Item("決裁者６")
                End If
            Next
        End Using

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Try
            ' One command is reused for every statement; its text and parameters are replaced
            ' before each execute.
            Using cn As New Data.OleDb.OleDbConnection, cm As New Data.OleDb.OleDbCommand
                cn.ConnectionString = mdl_conn
                cn.Open()

                ' The table is emptied first, so each save rewrites all seven 区分 rows rather than
                ' updating them.
                sqlstr = "delete from 書式決裁者マスタ"
                cm.Connection = cn
                cm.CommandText = sqlstr
                cm.ExecuteNonQuery()

                ' The placeholders are positional, so the seven values passed to sub値設定 must be in
                ' 決裁者１ to 決裁者７ order.
                sqlstr = "insert into 書式決裁者マスタ values(1,?,?,?,?,?,?,?)"
                cm.CommandText = sqlstr
                sub値設定(cm, txt収入1.Text, txt収入2.Text, txt収入3.Text, txt収入4.Text, txt収入5.Text, txt収入6.Text, txt収入7.Text)
                cm.ExecuteNonQuery()

                sqlstr = "insert into 書式決裁者マスタ values(2,?,?,?,?,?,?,?)"
                cm.CommandText = sqlstr
                sub値設定(cm, txt支出1.Text, txt支出2.Text, txt支出3.Text, txt支出4.Text, txt支出5.Text, txt支出6.Text, txt支出7.Text)
                cm.ExecuteNonQuery()

                sqlstr = "insert into 書式決裁者マスタ values(3,?,?,?,?,?,?,?)"
                cm.CommandText = sqlstr
                sub値設定(cm, txt戻出1.Text, txt戻出2.Text, txt戻出3.Text, txt戻出4.Text, txt戻出5.Text, txt戻出6.Text, txt戻出7.Text)
                cm.ExecuteNonQuery()

                sqlstr = "insert into 書式決裁者マスタ values(4,?,?,?,?,?,?,?)"
                cm.CommandText = sqlstr
                sub値設定(cm, txt戻入1.Text, txt戻入2.Text, txt戻入3.Text, txt戻入4.Text, txt戻入5.Text, txt戻入6.Text, txt戻入7.Text)
                cm.ExecuteNonQuery()

                ' The unused approver columns of 区分 5 are written as empty strings in the SQL
                ' itself, so only three parameters are bound here.
                sqlstr = "insert into 書式決裁者マスタ values(5,?,?,?,'','','','')"
                cm.CommandText = sqlstr
                sub値設定(cm, txt収入裁決1.Text, txt収入裁決2.Text, txt収入裁決3.Text)
                cm.ExecuteNonQuery()

                sqlstr = "insert into 書式決裁者マスタ values(6,?,?,?,'','','','')"
                cm.CommandText = sqlstr
                sub値設定(cm, txt支出裁決1.Text, txt支出裁決2.Text, txt支出裁決3.Text)
                cm.ExecuteNonQuery()

                ' 区分 7 binds six values and writes an empty string only into the seventh column.
                sqlstr = "insert into 書式決裁者マスタ values(7,?,?,?,?,?,?,'')"
                cm.CommandText = sqlstr
                sub値設定(cm, txt資金前渡1.Text, txt資金前渡2.Text, txt資金前渡3.Text, txt資金前渡4.Text, txt資金前渡5.Text, txt資金前渡6.Text)
                cm.ExecuteNonQuery()

                ' This runs only after all inserts succeed, and it receives an empty first
                ' argument and the form caption.
                Call sub履歴登録("", Me.Text)
                Me.Close()
            End Using
        Catch exp As Exception
            ' Any failure keeps the form open, and the statement in sqlstr at that moment is shown
            ' beside the error text.
            MessageBox.Show(exp.Message & vbCrLf & "(" & sqlstr & ")", "F12登録でエラー")
        End Try

    End Sub

    ''' <summary>
    ''' Clearing first matters because the command is reused; otherwise the previous statement's
    ''' parameters would stay attached and the count would no longer match the placeholders.
    ''' </summary>
    Private Sub sub値設定(ByVal cm As Data.OleDb.OleDbCommand, ByVal ParamArray values() As String)
        cm.Parameters.Clear()
        For Each v As String In values
            ' Every parameter uses the same name because OleDb binds ? placeholders by the order
            ' they are added.
            cm.Parameters.AddWithValue("?", v)
        Next
    End Sub

    Private Sub txt収入1_Validated(sender As Object, e As EventArgs) Handles _
        txt収入1.Validated, txt収入2.Validated, txt収入3.Validated, txt収入4.Validated, txt収入5.Validated, txt収入6.Validated, txt収入7.Validated,
        txt支出1.Validated, txt支出2.Validated, txt支出3.Validated, txt支出4.Validated, txt支出5.Validated, txt支出6.Validated, txt支出7.Validated,
        txt戻出1.Validated, txt戻出2.Validated, txt戻出3.Validated, txt戻出4.Validated, txt戻出5.Validated, txt戻出6.Validated, txt戻出7.Validated,
       txt戻入1.Validated, txt戻入2.Validated, txt戻入3.Validated, txt戻入4.Validated, txt戻入5.Validated, txt戻入6.Validated, txt戻入7.Validated,
       txt収入裁決1.Validated, txt収入裁決2.Validated, txt収入裁決3.Validated, txt支出裁決1.Validated, txt支出裁決2.Validated, txt支出裁決3.Validated,
       txt資金前渡1.Validated, txt資金前渡2.Validated, txt資金前渡3.Validated, txt資金前渡4.Validated, txt資金前渡5.Validated, txt資金前渡6.Validated

        ' The cast runs before the checkbox test, so every box wired to this handler must be a
        ' TextBoxEx even when respacing is off.
        Dim tb = DirectCast(sender, TextBoxEx)
        Dim tid As Integer
        If chkKinto.Checked = False Then Exit Sub
        ' Wide turns the text into full-width characters, including spaces, so removing full-width
        ' spaces strips all spacing. Text that was already padded is reduced back to the bare
        ' name, and formatting it again gives the same result.
        Dim s As String = StrConv(tb.Text.Trim, VbStrConv.Wide, 0).Replace("　", "").Trim
        tid = s.Length
        ' The cases lay names of one to five characters out to a similar width. Empty text or more
        ' than five characters falls through and leaves the box's original text unchanged, not
        ' even widened.
        Select Case tid
            Case 1
                ' Example: "山" becomes two full-width spaces, 山, and two more full-width spaces.
                tb.Text = "　　" & s & "　　"
            Case 2
                ' Example: "山田" becomes a half-width space, 山, two full-width spaces, 田 and a
                ' half-width space.
                tb.Text = " " & s.Substring(0, 1) & "　　" & s.Substring(1, 1) & " "
            Case 3
                tb.Text = " " & s.Substring(0, 1) & " " & s.Substring(1, 1) & " " & s.Substring(2, 1) & " "
            Case 4
                tb.Text = " " & s & " "
            Case 5
                tb.Text = s
        End Select

    End Sub

End Class
