' Edits the single settings row (SEQ = 1) of the 基本情報 table: payee code, bank and branch codes
' with their names and kana, account type, account number and requester. On load the form clears
' its controls, fills the account-type combo, reads the row through clsDB and binds every editor
' and name label to it through one BindingSource, adding a blank row when none exists. Leaving the
' bank or branch box, or picking from the frmSelectBank dialog, looks the code up in 銀行マスタ and
' writes the names into the bound labels. Registration writes the row back as an insert or an
' update, chosen by its row state, logs history and closes the form.
Option Explicit On

Imports System.Data.OleDb
Imports System.Text

Public Class frmKihonM
    Dim sqlstr As String
    ''' <summary>
    ''' The one-row table behind _bindingsorce; its RowState decides between insert and update when
    ''' saving.
    ''' </summary>
    Dim wTable As DataTable = New DataTable
    ''' <summary>
    ''' Reader of the settings row; CmdReg_Click points it at the save connection later.
    ''' </summary>
    Dim wdb As clsDB
    ''' <summary>
    ''' Reader reused by every 銀行マスタ lookup.
    ''' </summary>
    Dim wdbBank As clsDB
    ''' <summary>
    ''' Single binding source shared by all bindings, so an EndEdit here commits every bound control
    ''' at once.
    ''' </summary>
    Private _bindingsorce As BindingSource = New BindingSource
    Private bankTypeList As New List(Of Master)
    ''' <summary>
    ''' The leading empty entry lets the account type be left blank.
    ''' </summary>
    Private cmbMasterList As New List(Of String) From {
     "", "普通", "当座", "貯蓄", "その他"
     }

    Private Sub frmKihonM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mdl_connection = New OleDbConnection With {
         .ConnectionString = mdl_conn
         }

        '決済先情報ロードの際にイベント例外が発生するため除去
        RemoveHandler txtbankCD.Validated, AddressOf txtbankCD_Validated
        RemoveHandler txtshitenCD.Validated, AddressOf txtshitenCD_Validated

        ' Runs before any binding exists, so the resets clear only the controls and never reach
        ' the row.
        sub画面ｸﾘｱ()

        ' The combo gets its DataSource before subDataDiplay binds SelectedValue, so the stored
        ' kouzaType can be matched against the item names.
        SetCmb(Me.CmbSyumoku, cmbMasterList)

        '決済先情報再設定
        subDataDiplay()

        ' Reattached only after the row is bound, so loading values into the boxes does not start
        ' a lookup.
        AddHandler txtbankCD.Validated, AddressOf txtbankCD_Validated
        AddHandler txtshitenCD.Validated, AddressOf txtshitenCD_Validated

    End Sub

    Private Sub sub画面ｸﾘｱ()
        ' Walks only the form's direct children, so controls inside a container are skipped; the
        ' exact type comparison also skips subclasses.
        For Each ctl As Control In Me.Controls
            'TextBoxEx クリア
            If ctl.GetType Is GetType(TextBoxEx) Then
                ctl.ResetText()
            End If
            'Label クリア
            If ctl.GetType Is GetType(Label) And ctl.Name.StartsWith("lbl") Then
                ctl.ResetText()
            End If
        Next
    End Sub
    Private Sub SetCmb(ByRef cmb As ComboBox, list As List(Of String))
        Dim num = 0
        ' Rebuilt on each call, so the combo never shows entries from an earlier list.
        bankTypeList = New List(Of Master)
        For Each item In list
            Dim temp = New Master
            temp.Num = num
            temp.Name = item
            bankTypeList.Add(temp)
        Next
        cmb.DataSource = bankTypeList
        cmb.DisplayMember = "Name"
        ' Using Name as ValueMember makes SelectedValue the display string itself, which is what
        ' the kouzaType column holds.
        cmb.ValueMember = "Name"
    End Sub
    Private Sub subDataDiplay()

        sqlstr = "select * from 基本情報 where SEQ = 1"

        Try

            wdb = New clsDB(sqlstr)
            ' Reads through the module-wide connection created in Load, not a connection of its
            ' own.
            wdb.pConn = mdl_connection

            wdb.read()
            wTable = wdb.pTable

            ' The source must point at the table before DataBinding, which binds to its columns.
            _bindingsorce.DataSource = wTable

            ' Must run only once per form instance, because adding a second binding for the same
            ' control property raises an exception.
            DataBinding()

            ' No row yet: AddNew plus EndEdit commits a new row to wTable, so Rows(0) exists and
            ' stays in the Added state that makes CmdReg_Click insert it.
            If wTable.Rows.Count = 0 Then
                _bindingsorce.AddNew()
                _bindingsorce.EndEdit()

                ' The empty strings make the bound labels and boxes show blank text instead of
                ' DBNull; columns not set here stay DBNull, whose ToString is also empty when
                ' saving.
                wTable.Rows(0).Item("SEQ") = 0
                wTable.Rows(0).Item("学校名") = String.Empty
                wTable.Rows(0).Item("学校略称") = String.Empty
                wTable.Rows(0).Item("学校長氏名") = String.Empty
                wTable.Rows(0).Item("事務長氏名") = String.Empty
                wTable.Rows(0).Item("郵便番号") = String.Empty
                wTable.Rows(0).Item("住所") = String.Empty
                wTable.Rows(0).Item("電話番号") = String.Empty
                wTable.Rows(0).Item("FAX番号") = String.Empty
                wTable.Rows(0).Item("事務室E-Mail") = String.Empty
                wTable.Rows(0).Item("ﾊﾞｯｸｱｯﾌﾟ先") = String.Empty
                wTable.Rows(0).Item("prndlg") = 0
                wTable.Rows(0).Item("bankName") = String.Empty
                wTable.Rows(0).Item("bankKana") = String.Empty
                wTable.Rows(0).Item("shitenName") = String.Empty
                wTable.Rows(0).Item("shitenKana") = String.Empty
                _bindingsorce.EndEdit()
            End If
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub DataBinding()

        ' OnPropertyChanged pushes each keystroke into the row, and because the name labels below
        ' are bound the same way, lookups that set a label's Text also write the name into the
        ' row.
        txtitakuCD.DataBindings.Add(
           "Text",
           _bindingsorce,
           "itakuCD",
           False,
           DataSourceUpdateMode.OnPropertyChanged
       )
        txtbankCD.DataBindings.Add(
          "Text",
          _bindingsorce,
          "bankCD",
          False,
          DataSourceUpdateMode.OnPropertyChanged
      )
        txtshitenCD.DataBindings.Add(
       "Text",
       _bindingsorce,
       "shitenCD",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )
        txtkouzaNo.DataBindings.Add(
       "Text",
       _bindingsorce,
       "kouzaNo",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )
        txtirainin.DataBindings.Add(
       "Text",
       _bindingsorce,
       "irainin",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )
        ' SelectedValue (the Name, as ValueMember): Mono raises no TextChanged when a drop-down list's
        ' selection changes, so a Text binding never wrote the choice back.
        CmbSyumoku.DataBindings.Add(
       "SelectedValue",
       _bindingsorce,
       "kouzaType",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )

        ' Labels are bound so that bankName and the other names are saved with the codes, not only
        ' displayed.
        lblbankName.DataBindings.Add(
       "Text",
       _bindingsorce,
       "bankName",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )
        lblbankKana.DataBindings.Add(
       "Text",
       _bindingsorce,
       "bankKana",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )
        lblshitenName.DataBindings.Add(
       "Text",
       _bindingsorce,
       "shitenName",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )
        lblshitenKana.DataBindings.Add(
       "Text",
       _bindingsorce,
       "shitenKana",
       False,
       DataSourceUpdateMode.OnPropertyChanged
   )


    End Sub
    ''' <summary>
    ''' F12登録ボタン押下時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdReg_Click(sender As Object, e As EventArgs) Handles CmdReg.Click

        'DataBindingsが有効な状態でbindingの情報をDataTableに返す
        ' A failed check keeps the focus in its box and stops the save (Mono's Validate() always returns True).
        If Me.ActiveControl IsNot CmdReg OrElse Not Me.Validate() Then Exit Sub
        ' Commits the edit still pending on the current row; until then a Modified row can still
        ' report no changes.
        _bindingsorce.EndEdit()

        ' GetChanges returns Nothing when no row is added or modified, so an untouched form saves
        ' nothing and stays open.
        If wTable.GetChanges() Is Nothing Then
            MessageBox.Show("登録データがありません", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            ' The save uses a fresh connection disposed at End Using, separate from the
            ' module-wide one used for reading.
            Using dbConnection As OleDbConnection = New OleDbConnection
                Using dbCommand As OleDbCommand = New OleDbCommand
                    dbConnection.ConnectionString = mdl_conn
                    dbConnection.Open()
                    dbCommand.Connection = dbConnection

                    wdb.pConn = dbConnection

                    Dim strSQL As StringBuilder = New StringBuilder

                    ' The table holds at most the one settings row, so only index 0 is examined.
                    For i As Integer = 0 To 0

                        ' Added means the row was created blank on load. The insert writes prndlg
                        ' 0 and the literal SEQ 1, so the next load's "SEQ = 1" query finds it.
                        If wTable.Rows(i).RowState = DataRowState.Added Then

                            strSQL.AppendLine("insert into 基本情報 (")
                            strSQL.AppendLine(" prndlg,itakuCD,bankCD,bankName,bankKana")
                            strSQL.AppendLine(",shitenCD,shitenName,shitenKana")
                            strSQL.AppendLine(",kouzaType,kouzaNo,irainin,SEQ")
                            strSQL.AppendLine(")")
                            strSQL.AppendLine(" values(")
                            strSQL.AppendLine("0")
                            ' Each value goes through fncSqlEescape and is concatenated into the
                            ' statement text; no command parameters are used.
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("itakuCD").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("bankCD").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("bankName").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("bankKana").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("shitenCD").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("shitenName").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("shitenKana").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("kouzaType").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("kouzaNo").ToString))
                            strSQL.AppendLine("," & fncSqlEescape(wTable.Rows(0).Item("irainin").ToString))
                            strSQL.AppendLine(",1")
                            strSQL.AppendLine(" )")

                            dbCommand.CommandText = strSQL.ToString
                            dbCommand.ExecuteNonQuery()


                        ElseIf wTable.Rows(i).RowState = DataRowState.Modified Then

                            ' Modified row: the same ten columns are rewritten on the SEQ = 1 row.
                            strSQL.AppendLine("update 基本情報 set")
                            strSQL.AppendLine(" itakuCD =" & fncSqlEescape(wTable.Rows(0).Item("itakuCD").ToString))
                            strSQL.AppendLine(",bankCD =" & fncSqlEescape(wTable.Rows(0).Item("bankCD").ToString))
                            strSQL.AppendLine(",bankName =" & fncSqlEescape(wTable.Rows(0).Item("bankName").ToString))
                            strSQL.AppendLine(",bankKana =" & fncSqlEescape(wTable.Rows(0).Item("bankKana").ToString))
                            strSQL.AppendLine(",shitenCD =" & fncSqlEescape(wTable.Rows(0).Item("shitenCD").ToString))
                            strSQL.AppendLine(",shitenName =" & fncSqlEescape(wTable.Rows(0).Item("shitenName").ToString))
                            strSQL.AppendLine(",shitenKana =" & fncSqlEescape(wTable.Rows(0).Item("shitenKana").ToString))
                            strSQL.AppendLine(",kouzaType =" & fncSqlEescape(wTable.Rows(0).Item("kouzaType").ToString))
                            strSQL.AppendLine(",kouzaNo =" & fncSqlEescape(wTable.Rows(0).Item("kouzaNo").ToString))
                            strSQL.AppendLine(",irainin =" & fncSqlEescape(wTable.Rows(0).Item("irainin").ToString))
                            strSQL.AppendLine(" where SEQ=1 ")

                            dbCommand.CommandText = strSQL.ToString
                            dbCommand.ExecuteNonQuery()
                        End If
                    Next

                End Using
            End Using

            ' Reached only after the statement ran without throwing. Any exception skips the
            ' history entry and the close, and the form stays open with its edits.
            sub履歴登録("", Me.Text)

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "F12登録でエラー")
        End Try
    End Sub
    ''' <summary>
    ''' 終了ボタン押下時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdClose_Click(sender As Object, e As EventArgs) Handles CmdClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returns the next free SEQ: for example max 3 gives 4, and an empty table gives a null max
    ''' that IIf turns into 1.
    ''' </summary>
    Private Function GetMaxSEQ() As Integer
        Dim strSQL As String
        Dim db As clsDB


        Dim connection As New OleDbConnection
        Try


            connection.ConnectionString = mdl_conn
            connection.Open()
            strSQL = "select IIf(isnull(max(SEQ) +1),1,max(SEQ) +1) as MN from 基本情報"
            db = New clsDB(strSQL)
            db.pConn = connection
            db.read()
            If db.pTable.Rows.Count > 0 Then
                If IsDBNull(db.pTable.Rows(0).Item("MN")) Then
                    Return 1
                Else
                    ' The column value is converted implicitly to the Integer return type.
                    Return db.pTable.Rows(0).Item("MN")
                End If

            Else
                Return 1
            End If
        Finally
            ' Finally disposes the connection even when the read throws; the exception itself
            ' still reaches the caller.
            If connection IsNot Nothing Then
                connection.Dispose()
            End If

        End Try

    End Function

    ''' <summary>
    ''' 金融機関マスタ検索
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdBankSearch_Click(sender As Object, e As EventArgs) Handles CmdBankSearch.Click

        ' Kubun 1 opens the dialog for choosing a bank.
        Dim frmsearch As New frmSelectBank With {
            .Kubun = 1
        }

        frmsearch.ShowDialog()

        ' A cancelled dialog leaves the current bank and branch untouched.
        If frmsearch.IsSelect = False Then
            frmsearch.Dispose()
            Exit Sub
        End If

        '金融機関決定通知をクラスで受取で銀行マスタを相互に表示
        RemoveHandler txtbankCD.Validated, AddressOf txtbankCD_Validated

        Dim wData As clsBankData = frmsearch.ReturnData
        txtbankCD.Text = wData.BankCD
        lblbankName.Text = wData.BankName
        lblbankKana.Text = wData.BankKana
        ' A branch already entered is looked up again under the new bank; if that pair is not in
        ' 銀行マスタ, the branch fields are cleared.
        If Not String.IsNullOrWhiteSpace(txtshitenCD.Text) Then subBankDiplay(BankEnum.ShitenCD)

        frmsearch.Dispose()

        AddHandler txtbankCD.Validated, AddressOf txtbankCD_Validated

    End Sub


    ''' <summary>
    ''' 金融機関マスタ検索(支店指定)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmdShitenSearch_Click(sender As Object, e As EventArgs) Handles CmdShitenSearch.Click

        ' A branch can only be chosen within a bank, so the bank code is required first.
        If String.IsNullOrWhiteSpace(txtbankCD.Text) Then
            MessageBox.Show("金融機関番号が入力されていません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Kubun 2 together with StrBankCD opens the dialog for the branches of the entered bank.
        Dim frmsearch As New frmSelectBank With {
              .Kubun = 2,
              .StrBankCD = txtbankCD.Text
        }
        frmsearch.ShowDialog()

        If frmsearch.IsSelect = False Then
            frmsearch.Dispose()
            Exit Sub
        End If

        '金融機関決定通知をクラスで受取で銀行マスタを相互に表示
        RemoveHandler txtshitenCD.Validated, AddressOf txtshitenCD_Validated

        Dim wData As clsBankData = frmsearch.ReturnData
        txtshitenCD.Text = wData.ShitenCD
        lblshitenName.Text = wData.ShitemName
        lblshitenKana.Text = wData.ShitenKana
        frmsearch.Dispose()

        AddHandler txtshitenCD.Validated, AddressOf txtshitenCD_Validated

    End Sub
    ''' <summary>
    ''' BankCD mode matches the bank code alone and reads the bank names from the first row. Because
    ''' of the ordering, that is the row with the lowest branch code. ShitenCD mode matches the bank
    ''' and branch pair and fills the branch names.
    ''' </summary>
    Private Sub subBankDiplay(bankenum As BankEnum)
        Dim strSQL = "select * from 銀行マスタ"
        Dim tmp As String = ""
        If bankenum = BankEnum.ShitenCD Then
            tmp = " where bankCD =" & fncSqlEescape(txtbankCD.Text) & " and shitenCD = " & fncSqlEescape(txtshitenCD.Text)
        Else
            tmp = " where bankCD =" & fncSqlEescape(txtbankCD.Text)
        End If
        strSQL &= tmp
        strSQL &= " order by bankCD,shitenCD"

        Try

            Using dbConnection As OleDbConnection = New OleDbConnection
                dbConnection.ConnectionString = mdl_conn

                wdbBank = New clsDB(strSQL)
                wdbBank.pConn = dbConnection
                wdbBank.read()

                Dim wSTable As DataTable = wdbBank.pTable

                ' Not found: BankCD mode clears the bank and all branch fields, and ShitenCD mode
                ' clears only the branch. EndEdit then commits the cleared values to the row.
                If wSTable.Rows.Count = 0 Then
                    MessageBox.Show("検索データが見つかりません", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    '全て入力しなおし
                    If bankenum = BankEnum.BankCD Then
                        Me.txtbankCD.ResetText()
                        Me.lblbankName.ResetText()
                        Me.lblbankKana.ResetText()
                        Me.txtshitenCD.ResetText()
                        Me.lblshitenName.ResetText()
                        Me.lblshitenKana.ResetText()
                    Else
                        Me.txtshitenCD.ResetText()
                        Me.lblshitenName.ResetText()
                        Me.lblshitenKana.ResetText()
                    End If
                    _bindingsorce.EndEdit()
                    Exit Sub
                End If

                If bankenum = BankEnum.BankCD Then
                    lblbankName.Text = wSTable.Rows(0)("bankName").ToString
                    lblbankKana.Text = wSTable.Rows(0)("bankKana").ToString
                    '選択済みの支店はこの金融機関で検索しなおす（無ければ入力しなおし）
                    If Not String.IsNullOrWhiteSpace(txtshitenCD.Text) Then subBankDiplay(BankEnum.ShitenCD)
                Else
                    lblshitenName.Text = wSTable.Rows(0)("shitenName").ToString
                    lblshitenKana.Text = wSTable.Rows(0)("shitenKana").ToString
                End If
                _bindingsorce.EndEdit()

            End Using

        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub

    ''' <summary>
    ''' 金融機関マスタ検索(フォーカスアウトイベント)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtbankCD_Validated(sender As Object, e As EventArgs) Handles txtbankCD.Validated

        ' Emptying the bank code also empties the branch, since a branch cannot stand without its
        ' bank.
        If String.IsNullOrWhiteSpace(txtbankCD.Text) Then
            lblbankName.ResetText()
            lblbankKana.ResetText()
            txtshitenCD.ResetText()
            lblshitenName.ResetText()
            lblshitenKana.ResetText()
            _bindingsorce.EndEdit()
            Exit Sub
        End If
        ' Normalised to width 4 before the lookup, so the query matches the stored code.
        txtbankCD.Text = fncZeroLeftOrRight(LeftRightEnum.Right, txtbankCD.Text, 4)
        subBankDiplay(BankEnum.BankCD)

    End Sub
    ''' <summary>
    ''' 金融機関マスタ(支店)検索(フォーカスアウトイベント)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtshitenCD_Validated(sender As Object, e As EventArgs) Handles txtshitenCD.Validated

        If String.IsNullOrWhiteSpace(txtshitenCD.Text) Then
            lblshitenName.ResetText()
            lblshitenKana.ResetText()
            _bindingsorce.EndEdit()
            Exit Sub
        End If
        ' Without a bank code the branch is neither normalised nor looked up; the Validating check
        ' has already refused a branch entered without one.
        If Not String.IsNullOrWhiteSpace(txtbankCD.Text) Then
            ' Branch codes are normalised to width 3.
            txtshitenCD.Text = fncZeroLeftOrRight(LeftRightEnum.Right, txtshitenCD.Text, 3)
            subBankDiplay(BankEnum.ShitenCD)
        End If

    End Sub

    ''' <summary>
    ''' 金融機関 共通バリデーション
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Commontxt_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtshitenCD.Validating, txtbankCD.Validating, txtitakuCD.Validating

        ' Shared by the consignor, bank and branch boxes; an empty box always passes.
        Dim wText As TextBox = CType(sender, TextBox)
        If Not String.IsNullOrWhiteSpace(wText.Text) Then
            Dim temp As Long
            '文字列チェック

            If Not Long.TryParse(wText.Text, temp) Then
                MessageBox.Show("数値のみ入力可能です。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
            '支店はコード銀行コード未入力時
            If wText.Name = "txtshitenCD" AndAlso String.IsNullOrWhiteSpace(txtbankCD.Text) Then
                MessageBox.Show("支店番号は金融機関番号が未入力の場合は検索されません。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If

        End If

    End Sub
    Private Sub txtitakuCD_Validated(sender As Object, e As EventArgs) Handles txtitakuCD.Validated

        If Not String.IsNullOrWhiteSpace(txtitakuCD.Text) Then
            ' The consignor code is normalised to width 10.
            txtitakuCD.Text = fncZeroLeftOrRight(LeftRightEnum.Right, txtitakuCD.Text, 10)
        End If

    End Sub
    Private Sub txtkouzaNo_Validated(sender As Object, e As EventArgs) Handles txtkouzaNo.Validated

        If Not String.IsNullOrWhiteSpace(txtkouzaNo.Text) Then
            ' The account number is normalised to width 7.
            txtkouzaNo.Text = fncZeroLeftOrRight(LeftRightEnum.Right, txtkouzaNo.Text, 7)
        End If

    End Sub


    ''' <summary>
    ''' 金融機関検索ボタンを追加
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub BankSearch_Click(sender As Object, e As EventArgs) Handles BankSearch.Click
        ' Second button for the same bank search.
        CmdBankSearch_Click(Me, Nothing)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Second button for the same branch search.
        CmdShitenSearch_Click(Me, Nothing)
    End Sub

    Private Sub frmKihonM_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' F1 closes the form, F7 and F8 open the bank and branch searches, and F12 saves.
        Select Case e.KeyCode
            Case Keys.F1
                CmdClose_Click(Me, Nothing)
            Case Keys.F7
                CmdBankSearch_Click(Me, Nothing)
            Case Keys.F8
                CmdShitenSearch_Click(Me, Nothing)
            Case Keys.F12
                ' Moving focus to CmdReg first validates the box being left and satisfies
                ' CmdReg_Click's ActiveControl check, which would otherwise stop the save.
                Me.CmdReg.Select()
                CmdReg_Click(Me, Nothing)
        End Select
    End Sub
End Class
