' Small setters and form event handlers that switch integer flags on Form1 between 1 and 0, pass
' the data-retrieval failure flag on to Form10, and run Ende when the form closes.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Mail
Imports System.Media
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub setOpenBuyPage()
        openBuyPage = 1
    End Sub

    Public Sub unsetOpenBuyPage()
        openBuyPage = 0
    End Sub
    Public Sub pushRetrieveDataStatus()
        On Error Resume Next
        ' Only the value 1 counts as failed; any other value clears the flag on Form10.
        If (retrieveDataFailed = 1) Then
            Form10.setRetrieveDataFailed()
        Else
            Form10.unsetRetrieveDataFailed()
        End If

    End Sub
    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        On Error Resume Next
        ' Losing focus resets Taste to 0.
        Taste = 0
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Call Ende()
    End Sub
    Public Sub unsetLater()
        later = 0
    End Sub
End Class
