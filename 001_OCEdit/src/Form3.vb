''' <summary>
''' Hidden holder, never shown. Form2 reads the language (lang: "1" = English, else German), the
''' theme colours (backCol1-3, lineCol), the dark icons for light themes (Layout_inv, icon0_inv to
''' icon2_inv), and works off screen in editField (colouring, case), insertField (RTF to plain
''' text) and TempField (a picture before it is pasted).
''' </summary>
Public Class Form3

End Class
