Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem

#Region "clsClassCom"
''' <summary>
''' Has no members; its pick-up fields are the first five of strComKingyuType.
''' </summary>
Public Class clsClassCom
    '<< PickUpCode >>名称, 種別, 区分, 表示順番, 画面部品名(項目名とOK).
End Class
#End Region
