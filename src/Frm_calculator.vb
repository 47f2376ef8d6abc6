' Declares an empty class, with the Infragistics UltraWinCalc namespace in scope.
Imports Infragistics.Win.UltraWinEditors.UltraWinCalc
Public Class Frm_calculator
End Class
