' Routes clicks from the main form's menu items to the actions behind them, all through one
' handler keyed on the clicked item's Name. Most items only pass a string key and this form to
' ComMjMenuCtrl.P_GlobalMenuControlStart. The margin and print-layout items set shared values on
' ComMjVariable and then open a modal dialog. The print items pass their own name to P_PrintJob.
' Option Strict Off lets the handler read sender.Name late-bound, because sender is typed as
' Object.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports CP8CMNLIB
Imports PC_CA.DataAccess
Imports PC_CA.DataAccess.COMM.Constants
Imports PC_CA.DataAccess.HAN
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports CP8GETE4
Imports CP8GETE5
Imports ActiveReports
Imports ActiveReports.Chart
Imports CP8GEN
Imports CP8MJLIB
Imports CP8MJLIB.Common
Imports PC_CA.Manager.COMM
Imports HAN00010.PC_CA.Entities.FormEntities
Imports CP8MJLIB.SpreadEx
Imports System.Web

Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

#Region "Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' The items are declared WithEvents so that the Handles clause of menu_Click can attach to
    ''' their Click events.
    ''' </summary>
    Public WithEvents mSetEtcCustomerMente As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetUnit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hRecycle As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hVersion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents hHelpOffLineHAN As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mPrintEstimate1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mPrintBill1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mPrintEstimate2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mPrintBill2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetPrintYohaku As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mSetPrintShameiTeisaiEstimateHakushi As System.Windows.Forms.ToolStripMenuItem
#End Region

