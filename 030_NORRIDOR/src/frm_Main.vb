' Declares part of the main window form, with its designer-held buttons and labels, five button
' arrays, a re-run flag and minimum-size fields, plus a constructor that builds the controls and a
' Dispose that frees them.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtnN2_03 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_02 As System.Windows.Forms.Button
    Friend WithEvents BtnN2_01 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

#Region " クラス変数宣言 "

    '*** 変更２．(2007/04/10) ***
    '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
    ' 処理終了した後の再度処理可能フラグ
    Private ObjBlnNoCheckEnd As Boolean          '処理済みで実行可能 True:再処理実行可  False 再処理実行不可
    '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<

    'ボタンコントロールの配列
    Private ObjCmdBtn1(22) As Button
    ''' <summary>
    ''' Upper bound 22 gives each array 23 slots, indexes 0 through 22, all Nothing until assigned.
    ''' </summary>
    Private ObjCmdBtn2(22) As Button
    Private ObjCmdBtn3(22) As Button
    Private ObjCmdBtn6(22) As Button
    Private ObjCmdBtnN2(22) As Button

#End Region

#Region " 変数宣言 "

    '各コントロールの初期サイズ
    '  幅
    Private ObjIntMinWidth As Integer
    '  高さ
    Private ObjIntMinHeigt As Integer

#End Region

    ''' <summary>
    ''' The WithEvents fields and components stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, only the base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is released even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

#Region "                     ---  共通処理  ---                                 "
#End Region
End Class

#Region "                     ---  ソースの終り  ---                             "
#End Region
