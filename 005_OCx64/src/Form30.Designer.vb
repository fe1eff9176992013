<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form30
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form30))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Border_top = New System.Windows.Forms.PictureBox()
        Me.Border_bottom = New System.Windows.Forms.PictureBox()
        Me.Border_left = New System.Windows.Forms.PictureBox()
        Me.Border_right = New System.Windows.Forms.PictureBox()
        CType(Me.Border_top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Border_bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Border_left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Border_right, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(9, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OPERATION CENTER"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(58, 414)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "x64 Professional"
        '
        'Timer2
        '
        Me.Timer2.Interval = 30
        '
        'Border_top
        '
        Me.Border_top.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Border_top.Dock = System.Windows.Forms.DockStyle.Top
        Me.Border_top.Location = New System.Drawing.Point(0, 0)
        Me.Border_top.Name = "Border_top"
        Me.Border_top.Size = New System.Drawing.Size(222, 1)
        Me.Border_top.TabIndex = 2
        Me.Border_top.TabStop = False
        '
        'Border_bottom
        '
        Me.Border_bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Border_bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Border_bottom.Location = New System.Drawing.Point(0, 438)
        Me.Border_bottom.Name = "Border_bottom"
        Me.Border_bottom.Size = New System.Drawing.Size(222, 1)
        Me.Border_bottom.TabIndex = 3
        Me.Border_bottom.TabStop = False
        '
        'Border_left
        '
        Me.Border_left.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Border_left.Dock = System.Windows.Forms.DockStyle.Left
        Me.Border_left.Location = New System.Drawing.Point(0, 1)
        Me.Border_left.Name = "Border_left"
        Me.Border_left.Size = New System.Drawing.Size(1, 437)
        Me.Border_left.TabIndex = 4
        Me.Border_left.TabStop = False
        '
        'Border_right
        '
        Me.Border_right.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Border_right.Dock = System.Windows.Forms.DockStyle.Right
        Me.Border_right.Location = New System.Drawing.Point(221, 1)
        Me.Border_right.Name = "Border_right"
        Me.Border_right.Size = New System.Drawing.Size(1, 437)
        Me.Border_right.TabIndex = 5
        Me.Border_right.TabStop = False
        '
        'Form30
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(222, 439)
        Me.Controls.Add(Me.Border_right)
        Me.Controls.Add(Me.Border_left)
        Me.Controls.Add(Me.Border_bottom)
        Me.Controls.Add(Me.Border_top)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form30"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Border_top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Border_bottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Border_left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Border_right, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Border_top As System.Windows.Forms.PictureBox
    Friend WithEvents Border_bottom As System.Windows.Forms.PictureBox
    Friend WithEvents Border_left As System.Windows.Forms.PictureBox
    Friend WithEvents Border_right As System.Windows.Forms.PictureBox
End Class
