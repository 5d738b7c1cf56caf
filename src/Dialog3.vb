''' <summary>Instructions for the timer grid, shown modally by the Timer screen.</summary>
Public Class Dialog3
End Class
