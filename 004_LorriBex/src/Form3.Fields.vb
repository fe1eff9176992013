' Holds Form3's form-wide state values and two tooltips, builds the form through
' InitializeComponent, and releases the designer's components when the form is disposed.
Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' Fields without an As clause are typed Object, so math and comparisons on them are
    ''' late-bound; most start as 0 or 1.
    ''' </summary>
    Dim ImageSelected = -99, ImageSizePlus = 2, ImagesStart = 0, ausgewaehlt As Object = -99, auswNow = 0, blockWhileSearch = 0, drvCnt = 0, einlesenAktiv = 0, filterAktiv = 0, ignoreNextSound = 1, insideFolderBrowser = 0, justStarted = 1, lastImgPos = -99, lastImgTimer = -99, lastMinimized = 0, myWindowState = 0, noStartRepeat = 1, noResizingOneTime = 0, notDouble = 1, onStartUp = 1, shiftPressed = 0, strgPressed = 0, showWindowAgain = 0, soundsOn = 1, startGoOn = 0, thumbnailPrintBeginning = 0, thumbnailSize = 640, URLcalled = 0, viaF3 = 0, regFilterWindow0 = 0
    Dim toolTip0 As New ToolTip(), toolTip1 As New ToolTip()

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
