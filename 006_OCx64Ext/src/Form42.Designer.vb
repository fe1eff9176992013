<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form42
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Leinwand = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.effektSel = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.infoDisplay = New System.Windows.Forms.Label()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.distanceIndicator = New System.Windows.Forms.Label()
        Me.descrDisplay = New System.Windows.Forms.Label()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(284, 261)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Dia-Schau beendet."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'Leinwand
        '
        Me.Leinwand.BackColor = System.Drawing.Color.Black
        Me.Leinwand.Location = New System.Drawing.Point(0, -1)
        Me.Leinwand.Name = "Leinwand"
        Me.Leinwand.Size = New System.Drawing.Size(284, 262)
        Me.Leinwand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Leinwand.TabIndex = 12
        Me.Leinwand.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 20
        '
        'effektSel
        '
        Me.effektSel.AutoSize = True
        Me.effektSel.Location = New System.Drawing.Point(0, -1)
        Me.effektSel.Name = "effektSel"
        Me.effektSel.Size = New System.Drawing.Size(0, 13)
        Me.effektSel.TabIndex = 13
        Me.effektSel.Visible = False
        '
        'Timer3
        '
        '
        'infoDisplay
        '
        Me.infoDisplay.AutoSize = True
        Me.infoDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.infoDisplay.ForeColor = System.Drawing.Color.White
        Me.infoDisplay.Location = New System.Drawing.Point(0, -1)
        Me.infoDisplay.Name = "infoDisplay"
        Me.infoDisplay.Size = New System.Drawing.Size(0, 18)
        Me.infoDisplay.TabIndex = 15
        Me.infoDisplay.Visible = False
        '
        'Timer4
        '
        Me.Timer4.Interval = 1
        '
        'distanceIndicator
        '
        Me.distanceIndicator.AutoSize = True
        Me.distanceIndicator.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.distanceIndicator.ForeColor = System.Drawing.Color.White
        Me.distanceIndicator.Location = New System.Drawing.Point(105, 9)
        Me.distanceIndicator.Name = "distanceIndicator"
        Me.distanceIndicator.Size = New System.Drawing.Size(22, 24)
        Me.distanceIndicator.TabIndex = 17
        Me.distanceIndicator.Text = "#"
        Me.distanceIndicator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.distanceIndicator.Visible = False
        '
        'descrDisplay
        '
        Me.descrDisplay.AutoSize = True
        Me.descrDisplay.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.descrDisplay.ForeColor = System.Drawing.Color.White
        Me.descrDisplay.Location = New System.Drawing.Point(114, 230)
        Me.descrDisplay.Name = "descrDisplay"
        Me.descrDisplay.Size = New System.Drawing.Size(74, 24)
        Me.descrDisplay.TabIndex = 16
        Me.descrDisplay.Text = "#descr"
        Me.descrDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.descrDisplay.Visible = False
        '
        'Timer5
        '
        '
        'Timer6
        '
        Me.Timer6.Enabled = True
        Me.Timer6.Interval = 2500
        '
        'Form42
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.infoDisplay)
        Me.Controls.Add(Me.descrDisplay)
        Me.Controls.Add(Me.Leinwand)
        Me.Controls.Add(Me.effektSel)
        Me.Controls.Add(Me.distanceIndicator)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form42"
        Me.Text = "Dia-Schau"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Leinwand As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents effektSel As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents infoDisplay As System.Windows.Forms.Label
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents distanceIndicator As System.Windows.Forms.Label
    Friend WithEvents descrDisplay As System.Windows.Forms.Label
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
End Class
