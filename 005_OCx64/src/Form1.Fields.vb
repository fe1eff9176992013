Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fields declared without As are of type Object; most of these hold 0 or 1 as flags.
	''' </summary>
	Dim cancelFolderSizes = 0 ' boolean
	Dim canDeleteCmdProcess = 1 ' number
	Dim dontHideMainBarNow = 0
	Dim form51isReg = 0
	Dim insideTextField = 0
	Dim isMaximized = 0
	Dim isRestarting = 0
	Dim LastColumn = 0, LastColumn2 = 0
	''' <summary>
	''' No Windows path contains ":/?", so the first cache check never matches.
	''' </summary>
	Dim lastQuickviewDn As String = ":/?" 'cache
	Dim later = 1 'number
	Dim leaveQuickview = 0
	Dim maskSlot As String = "*.*"
	Dim minimizedLast = 0  							'the the current last state
	Dim navContainerFenster = 0 ' navigation/container frame window
	Dim navOpenedByKey = 0
	Dim noRefreshSoundNow = 0
	Dim openBuyPage = 0
	Dim order = 1 'number
	Dim quickviewOn2ndScreen = 0
	Dim quickviewPreviewLimit = 0
	Dim retrieveDataFailed = 0
	Dim runCorrectCommand = 0
	Dim scrollViaKeys = 0
	Dim showBattStatus = 0
	Dim showYear = 0
	Dim startDragIn = 0 'as BOOLEAN
	Dim startUpCompleted = 0
	Dim startUpFullyCompleted = 0
	Dim SwitchCur = 0  									'cache the current position
	Dim SwitchDir(1) As String									'cache the current work-folder
	''' <summary>
	''' Upper bounds are inclusive, giving two rows of 100000 entries each.
	''' </summary>
	Dim SwitchData(1, 99999) As String					' Delete & Copy & Move & Transfer one to another path
	Dim status1_copy As String = ""
	Dim status2_copy As String = ""
	''' <summary>
	''' An upper bound of 30000 gives 30001 slots per listing.
	''' </summary>
	Dim tab1_contents(30000) As String
	Dim tab1_contents0(30000) As String
	Dim tab2_contents(30000) As String
	Dim tab2_contents0(30000) As String
	Dim tab1_tab = 0 'boolean
	Dim tab1_tab2close = 0 'boolean
	Dim tab2_tab = 0 'boolean
	Dim tab2_tab2close = 0 'boolean
	Dim Taste = 0
	Dim vorgangAktiv = 0
	Dim wasShown = 0 'boolean

	Public Sub New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			' When disposing is False, managed members must not be touched.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' In Finally, so base cleanup runs even if components.Dispose throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub

End Class
