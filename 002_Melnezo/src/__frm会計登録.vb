' Dialog that adds or edits one row of the 会計名 table in the database at pubConnStr. The caller
' sets pCd and pName before showing it, and an empty code means add mode. The first button
' requires a numeric code, runs an insert or update with the name as a parameter, then closes the
' form; the second button closes without saving.
Imports System.Data.OleDb

Partial Public Class __frm会計登録
    Private wCD, wName As String
    Dim sqlStr As String
    Dim kihonMdb As String
    Dim wDb As clsDB

    Public Property pCd As String
        Get
            Return wCD
        End Get
        Set(value As String)
            wCD = value
        End Set
    End Property
    Public Property pName As String
        Get
            Return wName
        End Get
        Set(value As String)
            wName = value
        End Set
    End Property

    Private Sub frm会計登録_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' In VB, both Nothing and an empty string compare equal to "", so leaving pCd unset also
        ' gives add mode.
        If wCD = "" Then
            lbl処理.Text = "登　録"
            lbl処理.BackColor = System.Drawing.Color.Aqua
            txtCD.Text = ""
            txtName.Text = ""
            Me.ActiveControl = txtCD
        Else
            lbl処理.Text = "修　正"
            lbl処理.BackColor = System.Drawing.Color.LightPink
            txtCD.Text = pCd
            txtName.Text = pName
            ' The code identifies the row to update, so it is locked in edit mode.
            txtCD.ReadOnly = True
            Me.ActiveControl = txtName
        End If

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If Not IsNumeric(txtCD.Text) Then
            MessageBox.Show("コードを数値で入力してください。")
            Me.ActiveControl = txtCD
            Return
        End If

        Using con As New OleDbConnection(pubConnStr)
            Using cmm As New OleDbCommand()
                cmm.Connection = con
                con.Open()

                ' The mode is read back from the label text set at load, so these two strings must
                ' stay identical.
                If lbl処理.Text = "登　録" Then
                    ' Values follow the table's column order; "007" gives path \kaikei_7.mdb.
                    sqlStr = "insert into 会計名 values("
                    sqlStr += CInt(txtCD.Text) & ","
                    sqlStr += "?,'"
                    sqlStr += "\kaikei_" & CInt(txtCD.Text).ToString & ".mdb" & "')"
                Else
                    sqlStr = "update 会計名 set"
                    sqlStr += " 会計名=?"
                    sqlStr += ",ファイル名パス='\kaikei_" & CInt(txtCD.Text).ToString & ".mdb" & "'"
                    sqlStr += " where CD=" & CInt(txtCD.Text)
                End If
                cmm.CommandText = sqlStr
                ' OleDb binds parameters by position, so this single value fills the one ? in
                ' either statement; the given name plays no part in matching.
                cmm.Parameters.AddWithValue("@会計名", txtName.Text)
                cmm.ExecuteNonQuery()
            End Using
        End Using
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
