<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form48
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImmerImVordergrundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.ContextMenuStrip1.SuspendLayout
		Me.SuspendLayout
		'
		'RichTextBox1
		'
		Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.RichTextBox1.ContextMenuStrip = Me.ContextMenuStrip1
		Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.RichTextBox1.Location = New System.Drawing.Point(0, 0)
		Me.RichTextBox1.Name = "RichTextBox1"
		Me.RichTextBox1.ReadOnly = true
		Me.RichTextBox1.Size = New System.Drawing.Size(319, 495)
		Me.RichTextBox1.TabIndex = 0
		Me.RichTextBox1.Text = ""
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem, Me.ImmerImVordergrundToolStripMenuItem})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(196, 48)
		'
		'KopierenToolStripMenuItem
		'
		Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
		Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
		Me.KopierenToolStripMenuItem.Text = "&Kopieren"
		'
		'ImmerImVordergrundToolStripMenuItem
		'
		Me.ImmerImVordergrundToolStripMenuItem.Name = "ImmerImVordergrundToolStripMenuItem"
		Me.ImmerImVordergrundToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
		Me.ImmerImVordergrundToolStripMenuItem.Text = "&Immer im Vordergrund"
		'
		'Timer1
		'
		Me.Timer1.Interval = 1000
		'
		'Form48
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(319, 495)
		Me.Controls.Add(Me.RichTextBox1)
		Me.DoubleBuffered = true
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = false
		Me.Name = "Form48"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Operation Center Hilfe"
		Me.ContextMenuStrip1.ResumeLayout(false)
		Me.ResumeLayout(false)

End Sub
	Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ImmerImVordergrundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
