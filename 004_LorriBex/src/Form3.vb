' Declares the private state fields and designer-managed control references for a Windows Forms
' window; no methods appear here, so each field stays Nothing until other code assigns it.
Imports System.IO 'Path
Imports Microsoft.VisualBasic.FileIO ' File
Imports Microsoft.VisualBasic.ApplicationServices 'AppWindowState
Imports System.ComponentModel 'CancelEventArgs
Imports System.Text.RegularExpressions 'Regular expressions
Imports System.Xml 'used for XMLUTF8Writer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Class-level Dim makes these private per-instance fields; most are typed Object, so they
    ''' accept any value without compile-time type checks.
    ''' </summary>
    Dim ImagesPerLine As Object
    Dim ImagesVisibleUntil As Object
    Dim ImagesVisibleUntilCopy As Object
    Dim oldX As Object
    Dim oldY As Object
    Dim ScreenMeasures As Object
    Dim moveResize As Object
    Dim MarkID As Object
    ''' <summary>
    ''' String fields start as Nothing, so any code that reads them before assigning them must
    ''' handle that case.
    ''' </summary>
    Dim lastFolder As String
    Dim startExtSignalTimer As Object
    ''' <summary>
    ''' Without WithEvents, its events cannot be bound through Handles clauses.
    ''' </summary>
    Dim imageList1 As ImageList
    Dim diaSchauIntervall As Object
    Dim diaSchauEffekt As Object
    Dim createAbbrechen As Object
    Dim secPath As String
    Dim lastFontArt As Object
    Dim originalStatusString As String
    Dim fileToEdit As String

#Region " Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handler methods attach through Handles clauses, and assigning a new object
    ''' to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Line2 As System.Windows.Forms.Panel
    Friend WithEvents lastClickedStatus As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update these
    ''' controls directly.
    ''' </summary>
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LayoutMenu As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip5 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton36 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
#End Region
End Class
