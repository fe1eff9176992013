''' <summary>
''' Hidden holder, never shown. Form1 reads the language (lang: "1" = English, "0" = German) and the
''' DPI-scaled width of one tab stop for the key and extension tables (tabstopDPIMeasure).
''' </summary>
Public Class Form3

End Class
