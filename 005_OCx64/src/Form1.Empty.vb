Imports Microsoft.Win32.SafeHandles
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Threading



Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
