<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form33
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form33))
        Me.Batt = New System.Windows.Forms.PictureBox()
        Me.Leinwand = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.closeButton = New System.Windows.Forms.PictureBox()
        CType(Me.Batt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.closeButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Batt
        '
        Me.Batt.Image = CType(resources.GetObject("Batt.Image"), System.Drawing.Image)
        Me.Batt.Location = New System.Drawing.Point(599, 391)
        Me.Batt.Name = "Batt"
        Me.Batt.Size = New System.Drawing.Size(326, 374)
        Me.Batt.TabIndex = 3
        Me.Batt.TabStop = False
        Me.Batt.Visible = False
        '
        'Leinwand
        '
        Me.Leinwand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Leinwand.Location = New System.Drawing.Point(45, 7)
        Me.Leinwand.Name = "Leinwand"
        Me.Leinwand.Size = New System.Drawing.Size(84, 106)
        Me.Leinwand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Leinwand.TabIndex = 4
        Me.Leinwand.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 32)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'closeButton
        '
        Me.closeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.closeButton.Location = New System.Drawing.Point(146, 7)
        Me.closeButton.Name = "closeButton"
        Me.closeButton.Size = New System.Drawing.Size(18, 18)
        Me.closeButton.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.closeButton.TabIndex = 6
        Me.closeButton.TabStop = False
        '
        'Form33
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(172, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.closeButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Leinwand)
        Me.Controls.Add(Me.Batt)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form33"
        Me.Opacity = 0.95R
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.Batt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Leinwand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.closeButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Batt As System.Windows.Forms.PictureBox
    Friend WithEvents Leinwand As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents closeButton As System.Windows.Forms.PictureBox
End Class
