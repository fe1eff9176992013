' Designer half of the main window class: it holds form-wide state fields, builds the controls
' through InitializeComponent in the constructor, and releases the designer component container on
' disposal. Context menus, menu items and picture boxes are kept in WithEvents fields, so event
' handlers can bind to them.
Imports Microsoft.VisualBasic.FileIO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Variablendeklaration"

    Dim labelEditOld As String
    ''' <summary>
    ''' Fields given the value 0 hold a boxed Integer until code assigns something else.
    ''' </summary>
    Dim Taste As Object = 0
    Dim startExtSignalTimer
    Dim LastColumn As Object = 0
    Dim LastColumn2 As Object = 0
    Dim connectionWasHere As Object = 0
    Dim scrollViaKeys As Object = 0
    Dim navOpenedByKey As Object = 0
    Dim navContainerFenster As Object = 0
    Dim status1_copy As String
    Dim status2_copy As String
    Dim lastFontSize
    ''' <summary>
    ''' Starts as "/", whereas secPath0 starts as Nothing.
    ''' </summary>
    Dim secPath1 As String = "/"
    Dim secPath0 As String
    Dim startUpCompleted As Object = 0
    Dim execStr As String
    Dim laufwerksListe As String

#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because those fields are
    ''' Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        ' When disposing is False, the managed components are left alone.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents attaches any Handles-clause handlers whenever a control is assigned to the field.
    ''' </summary>
    Friend WithEvents ContextMenuStrip4 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PfadInZwischenablageKopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents Line4 As System.Windows.Forms.PictureBox

End Class
