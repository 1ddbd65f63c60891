' Reads the operating system's caption and version through WMI's Win32_OperatingSystem class and
' returns them joined as one shortened text, or empty text when there is no instance or the query
' fails.
Option Compare Text
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Management
Module ComMjSysMng
	
	Public Function P_GetWindowsVersionWMI() As String
		' ======================================================================================================
		'		P_GetWindowsVersionWMI            : OSÝĐÝŔĐŕ¸ÝŁÝŞÝČÁÝĹĐ§Řý¸ÝŃüÝČ¶±ĽÝç
		' ------------------------------------------------------------------------------------------------------
		'  P_GetWindowsVersionWMI = Climit.set("MsWinXPPro:5.1.2600 Ś°Ď¢")
		' ======================================================================================================
		
		Dim retStrWinVer As String = ""
		Dim StrWinVer As String
		Dim objClass As ManagementClass
		Dim objManageCol As ManagementObjectCollection
		Dim objManage As ManagementObject
		Dim objErr As Exception
		
		' Any failure is swallowed and the empty text is returned. The Dispose calls run in the
		' Finally block either way.
		Try
			objClass = New ManagementClass("Win32_OperatingSystem")
			objManageCol = objClass.GetInstances()
			'WMI¶Ŕ¶¤Öă¸Ý1Ř°ÎűŃýÖŞ
			For Each objManage In objManageCol
				
				StrWinVer = CStr(objManage.Item("Caption"))
				' For a caption "Microsoft Windows XP Professional" and version "5.1.2600" the two
				' replacements and the join give "MsWin XP Pro:5.1.2600".
				StrWinVer = Replace(StrWinVer, "Microsoft Windows", "MsWin")
				StrWinVer = Replace(StrWinVer, "Professional", "Pro")
				StrWinVer = CStr(StrWinVer & ":" & objManage.Item("Version"))
				' Each instance overwrites the result, so the last one enumerated wins.
				retStrWinVer = StrWinVer
			Next objManage
		Catch objErr
		Finally
			' Both objects stay Nothing if construction or GetInstances throws first, hence the
			' checks before Dispose.
			If Not objManageCol Is Nothing Then objManageCol.Dispose()
			If Not objClass Is Nothing Then objClass.Dispose()
		End Try
		
		Return retStrWinVer
		
	End Function
	
End Module
