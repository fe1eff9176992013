''' <summary>
''' Borderless preview on the second screen; Form1 places it (Activate2ndScreen) and fills its
''' viewers in Quickview.
''' </summary>
Public Class Form23

End Class
