' Declares part of the main window class, marked with the attribute the Windows Forms designer
' uses for classes it generates. The WithEvents fields hold references to toolbar buttons, labels,
' panels, timers, a grid, a file dialog and a picture box, so Handles clauses in the class can
' bind to their events. The plain Dim fields below are private form-level values, either typed or
' declared without any type.
Imports System.Runtime.InteropServices
Imports System.IO.MemoryMappedFiles
Imports System.Drawing.Printing
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Windows.Forms.VisualStyles 'Globale Deklarationen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Wird benötigt vom Windows Form-Designer.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' NavCDrv2 through NavCDrv16 are fifteen separate fields rather than an array, so code that
    ''' treats them alike has to name each one or walk the ToolStrip's Items collection.
    ''' </summary>
    Friend WithEvents NavCDrv2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Status1 As System.Windows.Forms.Label
    Friend WithEvents Status2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' These are Windows Forms timers, so their Tick events run on the UI thread and handlers may
    ''' touch the controls directly, but a long handler stalls the window.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    ''' <summary>
    ''' The grid is declared with two text box columns, Column1 and Column2.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents nav1F As System.Windows.Forms.Label
    Friend WithEvents nav1B As System.Windows.Forms.Label
    Friend WithEvents nav1A As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents nav2B As System.Windows.Forms.Label
    Friend WithEvents nav2A As System.Windows.Forms.Label
    Friend WithEvents nav2F As System.Windows.Forms.Label
    Friend WithEvents DragDropMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Timer30 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton38 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer31 As System.Windows.Forms.Timer
    Friend WithEvents VerlaufMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' Verlauf0 through Verlauf19 make twenty numbered buttons on ToolStrip6 inside the VerlaufMenu
    ''' panel, each a separate field.
    ''' </summary>
    Friend WithEvents Verlauf0 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Verlauf19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton39 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LesezeichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerlaufToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InZIPArchivPackenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreischaltcodeeingebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents wavePanel As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' This ImageList is Private and has no WithEvents, so no Handles clause can attach to its
    ''' events.
    ''' </summary>
    Private imageList1 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Class-level Dim fields are Private, and String fields start as Nothing until they are
    ''' assigned.
    ''' </summary>
    Dim oldScreenBounds As String

    'Für Dateiliste benötigt:

    'Für Druck notwendig:
    Dim rememberSelected0
    ''' <summary>
    ''' Like rememberSelected0 above, this field has no As clause, so it is typed Object and only
    ''' compiles with Option Strict Off. Member calls on it are late-bound and checked only at run
    ''' time.
    ''' </summary>
    Dim rememberSelected1
    Dim tbCopy As String

    ''' <summary>
    ''' Starts as Nothing, so code that reads it before any assignment must allow for a null string.
    ''' </summary>
    Dim labelEditOld As String

    ''' <summary>
    ''' Untyped, so it holds Object, which starts as Nothing rather than False or 0.
    ''' </summary>
    Dim stillWorkingMD5


    'Für Verzeichnisvergleich benötigt
    Dim ddStartFenster As String


    ''' <summary>
    ''' Untyped Object field, and arithmetic on it is late-bound.
    ''' </summary>
    Dim oldX0

    ''' <summary>
    ''' The 0/1 suffix pairs the two values, matching rememberSelected0 and rememberSelected1.
    ''' </summary>
    Dim secPath0 As String
    Dim secPath1 As String
    Dim startExtSignalTimer
  
    ''' <summary>
    ''' Each tab value has a twin with a 0 suffix, which gives two strings per tab.
    ''' </summary>
    Dim tab1_location As String
    Dim tab1_location0 As String
    Dim tab2_location As String
    Dim tab2_location0 As String

    ''' <summary>
    ''' Integer fields start at 0, so a 0 here cannot be told apart from a value that was never set.
    ''' </summary>
    Dim tab1_max As Integer
    Dim tab1_max0 As Integer
    Dim tab2_max As Integer
    Dim tab2_max0 As Integer
    Dim quickviewCurrCellContent As String
  
    Dim MoveResize
  
    Dim execStr As String
  
    ''' <summary>
    ''' Untyped, so a row index or a row object could both be stored here without a conversion
    ''' error.
    ''' </summary>
    Dim quickviewCurrRow
    Dim laufwerksListe As String
    Dim selfDiagError
  
    ''' <summary>
    ''' Stored as Object, so a FormWindowState enum value put here is boxed and compared late-bound.
    ''' </summary>
    Dim myWindowState
  
    Dim diaSchauEffekt
  
    Dim diaSchauIntervall
     
    ''' <summary>
    ''' Untyped Object field, Nothing until assigned. A test such as If playDragLeaveSound Then on
    ''' Nothing reads as False under late binding.
    ''' </summary>
    Dim playDragLeaveSound
  
End Class
