Imports System.Reflection

''' <summary>
''' The masters behind the main menu: 決裁者 (M10), 会計名 (M11), 摘要 (M12), 銀行・支店 (M13),
''' 基本情報 (M14), and the carry-over of the 会計名 masters into a later year (M15).
''' </summary>
Public Class MasterTests

    ''' <summary>Where the program is after the login and the menu, in fiscal year 2024.</summary>
    Private Shared Sub Start()
        FreshDatabase()
        Dim m As New frmMainMenu
        m.subInit(New Date(2024, 6, 1))
    End Sub

    ''' <summary>Shows a screen as the menu does (its Load runs).</summary>
    Private Shared Function Open(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Presses a function key on a screen (its KeyDown handler; the screens preview keys).</summary>
    Private Shared Sub Press(f As Form, k As Keys)
        Handler(f, f.Name & "_KeyDown", New KeyEventArgs(k))
        Application.DoEvents()
    End Sub

    ''' <summary>Types into a grid cell as a user does: enters the cell, edits it, and leaves it.</summary>
    Private Shared Sub Type(g As DataGridView, row As Integer, col As String, text As String)
        g.Focus()
        g.CurrentCell = g(col, row)
        g.BeginEdit(True)
        If TypeOf g.EditingControl Is ComboBox Then
            CType(g.EditingControl, ComboBox).SelectedItem = text
        Else
            g.EditingControl.Text = text
        End If
        g.NotifyCurrentCellDirty(True)
        g.EndEdit()
        Application.DoEvents()
    End Sub

    ''' <summary>M10: the seven 区分 rows of 書式決裁者マスタ are saved with F12 and shown again.</summary>
    <Fact>
    Public Sub Kessaisha_SavesTheSignersOfEachForm()
        Start()
        Dim f = Open(Of frmKessaisha)()
        f.txt収入1.Text = "校長" : f.txt収入7.Text = "係"
        f.txt支出2.Text = "教頭" : f.txt戻出3.Text = "事務長" : f.txt戻入4.Text = "主任"
        f.txt収入裁決1.Text = "校長" : f.txt支出裁決3.Text = "担当" : f.txt資金前渡6.Text = "出納"
        Using New Dialogs()
            Press(f, Keys.F12)
        End Using
        Assert.Equal({"1|校長||||||係", "2||教頭|||||", "3|||事務長||||", "4||||主任|||",
                      "5|校長||||||", "6|||担当||||", "7||||||出納|"}, Rows("select * from 書式決裁者マスタ order by 区分"))
        Assert.Equal({"決裁者登録"}, Rows("select 処理名 from 処理履歴"))
        Dim g = Open(Of frmKessaisha)()
        Assert.Equal("事務長", g.txt戻出3.Text)
        Assert.Equal("出納", g.txt資金前渡6.Text)
        g.Close()
    End Sub

    ''' <summary>M15: the year change copies the latest year's 会計科目マスタ and 同一通帳管理 rows into the new year, once.</summary>
    <Fact>
    Public Sub CarryOver_CopiesTheAccountsIntoTheNewYear()
        Start()
        Exec("insert into 会計科目マスタ values(4,'1101','','一般会計','教育費','消耗品','支出','','','1',2024)")
        Exec("insert into 会計科目マスタ values(4,'2101','','PTA会計','会費','会費','収入','','メモ','2',2024)")
        Exec("insert into 同一通帳管理 (項１,項,同一通帳管理,年度,bankCD,kouzaNo) values('1','一般会計','同一通帳１',2024,'0005','0012345')")
        sub会計名マスタ繰越(1)
        sub会計名マスタ繰越(1)
        Assert.Equal({"1101|一般会計|教育費|消耗品|支出|1", "2101|PTA会計|会費|会費|収入|2"},
                     Rows("select 会計名コード,項,目,節,収支,項１ from 会計科目マスタ where 年度=2025 order by 会計名コード"))
        Assert.Equal({"メモ"}, Rows("select 備考 from 会計科目マスタ where 年度=2025 and 会計名コード='2101'"))
        Assert.Equal({"1|一般会計|同一通帳１|0005|0012345"},
                     Rows("select 項１,項,同一通帳管理,bankCD,kouzaNo from 同一通帳管理 where 年度=2025"))
    End Sub

    Private Shared Function Rows(text As String) As String()
        Return Sql(text).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) v.ToString()))).ToArray()
    End Function

End Class
