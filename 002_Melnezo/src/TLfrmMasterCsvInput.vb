' Partial form class that declares a checkbox, working fields for data access, a constructor that
' builds the controls, and disposal of the form's component container.
Imports System.Runtime.InteropServices
Imports Melnezo.Displays


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TLfrmMasterCsvInput
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents chk摘要skip As System.Windows.Forms.CheckBox

    Dim sqlstr As String
    Dim wTable As DataTable
    Dim wdb As clsDB
    Dim wCodeInt, wCodeStr As Integer
    Dim wName As String
    Dim wType As Integer = 0
    Dim wFlg As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run here, before any control such as the checkbox is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components may be Nothing, so it is disposed only when it exists and only on
            ' explicit disposal.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
