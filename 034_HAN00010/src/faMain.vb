Option Strict Off
Option Explicit On

''' <summary>
''' Stand-in for the car-sales data screen "faMain" of the main-menu program, which
''' ComFrmDtShahanLine opens in its modes 3/4/11 (S_Selected) and 0/2/31 (FormClosed) (called from that program only).
''' HAN00010 opens ComFrmDtShahanLine in mode 5 and never reaches that branch; this empty form
''' only lets the shared code compile here.
''' </summary>
Public Class faMain
    Inherits System.Windows.Forms.Form
End Class
