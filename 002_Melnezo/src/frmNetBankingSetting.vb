''' <summary>
''' Validates the detail rows a caller passes in through wTable and turns them into transfer rows
''' for the next form. CmdKettei_Click reads the two radio-button groups, then calls two checks.
''' KouzaChk loads and checks the sending account, which is either the 基本情報 row or one 同一通帳管理 row
''' per 項. ShiharaiChk loads and checks each payee from 支払先マスタ. CreateFurikomiTbl then fills
''' _NextSendTbl, either one row per detail line or amounts summed per payee (and per 項 in
''' per-account mode), with fees taken from row 0 of 手数料マスタ through GetTesuuryou. The private tables
''' are shared state, so the checks must run before the builders, and the built table plus the
''' account table for the chosen mode are handed to frmNetBankingCreateData.
''' </summary>
Public Class frmNetBankingSetting

    ''' <summary>
    ''' Backing field for wTable. The caller must set it before CmdKettei_Click, because every query
    ''' here reads its kou, shiharaisaki and sisyutsugaku columns.
    ''' </summary>
    Private _wTable As DataTable
    Public Property wTable() As DataTable
        Get
            Return _wTable
        End Get
        Set(ByVal value As DataTable)
            _wTable = value
        End Set
    End Property

    ''' <summary>基本テーブル</summary>
    Private _kihonTbl As New DataTable
    ''' <summary>会計名テーブル</summary>
    Private _kaikeiTbl As New DataTable
    ''' <summary>支払先テーブル</summary>
    Private _shiharaiTbl As New DataTable
    ''' <summary>振込データテーブル</summary>
    Private _NextSendTbl As DataTable

    ''' <summary>会計名List</summary>
    Private _kaikeiList As IEnumerable(Of String)
    ''' <summary>支払先List</summary>
    Private _shiharaisakiList As IEnumerable(Of String)
    ''' <summary>手数料テーブル</summary>
    Private _tesuuryouTbl As DataTable
    ''' <summary>
    ''' Holds messages for payees whose expenditure does not exceed the fee. Each builder clears it
    ''' first, so after CreateFurikomiTbl it holds only the current run's entries, and
    ''' CmdKettei_Click stops the hand-off when it is not empty.
    ''' </summary>
    Private _errList As New List(Of String)


#Region "フォームロード"
    ''' <summary>フォームロード</summary>
    Private Sub frmNetBankingSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
#End Region

#Region "条件決定"
    ''' <summary>条件決定</summary>
    Private Sub CmdKettei_Click(sender As Object, e As EventArgs) Handles CmdKettei.Click
        ' A check method returns False after showing its own message, which ends the flow here.
        ' Any exception, including one from the builders or the next form, lands in the Catch and
        ' skips the Close at the end.
        Try
            ' SingleOrDefault returns Nothing when no button in GroupBox1 is checked. The button's
            ' Name, not its caption, decides the mode later.
            Dim kouzaObj = GroupBox1.Controls.OfType(Of RadioButton).SingleOrDefault(Function(rb) rb.Checked)
            If kouzaObj Is Nothing Then
                MessageBox.Show("振込元口座選択がされていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim KouzaName As String = kouzaObj.Name
            If KouzaChk(KouzaName) = False Then
                Exit Sub
            End If

            ' GroupBox2 is read only after KouzaChk succeeds, so an account problem is reported
            ' before a missing payment choice.
            Dim shiharaiObj = GroupBox2.Controls.OfType(Of RadioButton).SingleOrDefault(Function(rb) rb.Checked)
            If shiharaiObj Is Nothing Then
                MessageBox.Show("支払選択の設定がされていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim shiharaiName As String = shiharaiObj.Name
            ' ShiharaiChk runs the same way for both payment modes. It fills _shiharaisakiList and
            ' _shiharaiTbl, which both builders use.
            If ShiharaiChk() = False Then
                Exit Sub
            End If

            ' Only the names rdoDaihyou and rdoMeisaibetsu are tested. Any other checked button
            ' name falls to 会計毎口座 or まとめて作成 respectively.
            Dim kouzaEnum As FurikomimotoKouzaEnum
            If KouzaName = "rdoDaihyou" Then
                kouzaEnum = FurikomimotoKouzaEnum.代表口座
            Else
                kouzaEnum = FurikomimotoKouzaEnum.会計毎口座
            End If
            Dim shiharaiEnum As ShiharaisetteiEnum
            If shiharaiName = "rdoMeisaibetsu" Then
                shiharaiEnum = ShiharaisetteiEnum.明細毎
            Else
                shiharaiEnum = ShiharaisetteiEnum.まとめて作成
            End If
            ' Fills _NextSendTbl and _errList without showing any message of its own, so its
            ' outcome is inspected right after.
            CreateFurikomiTbl(kouzaEnum, shiharaiEnum)

            ' Rows are still built when a fee equals or exceeds the amount. Such a run is stopped
            ' here, and the form closes instead of letting the user pick other options.
            If _errList.Count > 0 Then
                Dim msg As String = String.Join(vbCrLf, _errList)
                MessageBox.Show("下記支払先の振込金額が0円以下になります。" & vbCrLf &
                                "再度抽出条件を確認して下さい。" & vbCrLf & vbCrLf & msg,
                                "エラー",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Me.Close()
                Exit Sub
            End If

            ' The next form receives _NextSendTbl as its wTable. MotoKouza 1 goes with KihonTbl,
            ' and 2 goes with KaikeiTbl plus KaikeiList, matching which table KouzaChk filled.
            Dim frmNetBankingCreateData As New frmNetBankingCreateData
            frmNetBankingCreateData.wTable = _NextSendTbl
            If kouzaEnum = FurikomimotoKouzaEnum.代表口座 Then
                frmNetBankingCreateData.KihonTbl = _kihonTbl
                frmNetBankingCreateData.MotoKouza = 1
            Else
                frmNetBankingCreateData.KaikeiTbl = _kaikeiTbl
                frmNetBankingCreateData.KaikeiList = _kaikeiList
                frmNetBankingCreateData.MotoKouza = 2
            End If
            ' This form is hidden while the next one runs modally. Afterwards the next form is
            ' disposed and this one is closed, so control does not return here for another
            ' attempt.
            Me.Hide()
            frmNetBankingCreateData.ShowDialog()
            frmNetBankingCreateData.Dispose()

            Me.Close()
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
#End Region

    ''' <summary>終　　了</summary>
    Private Sub CmdEnd_Click(sender As Object, e As EventArgs) Handles CmdEnd.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False after a message when sending-account data is missing or incomplete. For
    ''' rdoDaihyou it loads _kihonTbl and checks row 0; for rdoKaikeimai it loads _kaikeiTbl for the
    ''' 項 values found in wTable. Both paths set _kaikeiList.
    ''' </summary>
    Private Function KouzaChk(kouza As String) As Boolean
        If kouza = "rdoDaihyou" Then
            '代表口座確認
            _kihonTbl = subKihonDiplay()
            ' subKihonDiplay returns an empty table when its query fails, so a database error also
            ' reaches this message, right after the error message.
            If _kihonTbl.Rows.Count = 0 Then
                MessageBox.Show("代表口座情報が見つかりません" & Environment.NewLine &
                                "代表口座を登録後に行って下さい。",
                                "エラー",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
            ' The builders use only row 0, so only row 0 must have all eight fields. A DBNull
            ' value turns into an empty string through ToString and fails the check.
            If String.IsNullOrEmpty(_kihonTbl.Rows(0)("itakuCD").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("bankCD").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("bankKana").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("shitenCD").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("shitenKana").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("kouzaType").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("kouzaNo").ToString) OrElse
                String.IsNullOrEmpty(_kihonTbl.Rows(0)("irainin").ToString) Then
                MessageBox.Show("代表口座情報に不足情報があります。" & Environment.NewLine &
                                "代表口座登録の不足情報を登録後に行って下さい。",
                                "エラー",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
        End If

        '会計名取得
        _kaikeiList = From x In wTable Select kou = x("kou").ToString Distinct
        ' _kaikeiList above is a deferred LINQ query, so each loop over it reads wTable again.
        ' Distinct works on ToString, so a null kou counts as one empty-string entry.
        If kouza = "rdoKaikeimai" Then
            '会計名List取得
            Dim wList As New List(Of String)
            For Each str As String In _kaikeiList
                wList.Add(fncSqlEescape(str))
            Next
            ' The closing parenthesis is appended to the joined list so the year condition can
            ' follow. For two 項 values the text reads like " where 項 in(<first>,<second>) and
            ' 年度=<year>", where each value has passed through fncSqlEescape and the year is
            ' mdl_nendo + mdl_西暦開始年.
            Dim seiretsu As String = String.Join(",", wList) & ")"
            Dim whereStr As New Text.StringBuilder
            whereStr.AppendLine(" where 項 in(" & seiretsu & " and 年度=" & (mdl_nendo + mdl_西暦開始年))
            Dim whereName As String = whereStr.ToString

            '会計名テーブル作成
            _kaikeiTbl = subKaikeiDiplay(whereName)
            ' errCnt counts both incomplete rows and 項 values with no row at all. csEList collects
            ' their names for one combined message joined with "/".
            Dim errCnt As Integer = 0
            Dim csEList As New List(Of String)
            ' Rows actually returned are checked, and a 項 with no row in 同一通帳管理 is also
            ' reported here.
            For i As Integer = 0 To _kaikeiTbl.Rows.Count - 1
                If String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("itakuCD").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("bankCD").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("bankKana").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("shitenCD").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("shitenKana").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("kouzaType").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("kouzaNo").ToString) OrElse
                    String.IsNullOrEmpty(_kaikeiTbl.Rows(i)("irainin").ToString) Then
                    errCnt += 1
                    csEList.Add(_kaikeiTbl.Rows(i)("項").ToString)
                End If
            Next
            For Each kouStr As String In _kaikeiList
                If Not (From x In _kaikeiTbl Where x("項").ToString = kouStr).Any Then
                    errCnt += 1
                    csEList.Add(kouStr)
                End If
            Next
            If errCnt > 0 Then
                Dim kouren As String = String.Join("/", csEList)
                MessageBox.Show(kouren & Environment.NewLine &
                                "の口座情報に不足情報があります。" & Environment.NewLine &
                                "不足情報を登録後に行って下さい。",
                                "エラー",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Builds the distinct payee list from wTable and loads those payees from 支払先マスタ. It returns
    ''' False with a message when the list is empty, when a payee is not found, or when a found
    ''' payee lacks account or fee-bearer data.
    ''' </summary>
    Private Function ShiharaiChk() As Boolean
        '支払名取得
        _shiharaisakiList = From x In wTable Select shiharaisaki = x("shiharaisaki").ToString Distinct

        ' The list comes from Distinct over ToString, so it is empty only when wTable has no rows.
        ' A null shiharaisaki counts as an empty-string payee.
        If _shiharaisakiList.Count = 0 Then
            MessageBox.Show("支払先が明細に設定されていません",
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Return False
        End If

        '支払先List取得
        Dim wList As New List(Of String)
        For Each str As String In _shiharaisakiList
            wList.Add(fncSqlEescape(str))
        Next
        ' Unlike KouzaChk, the closing parenthesis is added on the next line, so the text becomes
        ' " where 支払先 in(" and "<list>)" on two lines.
        Dim seiretsu As String = String.Join(",", wList)
        Dim whereStr As New Text.StringBuilder
        whereStr.AppendLine(" where 支払先 in(")
        whereStr.AppendLine(seiretsu & ")")
        Dim whereName As String = whereStr.ToString

        '支払先名テーブル作成
        _shiharaiTbl = subShiharaiDiplay(whereName)
        ' Matching is by count only: three distinct payees with two master rows fail here. When
        ' nothing is found, subShiharaiDiplay has already shown its own message before this one.
        If _shiharaiTbl.Rows.Count = 0 OrElse _shiharaiTbl.Rows.Count <> _shiharaisakiList.Count Then
            MessageBox.Show("支払先が見つかないデータが含まれています。" & Environment.NewLine &
                            "支出明細の支払先が支払先登録にあるか確認してください。",
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Return False
        End If
        '支払先データのチェック
        Dim errCnt As Integer = 0
        Dim csEList As New List(Of String)
        ' Tesuuryofutan is required because the builders decide fees from it. itakuCD and irainin
        ' are not checked for payees, since the builders copy them only from the sending account.
        For i As Integer = 0 To _shiharaiTbl.Rows.Count - 1
            If String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("bankCD").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("bankKana").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("shitenCD").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("shitenKana").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("kouzaType").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("kouzaNo").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("shiharaisakiName").ToString) OrElse
                String.IsNullOrEmpty(_shiharaiTbl.Rows(i)("Tesuuryofutan").ToString) Then
                errCnt += 1
                csEList.Add(_shiharaiTbl.Rows(i)("支払先").ToString)
            End If
        Next
        If errCnt > 0 Then
            Dim kouren As String = String.Join("/", csEList)
            MessageBox.Show(kouren & Environment.NewLine &
                            "の口座情報に不足情報があります。" & Environment.NewLine &
                            "不足情報を登録後に行って下さい。",
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Return False
        End If

        Return True
    End Function

    ''' <summary>振込テーブル作成</summary>
    ''' <param name="kouzaenum">振込元口座</param>
    ''' <param name="shiharaienum">支払</param>
    Private Sub CreateFurikomiTbl(kouzaenum As FurikomimotoKouzaEnum, shiharaienum As ShiharaisetteiEnum)
        '手数料設定取得
        _tesuuryouTbl = subTesuuryouDiplay()
        'テーブル構造作成
        CreateTblStructure()
        ' The fee table and the empty 振込データ schema are loaded before either builder runs, because
        ' both builders add rows to _NextSendTbl and read _tesuuryouTbl. CmdKettei_Click passes
        ' only 明細毎 or まとめて作成, so exactly one branch runs.
        If shiharaienum = ShiharaisetteiEnum.明細毎 Then
            '明細別データ作成テーブル
            MeisaibetsuTblCreate(kouzaenum)
        End If
        If shiharaienum = ShiharaisetteiEnum.まとめて作成 Then
            'まとめてデータ作成テーブル
            MatometeDataCreateTblCreate(kouzaenum, shiharaienum)
        End If

    End Sub

    ''' <summary>テーブル構造作成</summary>
    Private Sub CreateTblStructure()
        ' _NextSendTbl is replaced on every run, so rows from an earlier run never carry over.
        _NextSendTbl = subFurikomiDiplay()

    End Sub

    ''' <summary>明細別データ作成</summary>
    ''' <param name="kouzaenum">振込元口座</param>
    Private Sub MeisaibetsuTblCreate(kouzaenum As FurikomimotoKouzaEnum)
        ' Creates one output row per wTable row, in wTable order. Fees are worked out per detail
        ' line, so the 30000 threshold in GetTesuuryou applies to each line on its own.
        _errList.Clear()
        For Each row In _wTable.Rows
            Dim dr As DataRow = _NextSendTbl.NewRow
            dr("selectChk") = False
            dr("kou") = row("kou")
            dr("shiharaisaki") = row("shiharaisaki")
            dr("sisyutsugaku") = row("sisyutsugaku")
            ' The defaults assume no fee: furikomiKingaku equals sisyutsugaku unless the fee block
            ' below overwrites both.
            dr("Tesuuryou") = 0
            dr("furikomiKingaku") = row("sisyutsugaku")

            '支払先口座
            Dim shiharaiRowData = (From x In _shiharaiTbl Where x("支払先").ToString = row("shiharaisaki").ToString).
                FirstOrDefault
            ' A payee missing from _shiharaiTbl leaves the To* columns and Tesuuryofutan unset, so
            ' the fee block is skipped for that row.
            If shiharaiRowData IsNot Nothing Then
                dr("TobankCD") = shiharaiRowData("bankCD")
                dr("TobankName") = shiharaiRowData("bankName")
                dr("TobankKana") = shiharaiRowData("bankKana")
                dr("ToshitenCD") = shiharaiRowData("shitenCD")
                dr("ToshitenName") = shiharaiRowData("shitenName")
                dr("ToshitenKana") = shiharaiRowData("shitenKana")
                dr("TokouzaType") = shiharaiRowData("kouzaType")
                dr("TokouzaNo") = shiharaiRowData("kouzaNo")
                dr("ToshiharaisakiName") = shiharaiRowData("shiharaisakiName")
                dr("Tesuuryofutan") = shiharaiRowData("Tesuuryofutan")
            End If

            '振込元口座
            If kouzaenum = FurikomimotoKouzaEnum.代表口座 Then
                ' The representative account is row 0 of _kihonTbl, the row KouzaChk checked.
                dr("FrombankCD") = _kihonTbl.Rows(0)("bankCD")
                dr("FrombankName") = _kihonTbl.Rows(0)("bankName")
                dr("FrombankKana") = _kihonTbl.Rows(0)("bankKana")
                dr("FromshitenCD") = _kihonTbl.Rows(0)("shitenCD")
                dr("FromshitenName") = _kihonTbl.Rows(0)("shitenName")
                dr("FromshitenKana") = _kihonTbl.Rows(0)("shitenKana")
                dr("FromkouzaType") = _kihonTbl.Rows(0)("kouzaType")
                dr("FromkouzaNo") = _kihonTbl.Rows(0)("kouzaNo")
                dr("FromitakuCD") = _kihonTbl.Rows(0)("itakuCD")
                dr("Fromirainin") = _kihonTbl.Rows(0)("irainin")
                dr("kouzaKbn") = "代表口座"
            End If
            ' The sending account is found by matching the row's kou to 項 in _kaikeiTbl. With no
            ' match, the From* columns and kouzaKbn stay unset.
            If kouzaenum = FurikomimotoKouzaEnum.会計毎口座 Then
                Dim kaikeiRowData = (From x In _kaikeiTbl Where x("項").ToString = row("kou").ToString).
                    FirstOrDefault
                If kaikeiRowData IsNot Nothing Then
                    dr("FrombankCD") = kaikeiRowData("bankCD")
                    dr("FrombankName") = kaikeiRowData("bankName")
                    dr("FrombankKana") = kaikeiRowData("bankKana")
                    dr("FromshitenCD") = kaikeiRowData("shitenCD")
                    dr("FromshitenName") = kaikeiRowData("shitenName")
                    dr("FromshitenKana") = kaikeiRowData("shitenKana")
                    dr("FromkouzaType") = kaikeiRowData("kouzaType")
                    dr("FromkouzaNo") = kaikeiRowData("kouzaNo")
                    dr("FromitakuCD") = kaikeiRowData("itakuCD")
                    dr("Fromirainin") = kaikeiRowData("irainin")
                    dr("kouzaKbn") = "会計毎口座"
                End If
            End If

            '手数料計算
            If dr("Tesuuryofutan").ToString = "先方" AndAlso _tesuuryouTbl.Rows.Count > 0 Then
                ' Fees apply only when the payee bears them (先方) and a fee row was loaded. The
                ' bank and branch codes on both sides choose the fee category in GetTesuuryou.
                Dim toBankCd As String = dr("TobankCD").ToString
                Dim toShitenCD As String = dr("ToshitenCD").ToString
                Dim formBankCD As String = dr("FrombankCD").ToString
                Dim formShitenCD As String = dr("FromshitenCD").ToString
                Dim shisyutugaku As Decimal = CDec(dr("sisyutsugaku"))
                Dim tesuuryou As Decimal
                Dim furikomiKingaku As Decimal
                tesuuryou = GetTesuuryou(toBankCd, toShitenCD, formBankCD, formShitenCD, shisyutugaku)
                ' Example: a sisyutsugaku of 50000 with a fee of 500 gives a furikomiKingaku of
                ' 49500.
                furikomiKingaku = shisyutugaku - tesuuryou
                dr("Tesuuryou") = tesuuryou
                dr("furikomiKingaku") = furikomiKingaku

                ' Equality counts too: a 440 expenditure with a 440 fee yields 0 and is reported.
                ' The row is still added below, and CmdKettei_Click stops on the list.
                If shisyutugaku <= tesuuryou Then
                    _errList.Add("支払い先:" & dr("shiharaisaki").ToString &
                                 " 支出額:" & dr("sisyutsugaku").ToString & "円")
                End If
            End If


            dr("CreateDate") = Date.Now

            _NextSendTbl.Rows.Add(dr)
        Next
    End Sub

    ''' <summary>まとめてデータ作成のテーブル作成</summary>
    Private Sub MatometeDataCreateTblCreate(kouzaenum As FurikomimotoKouzaEnum, shiharaienum As ShiharaisetteiEnum)
        ' In summarised mode, 代表口座 gives one row per distinct payee and 会計毎口座 gives one row per 項
        ' and payee pair that has data. Amounts are summed before the fee is calculated, so the
        ' 30000 threshold applies to the total.
        _errList.Clear()
        '代表口座
        If kouzaenum = FurikomimotoKouzaEnum.代表口座 Then
            For Each str As String In _shiharaisakiList
                ' Selects this payee's rows across all 項. queryDt is deferred, so Count and
                ' CopyToDataTable each enumerate it again.
                Dim queryDt = From x In _wTable
                              Where x("shiharaisaki").ToString = str
                ' The payee list comes from the same wTable, so a match is expected. The guard
                ' keeps CopyToDataTable from running on an empty sequence, where it would throw.
                If queryDt.Count <> 0 Then
                    '振込金額
                    Dim sisyutsuGaku = (From x In wTable
                                       Where x("shiharaisaki").ToString = str
                                       Select CDec(x("sisyutsugaku"))).Sum()
                    '一時テーブル
                    Dim tempTbl = queryDt.CopyToDataTable
                    ' Example: payee rows of 10000 under 項 A and 25000 under 項 B become one row
                    ' with sisyutsugaku 35000 and kou A, taken from the first matching row.
                    ' GetTesuuryou then uses its 30000円以上 columns.
                    Dim dr As DataRow = _NextSendTbl.NewRow
                    dr("selectChk") = False
                    dr("kou") = tempTbl.Rows(0)("kou")
                    dr("shiharaisaki") = tempTbl.Rows(0)("shiharaisaki")
                    dr("sisyutsugaku") = sisyutsuGaku
                    dr("Tesuuryou") = 0
                    dr("furikomiKingaku") = sisyutsuGaku

                    '支払先マスターデータ取得
                    Dim shiharaiRowData = (From x In _shiharaiTbl
                                          Where x("支払先").ToString = tempTbl.Rows(0)("shiharaisaki").ToString).FirstOrDefault
                    If shiharaiRowData IsNot Nothing Then
                        dr("TobankCD") = shiharaiRowData("bankCD")
                        dr("TobankName") = shiharaiRowData("bankName")
                        dr("TobankKana") = shiharaiRowData("bankKana")
                        dr("ToshitenCD") = shiharaiRowData("shitenCD")
                        dr("ToshitenName") = shiharaiRowData("shitenName")
                        dr("ToshitenKana") = shiharaiRowData("shitenKana")
                        dr("TokouzaType") = shiharaiRowData("kouzaType")
                        dr("TokouzaNo") = shiharaiRowData("kouzaNo")
                        dr("ToshiharaisakiName") = shiharaiRowData("shiharaisakiName")
                        dr("Tesuuryofutan") = shiharaiRowData("Tesuuryofutan")
                    End If

                    '代表口座
                    dr("FrombankCD") = _kihonTbl.Rows(0)("bankCD")
                    dr("FrombankName") = _kihonTbl.Rows(0)("bankName")
                    dr("FrombankKana") = _kihonTbl.Rows(0)("bankKana")
                    dr("FromshitenCD") = _kihonTbl.Rows(0)("shitenCD")
                    dr("FromshitenName") = _kihonTbl.Rows(0)("shitenName")
                    dr("FromshitenKana") = _kihonTbl.Rows(0)("shitenKana")
                    dr("FromkouzaType") = _kihonTbl.Rows(0)("kouzaType")
                    dr("FromkouzaNo") = _kihonTbl.Rows(0)("kouzaNo")
                    dr("FromitakuCD") = _kihonTbl.Rows(0)("itakuCD")
                    dr("Fromirainin") = _kihonTbl.Rows(0)("irainin")
                    dr("kouzaKbn") = "代表口座"
                    dr("CreateDate") = Date.Now

                    '手数料計算
                    If dr("Tesuuryofutan").ToString = "先方" AndAlso _tesuuryouTbl.Rows.Count > 0 Then
                        ' Same fee rule as MeisaibetsuTblCreate, applied to the payee's summed
                        ' amount.
                        Dim toBankCd As String = dr("TobankCD").ToString
                        Dim toShitenCD As String = dr("ToshitenCD").ToString
                        Dim formBankCD As String = dr("FrombankCD").ToString
                        Dim formShitenCD As String = dr("FromshitenCD").ToString
                        Dim shisyutugaku As Decimal = CDec(dr("sisyutsugaku"))
                        Dim tesuuryou As Decimal
                        Dim furikomiKingaku As Decimal
                        tesuuryou = GetTesuuryou(toBankCd, toShitenCD, formBankCD, formShitenCD, shisyutugaku)
                        furikomiKingaku = shisyutugaku - tesuuryou
                        dr("Tesuuryou") = tesuuryou
                        dr("furikomiKingaku") = furikomiKingaku

                        If shisyutugaku <= tesuuryou Then
                            _errList.Add("支払い先:" & dr("shiharaisaki").ToString &
                                         "　支出額:" & dr("sisyutsugaku").ToString & "円")
                        End If
                    End If

                    _NextSendTbl.Rows.Add(dr)
                End If
            Next
        End If
        If kouzaenum = FurikomimotoKouzaEnum.会計毎口座 Then
            '会計ごとループ
            Dim kaikeiList = From x In wTable Select kou = x("kou").ToString Distinct
            ' The distinct 項 list is derived from wTable again, so it holds the same values as
            ' _kaikeiList.
            For Each str As String In kaikeiList
                '支払先ごとループ
                For Each shiharaisakiStr As String In _shiharaisakiList
                    ' Filtering on both kou and shiharaisaki gives at most one output row per
                    ' pair. For example, 2 項 and 3 payees give up to 6 rows, and pairs with no
                    ' rows are skipped.
                    Dim queryDt = From x In _wTable
                               Where x("kou").ToString = str AndAlso x("shiharaisaki").ToString = shiharaisakiStr
                    If queryDt.Count <> 0 Then
                        '振込金額
                        Dim sisyutsuGaku = (From x In wTable
                                           Where x("kou").ToString = str AndAlso
                                                  x("shiharaisaki").ToString = shiharaisakiStr
                                           Select CDec(x("sisyutsugaku"))).Sum()
                        '一時テーブル
                        Dim tempTbl = queryDt.CopyToDataTable
                        Dim dr As DataRow = _NextSendTbl.NewRow
                        dr("selectChk") = False
                        dr("kou") = tempTbl.Rows(0)("kou")
                        dr("shiharaisaki") = tempTbl.Rows(0)("shiharaisaki")
                        dr("sisyutsugaku") = sisyutsuGaku
                        dr("Tesuuryou") = 0
                        dr("furikomiKingaku") = sisyutsuGaku

                        '支払先マスターデータ取得
                        Dim shiharaiRowData = (From x In _shiharaiTbl
                                               Where x("支払先").ToString = tempTbl.Rows(0)("shiharaisaki").ToString).FirstOrDefault
                        If shiharaiRowData IsNot Nothing Then
                            dr("TobankCD") = shiharaiRowData("bankCD")
                            dr("TobankName") = shiharaiRowData("bankName")
                            dr("TobankKana") = shiharaiRowData("bankKana")
                            dr("ToshitenCD") = shiharaiRowData("shitenCD")
                            dr("ToshitenName") = shiharaiRowData("shitenName")
                            dr("ToshitenKana") = shiharaiRowData("shitenKana")
                            dr("TokouzaType") = shiharaiRowData("kouzaType")
                            dr("TokouzaNo") = shiharaiRowData("kouzaNo")
                            dr("ToshiharaisakiName") = shiharaiRowData("shiharaisakiName")
                            dr("Tesuuryofutan") = shiharaiRowData("Tesuuryofutan")
                        End If

                        '会計名義
                        Dim kaikeiRowData = (From x In _kaikeiTbl
                                           Where x("項").ToString = str
                                             ).FirstOrDefault
                        ' The sending account is looked up by the outer loop's 項, which is the
                        ' same value as the row's kou here.
                        If kaikeiRowData IsNot Nothing Then
                            dr("FrombankCD") = kaikeiRowData("bankCD")
                            dr("FrombankName") = kaikeiRowData("bankName")
                            dr("FrombankKana") = kaikeiRowData("bankKana")
                            dr("FromshitenCD") = kaikeiRowData("shitenCD")
                            dr("FromshitenName") = kaikeiRowData("shitenName")
                            dr("FromshitenKana") = kaikeiRowData("shitenKana")
                            dr("FromkouzaType") = kaikeiRowData("kouzaType")
                            dr("FromkouzaNo") = kaikeiRowData("kouzaNo")
                            dr("FromitakuCD") = kaikeiRowData("itakuCD")
                            dr("Fromirainin") = kaikeiRowData("irainin")
                            dr("kouzaKbn") = "会計毎口座"
                        End If
                        dr("CreateDate") = Date.Now

                        '手数料計算
                        If dr("Tesuuryofutan").ToString = "先方" AndAlso _tesuuryouTbl.Rows.Count > 0 Then
                            ' Same fee rule, applied to the total for this 項 and payee pair.
                            Dim toBankCd As String = dr("TobankCD").ToString
                            Dim toShitenCD As String = dr("ToshitenCD").ToString
                            Dim formBankCD As String = dr("FrombankCD").ToString
                            Dim formShitenCD As String = dr("FromshitenCD").ToString
                            Dim shisyutugaku As Decimal = CDec(dr("sisyutsugaku"))
                            Dim tesuuryou As Decimal
                            Dim furikomiKingaku As Decimal
                            tesuuryou = GetTesuuryou(toBankCd, toShitenCD, formBankCD, formShitenCD, shisyutugaku)
                            furikomiKingaku = shisyutugaku - tesuuryou
                            dr("Tesuuryou") = tesuuryou
                            dr("furikomiKingaku") = furikomiKingaku

                            If shisyutugaku <= tesuuryou Then
                                _errList.Add("支払い先:" & dr("shiharaisaki").ToString &
                                             "　支出額:" & dr("sisyutsugaku").ToString & "円")
                            End If
                        End If

                        _NextSendTbl.Rows.Add(dr)
                    End If
                Next
            Next
        End If
    End Sub

#Region "支払先のテーブルデータ取得"
    ''' <summary>支払先のテーブルデータ取得。</summary>
    ''' <param name="shiharaisaki">データ取得欄を指定</param>
    Private Function subShiharaiDiplay(shiharaisaki As String) As DataTable
        ' The caller's WHERE text is appended as given, and the result is sorted by 支払先コード.
        Dim strName As String = "select * from 支払先マスタ"
        strName = strName & shiharaisaki & " order by 支払先コード"

        ' This empty table is what the caller gets if the connection or read throws, so callers
        ' see zero rows rather than Nothing.
        subShiharaiDiplay = New DataTable
        Try
            Using cn As New OleDb.OleDbConnection
                'DB接続
                cn.ConnectionString = mdl_conn
                Dim cl As New clsDB(strName)
                cl.pConn = cn
                cl.read()
                subShiharaiDiplay = cl.pTable
                ' The informational message is shown here, and Exit Function still returns the
                ' empty table that was read.
                If subShiharaiDiplay.Rows.Count = 0 Then
                    MessageBox.Show("検索データが見つかりません",
                                    "情報",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Information)
                    Exit Function
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function
#End Region

#Region "会計名のテーブルデータ取得"
    ''' <summary>会計名のテーブルデータ取得する</summary>
    ''' <param name="kaikeiName">データ取得欄を指定</param>
    Private Function subKaikeiDiplay(kaikeiName As String) As DataTable

        ' Follows the same pattern as subShiharaiDiplay, sorted by 項１, but shows no message when
        ' nothing matches; KouzaChk reports each missing 項 itself.
        Dim strName As String = "select * from 同一通帳管理"
        strName = strName & kaikeiName & " order by 項１"


        subKaikeiDiplay = New DataTable
        Try
            Using cn As New OleDb.OleDbConnection
                'DB接続
                cn.ConnectionString = mdl_conn
                Dim cl As New clsDB(strName)
                cl.pConn = cn
                cl.read()
                subKaikeiDiplay = cl.pTable
            End Using
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function
#End Region

#Region "基本情報のテーブルデータ取得"
    ''' <summary>基本情報のテーブルデータ取得する</summary>
    Private Function subKihonDiplay() As DataTable

        '基本情報から表示
        Dim strName As String = "select * from 基本情報 where SEQ=1"

        ' SEQ=1 selects the single basic-information row. On failure the empty table makes
        ' KouzaChk report the account as not found.
        subKihonDiplay = New DataTable
        Try
            Using cn As New OleDb.OleDbConnection
                'DB接続
                cn.ConnectionString = mdl_conn
                Dim cl As New clsDB(strName)
                cl.pConn = cn
                cl.read()
                subKihonDiplay = cl.pTable
            End Using
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function
#End Region

#Region "振込データのテーブル構造取得"
    ''' <summary>振込データのテーブル構造取得</summary>
    Private Function subFurikomiDiplay() As DataTable

        ' TOP 1 followed by Clone yields the 振込データ columns with no rows, and that becomes the
        ' schema for _NextSendTbl.
        Dim strName As String = "select TOP 1 * from 振込データ"

        ' If the query fails, this column-less table is returned. The first column write in a
        ' builder then throws, and CmdKettei_Click catches it.
        subFurikomiDiplay = New DataTable
        Try
            Using cn As New OleDb.OleDbConnection
                'DB接続取得
                cn.ConnectionString = mdl_conn
                Dim cl As New clsDB(strName)
                cl.pConn = cn
                cl.read()
                subFurikomiDiplay = cl.pTable.Clone
            End Using
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function
#End Region

#Region "手数料マスタのテーブル取得"
    ''' <summary>手数料マスタのテーブル取得する</summary>
    Private Function subTesuuryouDiplay() As DataTable

        ' Only the SEQ=1 row is read, and GetTesuuryou uses row 0. An empty result makes the
        ' builders skip fees.
        Dim strName As String = "select * from 手数料マスタ where SEQ=1"

        subTesuuryouDiplay = New DataTable
        Try
            Using cn As New OleDb.OleDbConnection
                'DB接続
                cn.ConnectionString = mdl_conn
                Dim cl As New clsDB(strName)
                cl.pConn = cn
                cl.read()
                subTesuuryouDiplay = cl.pTable

            End Using
        Catch ex As Exception
            MessageBox.Show("エラーが発生しました。" & Environment.NewLine & ex.Message,
                            "エラー",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Function
        End Try
    End Function
#End Region

#Region "手数料取得"
    ''' <summary>手数料取得</summary>
    Private Function GetTesuuryou(toBankCD As String,
                                  toShitenCD As String,
                                  fromBankCD As String,
                                  fromShitenCD As String,
                                  shisyutugaku As Decimal) As Decimal
        ' Chooses one of six fee columns from row 0 of _tesuuryouTbl: same bank and branch, same
        ' bank with another branch, or another bank, each split at 30000, with 30000 itself in the
        ' 以上 column. Codes are compared as strings, so both sides must be formatted alike to
        ' match. Example: equal bank codes, different branch codes and an amount of 29999 give
        ' 当行他本支店30000円未満.
        Dim tesuuryou As Decimal
        If toBankCD = fromBankCD AndAlso
            toShitenCD = fromShitenCD Then
            '同一店内
            If shisyutugaku >= 30000 Then
                tesuuryou = CDec(_tesuuryouTbl.Rows(0)("同一店内30000円以上"))
            Else
                tesuuryou = CDec(_tesuuryouTbl.Rows(0)("同一店内30000円未満"))
            End If
            Return tesuuryou
        ElseIf toBankCD = fromBankCD AndAlso
            toShitenCD <> fromShitenCD Then
            '当行他本支店
            If shisyutugaku >= 30000 Then
                tesuuryou = CDec(_tesuuryouTbl.Rows(0)("当行他本支店30000円以上"))
            Else
                tesuuryou = CDec(_tesuuryouTbl.Rows(0)("当行他本支店30000円未満"))
            End If
            Return tesuuryou
        ElseIf toBankCD <> fromBankCD Then
            '他行
            If shisyutugaku >= 30000 Then
                tesuuryou = CDec(_tesuuryouTbl.Rows(0)("他行30000円以上"))
            Else
                tesuuryou = CDec(_tesuuryouTbl.Rows(0)("他行30000円未満"))
            End If
            Return tesuuryou
        Else
            Return tesuuryou
        End If
    End Function
#End Region

End Class
