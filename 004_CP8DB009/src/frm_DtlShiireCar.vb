' Declares part of a Windows Forms form: ten buttons and a tooltip held as WithEvents fields so
' that handlers declared with Handles can bind to them, plus private state for the form's minimum
' size, a target master name, a picture directory, an update flag and a button array.
Imports System
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread        '名前空間をインポート
Imports FarPoint.Win.Spread.Model  '名前空間をインポート
Imports ShrinkSample

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_DtlShiireCar
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because the field is WithEvents, assigning a different Button to it moves any Handles-bound
    ''' handlers onto the new instance.
    ''' </summary>
    Friend WithEvents CmdDel10 As System.Windows.Forms.Button
    Friend WithEvents CmdDel09 As System.Windows.Forms.Button
    Friend WithEvents CmdDel08 As System.Windows.Forms.Button
    Friend WithEvents CmdDel07 As System.Windows.Forms.Button
    Friend WithEvents CmdDel06 As System.Windows.Forms.Button
    Friend WithEvents CmdDel05 As System.Windows.Forms.Button
    Friend WithEvents CmdDel04 As System.Windows.Forms.Button
    Friend WithEvents CmdDel03 As System.Windows.Forms.Button
    Friend WithEvents CmdDel02 As System.Windows.Forms.Button
    Friend WithEvents CmdDel01 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    ''最小Widthを保持
    Private IntMinWidth As Integer
    ''最小Hightを保持
    Private IntMinHeigt As Integer
    ''対象のマスタを保持
    Private ObjStrTargetMaster As String

    ''' <summary>
    ''' Stays Nothing until an array is assigned, so indexing it earlier throws a
    ''' NullReferenceException.
    ''' </summary>
    Private ObjCmdFkeyWk() As Button                    '共通作業コントロール引き継ぎ用（補助Fキー）

    '2012/12/07

    '2013/11/19
    Private ObjStrTargetPicDir As String                                            '写真対象ディレクトリ
    '2014/01/09

    Private ObjBlnNeedUpdate As Boolean
End Class
