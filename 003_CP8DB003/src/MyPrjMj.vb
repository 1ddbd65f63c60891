' Declares a module whose Main entry routine has an empty body.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Module MyPrjMj
	
	Public Sub Main()
		
	End Sub
    
End Module