#Region "メニュークリック処理"
    ''' <summary>
    ''' One handler serves every listed menu item, so a new item needs both an entry in this Handles
    ''' list and a matching Case below, or its click does nothing.
    ''' </summary>
    Private Sub menu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     hRecycle.Click, _
     hVersion.Click, _
     hHelpOffLineHAN.Click, _
     mPrintBill2B.Click, _
     mPrintEstimate2.Click, _
     mPrintBill2.Click, _
     mSetEtcCustomerMente.Click, _
     mSetHanKanGrp1.Click, _
     mSetHanKanGrp2.Click, _
     mSetCustomerCar.Click, _
     mSetItem.Click, _
     mSetUnit.Click, _
     mLinkWS_SyriVanTop.Click, _
     mLinkWS_Supply.Click, _
     mLinkWS_CaPrint.Click, _
     mLinkWS_Question.Click, _
     mLinkWS_OnlineHelpCP8DBHAN.Click, _
     mLinkWS_HanKan.Click, _
     mSetPrintYohaku.Click, _
     mSetPrintShameiTeisaiEstimateHakushi.Click, _
     mSetPrintShameiTeisaiEstimateSenyoyoushi.Click, _
     mSetPrintShameiTeisaiBillHakushi.Click, _
     mSetPrintShameiTeisaiBillSenyoyoushi.Click, _
     mSetPrintShameiTeisaiNohinHakushi.Click, _
     mSetPrintShameiTeisaiNohinSenyou.Click, _
     mPrintEstimate1.Click, _
     mPrintBill1.Click, _
     mPrintBill1B.Click, _
     mPrintNohinsho1.Click, _
     mPrintNohinsho.Click, _
     mPrintEstimate3.Click, _
     mPrintBill3.Click, _
     mPrintBill3B.Click, _
     mPrintNohinsho3.Click

        ' The cast throws InvalidCastException if the handler is ever raised by something other
        ' than a ToolStripMenuItem. Each Case compares against a field's Name, so dispatch depends
        ' on the designer names staying unique.
        Select Case CType(sender, ToolStripMenuItem).Name
            ' The key passed is a fixed string, not always the item's own name. For example,
            ' mSetCustomerCar sends "mSetEtcCustomerCarMente", so renaming an item does not change
            ' the key it sends.
            Case mSetEtcCustomerMente.Name
                'その他設定メニュー．取引先
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcCustomerMente", Me) Then
                End If
            Case mSetCustomerCar.Name
                'その他設定メニュー．取引先車種
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcCustomerCarMente", Me) Then
                End If
            Case mSetItem.Name
                'その他設定メニュー．品目ヘルプ
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetItem", Me) Then
                End If
            ' Here the key is the clicked item's own name, read late-bound from sender, which
            ' compiles only because Option Strict is Off.
            Case mSetUnit.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            ' The two group items send keys that differ from their item names, so these strings
            ' must be kept in step with whatever P_GlobalMenuControlStart expects.
            Case mSetHanKanGrp1.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcSetHanKanGroup1", Me) Then
                End If
            Case mSetHanKanGrp2.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart("mSetEtcSetHanKanGroup2", Me) Then
                End If
            ' The Boolean result of P_GlobalMenuControlStart leads to no further action in any of
            ' these branches.
            Case hRecycle.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case hVersion.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case mLinkWS_SyriVanTop.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case mLinkWS_Supply.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case mLinkWS_CaPrint.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case mLinkWS_Question.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case hHelpOffLineHAN.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case mLinkWS_OnlineHelpCP8DBHAN.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            Case mLinkWS_HanKan.Name
                If ComMjMenuCtrl.P_GlobalMenuControlStart(sender.Name.ToString, Me) Then
                End If
            ' The product kind is copied into the shared argument slot PubIntArg0 before the
            ' margin dialog opens, so that value must be set first.
            Case mSetPrintYohaku.Name
                'その他設定メニュー  用紙余白調整処理
                ComMjVariable.PubIntArg0 = ComMjVariable.PubIntProductOfKind
                'Show modal
                Call ComFrmSetMargine.ShowDialog()
                'Throw dummy form
                Call ComFrmMsgDummy.ShowDialog()
                ' Focus is handed back to the main form once both modal dialogs have closed.
                Me.Activate()
            ' All six layout items share this branch and differ only in the code chosen below.
            Case mSetPrintShameiTeisaiEstimateHakushi.Name, mSetPrintShameiTeisaiEstimateSenyoyoushi.Name, mSetPrintShameiTeisaiBillHakushi.Name, mSetPrintShameiTeisaiBillSenyoyoushi.Name, mSetPrintShameiTeisaiNohinHakushi.Name, _
                mSetPrintShameiTeisaiNohinSenyou.Name, mSetPrintShameiTeisaiNohinSenyou.Name
                ' When the product kind is 2, one preview dialog opens whichever layout item was
                ' clicked, and PubStrCtrl003 is left unchanged.
                If ComMjVariable.PubIntProductOfKind = 2 Then
                    '２０２０表示の場合、画面を切り替える
                    'Show modal
                    Call Comfrm_SetPrintImgPre.ShowDialog()
                    'Throw dummy form
                    Call ComFrmMsgDummy.ShowDialog()
                    Me.Activate()
                Else
                    ' The code is cleared first, so a name that matches no inner Case leaves it
                    ' empty and the check further down skips the dialog.
                    ComMjVariable.PubStrCtrl003 = ""
                    Select Case CType(sender, ToolStripMenuItem).Name
                        ' For example, clicking mSetPrintShameiTeisaiEstimateHakushi leaves "12"
                        ' in PubStrCtrl003. The non-empty check then passes and ComFrmSetPrintImg3
                        ' opens with that value already set.
                        Case mSetPrintShameiTeisaiEstimateHakushi.Name
                            '見積
                            ComMjVariable.PubStrCtrl003 = "12"
                        Case mSetPrintShameiTeisaiEstimateSenyoyoushi.Name
                            '見積
                            ComMjVariable.PubStrCtrl003 = "11"
                        Case mSetPrintShameiTeisaiBillHakushi.Name
                            '請求
                            ComMjVariable.PubStrCtrl003 = "22"
                        Case mSetPrintShameiTeisaiBillSenyoyoushi.Name
                            '請求
                            ComMjVariable.PubStrCtrl003 = "21"
                        Case mSetPrintShameiTeisaiNohinHakushi.Name
                            '納品書
                            ComMjVariable.PubStrCtrl003 = "32"
                        Case mSetPrintShameiTeisaiNohinSenyou.Name
                            '納品書
                            ComMjVariable.PubStrCtrl003 = "31"
                    End Select

                    ' An empty code means no layout item matched, so no dialog opens and focus is
                    ' not moved.
                    If ComMjVariable.PubStrCtrl003 <> "" Then
                        ' The dialog is kept out of the taskbar and centred on its parent before
                        ' it opens modally.
                        ComFrmSetPrintImg3.ShowInTaskbar = False
                        ComFrmSetPrintImg3.StartPosition = FormStartPosition.CenterParent
                        ComFrmSetPrintImg3.ShowDialog()
                        Call ComFrmMsgDummy.ShowDialog()

                        Me.Activate()
                    End If
                End If
            ' Every print item sends only its own name to P_PrintJob. P_PrintJob can therefore
            ' tell the document and variant apart only by that string, and a renamed item changes
            ' what it receives.
            Case mPrintEstimate1.Name, mPrintBill1.Name, mPrintBill1B.Name, mPrintNohinsho1.Name,
                mPrintEstimate2.Name, mPrintBill2.Name, mPrintBill2B.Name, mPrintNohinsho.Name,
                mPrintNohinsho1.Name,
                mPrintNohinsho.Name,
                mPrintBill1.Name, mPrintBill1B.Name, mPrintBill2.Name, mPrintBill2B.Name,
                mPrintEstimate3.Name, mPrintBill3.Name, mPrintBill3B.Name, mPrintNohinsho3.Name

                '印刷
                P_PrintJob(CType(sender, ToolStripMenuItem).Name.ToString)

        End Select

    End Sub

#End Region
End Class
