Partial Friend Class fKappu
	Inherits System.Windows.Forms.Form
#Region "ciBbZbXvOydYr[gł鐧"
	Public WithEvents lblBonusNormalRound As System.Windows.Forms.Label
	Public WithEvents lblPayRound1 As System.Windows.Forms.Label
	Public WithEvents lblPayRound2 As System.Windows.Forms.Label
	Public WithEvents lblPayKinBonus As System.Windows.Forms.Label
	Public WithEvents lblPayKin2 As System.Windows.Forms.Label
	Public WithEvents lblPayKin1 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblPayOverOrMinus As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblPayTotalKin As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents lblSogokeiZeikomiKin As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
