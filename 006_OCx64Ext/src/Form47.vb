' Sets a PNG from the user's Operation Center folder under My Documents as the desktop wallpaper
' through the Win32 SystemParametersInfo call. If the file is missing or the call fails, it shows
' a critical message box in English or German depending on Form1.lang. The program ends in every
' case once the attempt is over.
Imports System.Runtime.InteropServices

Public Class Form47

#Region "Deklaration"
	Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & _
							"\Operation Center x64 Platform\User\"
	Const SPI_SETDESKWALLPAPER As Long = 20
	Const SPIF_UPDATEINIFILE As Long = 1
	Const SPIF_SENDWININICHANGE As Long = 2
	Const SPIF_SENDCHANGE As Long = SPIF_SENDWININICHANGE
	''' <summary>
	''' The A alias makes lpvParam go to the API as an ANSI string holding the image path.
	''' </summary>
	Private Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" ( _
		ByVal uAction As Long, _
		ByVal uParam As Long, _
		ByVal lpvParam As String, _
		ByVal fuWinIni As Long) As Long
	
#End Region

#Region "Als Hintergrundbild setzen"
	Public Sub setAsWallpaper()
		On Error Resume Next

		Dim Wallpaper As String = WorkDir & "Operation Center Wallpaper.png"

		If Not My.Computer.FileSystem.FileExists(Wallpaper) Then
			If Form1.lang.Text = "1" Then
				MsgBox("An error occured.", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, _
						"As Wallpaper")
			Else
				MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, _
						"Als Hintergrundbild")
			End If

			End
			Application.Exit()
			Exit Sub
		End If

		' Under On Error Resume Next, clearing Err first means a nonzero Err.Number afterwards can
		' only come from this call, while a zero Result is the API's own failure signal.
		Err.Clear()
		' SPIF_SENDCHANGE equals SPIF_SENDWININICHANGE (2) and leaves out SPIF_UPDATEINIFILE, so
		' the change is broadcast but not written to the user profile.
		Dim Result As Long = SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, Wallpaper, SPIF_SENDCHANGE)
		If Err.Number > 0 OrElse Result = 0 Then
			If Form1.lang.Text = "1" Then
				MsgBox("An error occured.", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, _
						"As Desktop Wallpaper")
			Else
				MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, _
						"Als Desktophintergrund")
			End If
		End If

		End
		Application.Exit()
	End Sub
#End Region
End Class
