Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton5.Text = "Fotos &suchen..."
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton11.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton11.Text = "Fotos &importieren..."
        Me.ToolStripButton11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton12.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton12.Text = "Sta&pelumwandlung..."
        Me.ToolStripButton12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton15.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton15.Text = "In &ZIP-Archiv verpacken..."
        Me.ToolStripButton15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton16.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton16.Text = "D&rucken..."
        Me.ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton4.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton4.Text = "&Bearbeiten"
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton3.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton3.Text = "&Löschen..."
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton1.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton1.Text = "&Kopieren..."
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton2.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton2.Text = "&Verschieben..."
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton13.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton13.Text = "&Umbenennen..."
        Me.ToolStripButton13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton9.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton9.Text = "&Neu einlesen"
        Me.ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton18.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton18.Text = "B&eschreibung bearbeiten..."
        Me.ToolStripButton18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton17.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton17.Text = "Als Desktop&hintergrund"
        Me.ToolStripButton17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton14.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton14.Text = "E&xif-Daten zeigen"
        Me.ToolStripButton14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton36
        '
        Me.ToolStripButton36.Checked = True
        Me.ToolStripButton36.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButton36.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton36.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton36.Image = CType(resources.GetObject("ToolStripButton36.Image"), System.Drawing.Image)
        Me.ToolStripButton36.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton36.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton36.Name = "ToolStripButton36"
        Me.ToolStripButton36.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton36.Text = "&Thumbnail-Cache verwenden"
        Me.ToolStripButton36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft

        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.Panel17.Controls.Add(Me.ToolStrip2)
        Me.Panel17.Controls.Add(Me.Panel18)
        Me.Panel17.Controls.Add(Me.Panel19)
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel17.Location = New System.Drawing.Point(0, 443)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Padding = New System.Windows.Forms.Padding(14, 0, 14, 10)
        Me.Panel17.Size = New System.Drawing.Size(210, 38)
        Me.Panel17.TabIndex = 25
        '
        'ToolStrip2
        '
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton30, Me.ToolStripLabel1, Me.ToolStripButton31})
        Me.ToolStrip2.Location = New System.Drawing.Point(10, -8)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(3, 10, 0, 25)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(252, 65)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.TabStop = True
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton30.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton30.Image = CType(resources.GetObject("ToolStripButton30.Image"), System.Drawing.Image)
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton30.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(23, 30)
        Me.ToolStripButton30.Text = "–"
        Me.ToolStripButton30.ToolTipText = "Verkleinern"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripLabel1.Margin = New System.Windows.Forms.Padding(0, 1, 4, 0)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(43, 29)
        Me.ToolStripLabel1.Text = "Zoom"
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButton31.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton31.Image = CType(resources.GetObject("ToolStripButton31.Image"), System.Drawing.Image)
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton31.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(23, 30)
        Me.ToolStripButton31.Text = "+"
        Me.ToolStripButton31.ToolTipText = "Vergrößern"
        '
        'Panel18
        '
        Me.Panel18.Location = New System.Drawing.Point(200, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(1, 9000)
        Me.Panel18.TabIndex = 23
        '
        'Panel19
        '
        Me.Panel19.Location = New System.Drawing.Point(0, 0)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(400, 1)
        Me.Panel19.TabIndex = 22
        '
        'Statusbar
        '
        Me.Statusbar.Controls.Add(Me.Label1)
        Me.Statusbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Statusbar.Location = New System.Drawing.Point(0, 764)
        Me.Statusbar.Name = "Statusbar"
        Me.Statusbar.Size = New System.Drawing.Size(1068, 26)
        Me.Statusbar.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(11, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(1068, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "#"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(0, 38)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(1068, 1)
        Me.Line1.TabIndex = 47
        '
        'P0
        '
        Me.P0.BackColor = System.Drawing.Color.Transparent
        Me.P0.Location = New System.Drawing.Point(0, 0)
        Me.P0.Margin = New System.Windows.Forms.Padding(2)
        Me.P0.Name = "P0"
        Me.P0.Size = New System.Drawing.Size(134, 130)
        Me.P0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P0.TabIndex = 101
        Me.P0.TabStop = False
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(0, 0)
        Me.P1.Margin = New System.Windows.Forms.Padding(2)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(134, 130)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P1.TabIndex = 102
        Me.P1.TabStop = False
        '
        'P2
        '
        Me.P2.Location = New System.Drawing.Point(0, 0)
        Me.P2.Margin = New System.Windows.Forms.Padding(2)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(134, 130)
        Me.P2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P2.TabIndex = 103
        Me.P2.TabStop = False
        '
        'P3
        '
        Me.P3.Location = New System.Drawing.Point(0, 0)
        Me.P3.Margin = New System.Windows.Forms.Padding(2)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(134, 130)
        Me.P3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P3.TabIndex = 104
        Me.P3.TabStop = False
        '
        'P4
        '
        Me.P4.Location = New System.Drawing.Point(0, 0)
        Me.P4.Margin = New System.Windows.Forms.Padding(2)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(134, 130)
        Me.P4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P4.TabIndex = 105
        Me.P4.TabStop = False
        '
        'P5
        '
        Me.P5.Location = New System.Drawing.Point(0, 0)
        Me.P5.Margin = New System.Windows.Forms.Padding(2)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(134, 130)
        Me.P5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P5.TabIndex = 106
        Me.P5.TabStop = False
        '
        'P6
        '
        Me.P6.Location = New System.Drawing.Point(0, 0)
        Me.P6.Margin = New System.Windows.Forms.Padding(2)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(134, 130)
        Me.P6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P6.TabIndex = 107
        Me.P6.TabStop = False
        '
        'P7
        '
        Me.P7.Location = New System.Drawing.Point(0, 0)
        Me.P7.Margin = New System.Windows.Forms.Padding(2)
        Me.P7.Name = "P7"
        Me.P7.Size = New System.Drawing.Size(134, 130)
        Me.P7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P7.TabIndex = 108
        Me.P7.TabStop = False
        '
        'P8
        '
        Me.P8.Location = New System.Drawing.Point(0, 0)
        Me.P8.Margin = New System.Windows.Forms.Padding(2)
        Me.P8.Name = "P8"
        Me.P8.Size = New System.Drawing.Size(134, 130)
        Me.P8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P8.TabIndex = 109
        Me.P8.TabStop = False
        '
        'P9
        '
        Me.P9.Location = New System.Drawing.Point(0, 0)
        Me.P9.Margin = New System.Windows.Forms.Padding(2)
        Me.P9.Name = "P9"
        Me.P9.Size = New System.Drawing.Size(134, 130)
        Me.P9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P9.TabIndex = 110
        Me.P9.TabStop = False
        '
        'P10
        '
        Me.P10.Location = New System.Drawing.Point(0, 0)
        Me.P10.Margin = New System.Windows.Forms.Padding(2)
        Me.P10.Name = "P10"
        Me.P10.Size = New System.Drawing.Size(134, 130)
        Me.P10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P10.TabIndex = 111
        Me.P10.TabStop = False
        '
        'P11
        '
        Me.P11.Location = New System.Drawing.Point(0, 0)
        Me.P11.Margin = New System.Windows.Forms.Padding(2)
        Me.P11.Name = "P11"
        Me.P11.Size = New System.Drawing.Size(134, 130)
        Me.P11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P11.TabIndex = 112
        Me.P11.TabStop = False
        '
        'P12
        '
        Me.P12.Location = New System.Drawing.Point(0, 0)
        Me.P12.Margin = New System.Windows.Forms.Padding(2)
        Me.P12.Name = "P12"
        Me.P12.Size = New System.Drawing.Size(134, 130)
        Me.P12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P12.TabIndex = 113
        Me.P12.TabStop = False
        '
        'P13
        '
        Me.P13.Location = New System.Drawing.Point(0, 0)
        Me.P13.Margin = New System.Windows.Forms.Padding(2)
        Me.P13.Name = "P13"
        Me.P13.Size = New System.Drawing.Size(134, 130)
        Me.P13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P13.TabIndex = 114
        Me.P13.TabStop = False
        '
        'P14
        '
        Me.P14.Location = New System.Drawing.Point(0, 0)
        Me.P14.Margin = New System.Windows.Forms.Padding(2)
        Me.P14.Name = "P14"
        Me.P14.Size = New System.Drawing.Size(134, 130)
        Me.P14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P14.TabIndex = 115
        Me.P14.TabStop = False
        '
        'P15
        '
        Me.P15.Location = New System.Drawing.Point(0, 0)
        Me.P15.Margin = New System.Windows.Forms.Padding(2)
        Me.P15.Name = "P15"
        Me.P15.Size = New System.Drawing.Size(134, 130)
        Me.P15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P15.TabIndex = 116
        Me.P15.TabStop = False
        '
        'P16
        '
        Me.P16.Location = New System.Drawing.Point(0, 0)
        Me.P16.Margin = New System.Windows.Forms.Padding(2)
        Me.P16.Name = "P16"
        Me.P16.Size = New System.Drawing.Size(134, 130)
        Me.P16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P16.TabIndex = 117
        Me.P16.TabStop = False
        '
        'P17
        '
        Me.P17.Location = New System.Drawing.Point(0, 0)
        Me.P17.Margin = New System.Windows.Forms.Padding(2)
        Me.P17.Name = "P17"
        Me.P17.Size = New System.Drawing.Size(134, 130)
        Me.P17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P17.TabIndex = 118
        Me.P17.TabStop = False
        '
        'P18
        '
        Me.P18.Location = New System.Drawing.Point(0, 0)
        Me.P18.Margin = New System.Windows.Forms.Padding(2)
        Me.P18.Name = "P18"
        Me.P18.Size = New System.Drawing.Size(134, 130)
        Me.P18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P18.TabIndex = 119
        Me.P18.TabStop = False
        '
        'P19
        '
        Me.P19.Location = New System.Drawing.Point(0, 0)
        Me.P19.Margin = New System.Windows.Forms.Padding(2)
        Me.P19.Name = "P19"
        Me.P19.Size = New System.Drawing.Size(134, 130)
        Me.P19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P19.TabIndex = 120
        Me.P19.TabStop = False
        '
        'P21
        '
        Me.P21.Location = New System.Drawing.Point(0, 0)
        Me.P21.Margin = New System.Windows.Forms.Padding(2)
        Me.P21.Name = "P21"
        Me.P21.Size = New System.Drawing.Size(134, 130)
        Me.P21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P21.TabIndex = 122
        Me.P21.TabStop = False
        '
        'P22
        '
        Me.P22.Location = New System.Drawing.Point(0, 0)
        Me.P22.Margin = New System.Windows.Forms.Padding(2)
        Me.P22.Name = "P22"
        Me.P22.Size = New System.Drawing.Size(134, 130)
        Me.P22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P22.TabIndex = 123
        Me.P22.TabStop = False
        '
        'P23
        '
        Me.P23.Location = New System.Drawing.Point(0, 0)
        Me.P23.Margin = New System.Windows.Forms.Padding(2)
        Me.P23.Name = "P23"
        Me.P23.Size = New System.Drawing.Size(134, 130)
        Me.P23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P23.TabIndex = 124
        Me.P23.TabStop = False
        '
        'P24
        '
        Me.P24.Location = New System.Drawing.Point(0, 0)
        Me.P24.Margin = New System.Windows.Forms.Padding(2)
        Me.P24.Name = "P24"
        Me.P24.Size = New System.Drawing.Size(134, 130)
        Me.P24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P24.TabIndex = 125
        Me.P24.TabStop = False
        '
        'P25
        '
        Me.P25.Location = New System.Drawing.Point(0, 0)
        Me.P25.Margin = New System.Windows.Forms.Padding(2)
        Me.P25.Name = "P25"
        Me.P25.Size = New System.Drawing.Size(134, 130)
        Me.P25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P25.TabIndex = 126
        Me.P25.TabStop = False
        '
        'P26
        '
        Me.P26.Location = New System.Drawing.Point(0, 0)
        Me.P26.Margin = New System.Windows.Forms.Padding(2)
        Me.P26.Name = "P26"
        Me.P26.Size = New System.Drawing.Size(134, 130)
        Me.P26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P26.TabIndex = 127
        Me.P26.TabStop = False
        '
        'P27
        '
        Me.P27.Location = New System.Drawing.Point(0, 0)
        Me.P27.Margin = New System.Windows.Forms.Padding(2)
        Me.P27.Name = "P27"
        Me.P27.Size = New System.Drawing.Size(134, 130)
        Me.P27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P27.TabIndex = 128
        Me.P27.TabStop = False
        '
        'P28
        '
        Me.P28.Location = New System.Drawing.Point(0, 0)
        Me.P28.Margin = New System.Windows.Forms.Padding(2)
        Me.P28.Name = "P28"
        Me.P28.Size = New System.Drawing.Size(134, 130)
        Me.P28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P28.TabIndex = 129
        Me.P28.TabStop = False
        '
        'P29
        '
        Me.P29.Location = New System.Drawing.Point(0, 0)
        Me.P29.Margin = New System.Windows.Forms.Padding(2)
        Me.P29.Name = "P29"
        Me.P29.Size = New System.Drawing.Size(134, 130)
        Me.P29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P29.TabIndex = 130
        Me.P29.TabStop = False
        '
        'P30
        '
        Me.P30.Location = New System.Drawing.Point(0, 0)
        Me.P30.Margin = New System.Windows.Forms.Padding(2)
        Me.P30.Name = "P30"
        Me.P30.Size = New System.Drawing.Size(134, 130)
        Me.P30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P30.TabIndex = 131
        Me.P30.TabStop = False
        '
        'P31
        '
        Me.P31.Location = New System.Drawing.Point(0, 0)
        Me.P31.Margin = New System.Windows.Forms.Padding(2)
        Me.P31.Name = "P31"
        Me.P31.Size = New System.Drawing.Size(134, 130)
        Me.P31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P31.TabIndex = 132
        Me.P31.TabStop = False
        '
        'P32
        '
        Me.P32.Location = New System.Drawing.Point(0, 0)
        Me.P32.Margin = New System.Windows.Forms.Padding(2)
        Me.P32.Name = "P32"
        Me.P32.Size = New System.Drawing.Size(134, 130)
        Me.P32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P32.TabIndex = 133
        Me.P32.TabStop = False
        '
        'P33
        '
        Me.P33.Location = New System.Drawing.Point(0, 0)
        Me.P33.Margin = New System.Windows.Forms.Padding(2)
        Me.P33.Name = "P33"
        Me.P33.Size = New System.Drawing.Size(134, 130)
        Me.P33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P33.TabIndex = 134
        Me.P33.TabStop = False
        '
        'P34
        '
        Me.P34.Location = New System.Drawing.Point(0, 0)
        Me.P34.Margin = New System.Windows.Forms.Padding(2)
        Me.P34.Name = "P34"
        Me.P34.Size = New System.Drawing.Size(134, 130)
        Me.P34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P34.TabIndex = 135
        Me.P34.TabStop = False
        '
        'P35
        '
        Me.P35.Location = New System.Drawing.Point(0, 0)
        Me.P35.Margin = New System.Windows.Forms.Padding(2)
        Me.P35.Name = "P35"
        Me.P35.Size = New System.Drawing.Size(134, 130)
        Me.P35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P35.TabIndex = 136
        Me.P35.TabStop = False
        '
        'P36
        '
        Me.P36.Location = New System.Drawing.Point(0, 0)
        Me.P36.Margin = New System.Windows.Forms.Padding(2)
        Me.P36.Name = "P36"
        Me.P36.Size = New System.Drawing.Size(134, 130)
        Me.P36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P36.TabIndex = 137
        Me.P36.TabStop = False
        '
        'P37
        '
        Me.P37.Location = New System.Drawing.Point(0, 0)
        Me.P37.Margin = New System.Windows.Forms.Padding(2)
        Me.P37.Name = "P37"
        Me.P37.Size = New System.Drawing.Size(134, 130)
        Me.P37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P37.TabIndex = 138
        Me.P37.TabStop = False
        '
        'P38
        '
        Me.P38.Location = New System.Drawing.Point(0, 0)
        Me.P38.Margin = New System.Windows.Forms.Padding(2)
        Me.P38.Name = "P38"
        Me.P38.Size = New System.Drawing.Size(134, 130)
        Me.P38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P38.TabIndex = 139
        Me.P38.TabStop = False
        '
        'P39
        '
        Me.P39.Location = New System.Drawing.Point(0, 0)
        Me.P39.Margin = New System.Windows.Forms.Padding(2)
        Me.P39.Name = "P39"
        Me.P39.Size = New System.Drawing.Size(134, 130)
        Me.P39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P39.TabIndex = 140
        Me.P39.TabStop = False
        '
        'P40
        '
        Me.P40.Location = New System.Drawing.Point(0, 0)
        Me.P40.Margin = New System.Windows.Forms.Padding(2)
        Me.P40.Name = "P40"
        Me.P40.Size = New System.Drawing.Size(134, 130)
        Me.P40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P40.TabIndex = 141
        Me.P40.TabStop = False
        '
        'P41
        '
        Me.P41.Location = New System.Drawing.Point(0, 0)
        Me.P41.Margin = New System.Windows.Forms.Padding(2)
        Me.P41.Name = "P41"
        Me.P41.Size = New System.Drawing.Size(134, 130)
        Me.P41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P41.TabIndex = 142
        Me.P41.TabStop = False
        '
        'P42
        '
        Me.P42.Location = New System.Drawing.Point(0, 0)
        Me.P42.Margin = New System.Windows.Forms.Padding(2)
        Me.P42.Name = "P42"
        Me.P42.Size = New System.Drawing.Size(134, 130)
        Me.P42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P42.TabIndex = 143
        Me.P42.TabStop = False
        '
        'P43
        '
        Me.P43.Location = New System.Drawing.Point(0, 0)
        Me.P43.Margin = New System.Windows.Forms.Padding(2)
        Me.P43.Name = "P43"
        Me.P43.Size = New System.Drawing.Size(134, 130)
        Me.P43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P43.TabIndex = 144
        Me.P43.TabStop = False
        '
        'P44
        '
        Me.P44.Location = New System.Drawing.Point(0, 0)
        Me.P44.Margin = New System.Windows.Forms.Padding(2)
        Me.P44.Name = "P44"
        Me.P44.Size = New System.Drawing.Size(134, 130)
        Me.P44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P44.TabIndex = 145
        Me.P44.TabStop = False
        '
        'P45
        '
        Me.P45.Location = New System.Drawing.Point(0, 0)
        Me.P45.Margin = New System.Windows.Forms.Padding(2)
        Me.P45.Name = "P45"
        Me.P45.Size = New System.Drawing.Size(134, 130)
        Me.P45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P45.TabIndex = 146
        Me.P45.TabStop = False
        '
        'P46
        '
        Me.P46.Location = New System.Drawing.Point(0, 0)
        Me.P46.Margin = New System.Windows.Forms.Padding(2)
        Me.P46.Name = "P46"
        Me.P46.Size = New System.Drawing.Size(134, 130)
        Me.P46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P46.TabIndex = 147
        Me.P46.TabStop = False
        '
        'P47
        '
        Me.P47.Location = New System.Drawing.Point(0, 0)
        Me.P47.Margin = New System.Windows.Forms.Padding(2)
        Me.P47.Name = "P47"
        Me.P47.Size = New System.Drawing.Size(134, 130)
        Me.P47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P47.TabIndex = 148
        Me.P47.TabStop = False
        '
        'P48
        '
        Me.P48.Location = New System.Drawing.Point(0, 0)
        Me.P48.Margin = New System.Windows.Forms.Padding(2)
        Me.P48.Name = "P48"
        Me.P48.Size = New System.Drawing.Size(134, 130)
        Me.P48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P48.TabIndex = 149
        Me.P48.TabStop = False
        '
        'P49
        '
        Me.P49.Location = New System.Drawing.Point(0, 0)
        Me.P49.Margin = New System.Windows.Forms.Padding(2)
        Me.P49.Name = "P49"
        Me.P49.Size = New System.Drawing.Size(134, 130)
        Me.P49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P49.TabIndex = 150
        Me.P49.TabStop = False
        '
        'P50
        '
        Me.P50.Location = New System.Drawing.Point(0, 0)
        Me.P50.Margin = New System.Windows.Forms.Padding(2)
        Me.P50.Name = "P50"
        Me.P50.Size = New System.Drawing.Size(134, 130)
        Me.P50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P50.TabIndex = 151
        Me.P50.TabStop = False
        '
        'P51
        '
        Me.P51.Location = New System.Drawing.Point(0, 0)
        Me.P51.Margin = New System.Windows.Forms.Padding(2)
        Me.P51.Name = "P51"
        Me.P51.Size = New System.Drawing.Size(134, 130)
        Me.P51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P51.TabIndex = 152
        Me.P51.TabStop = False
        '
        'P52
        '
        Me.P52.Location = New System.Drawing.Point(0, 0)
        Me.P52.Margin = New System.Windows.Forms.Padding(2)
        Me.P52.Name = "P52"
        Me.P52.Size = New System.Drawing.Size(134, 130)
        Me.P52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P52.TabIndex = 153
        Me.P52.TabStop = False
        '
        'P53
        '
        Me.P53.Location = New System.Drawing.Point(0, 0)
        Me.P53.Margin = New System.Windows.Forms.Padding(2)
        Me.P53.Name = "P53"
        Me.P53.Size = New System.Drawing.Size(134, 130)
        Me.P53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P53.TabIndex = 154
        Me.P53.TabStop = False
        '
        'P54
        '
        Me.P54.Location = New System.Drawing.Point(0, 0)
        Me.P54.Margin = New System.Windows.Forms.Padding(2)
        Me.P54.Name = "P54"
        Me.P54.Size = New System.Drawing.Size(134, 130)
        Me.P54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P54.TabIndex = 155
        Me.P54.TabStop = False
        '
        'P55
        '
        Me.P55.Location = New System.Drawing.Point(0, 0)
        Me.P55.Margin = New System.Windows.Forms.Padding(2)
        Me.P55.Name = "P55"
        Me.P55.Size = New System.Drawing.Size(134, 130)
        Me.P55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P55.TabIndex = 156
        Me.P55.TabStop = False
        '
        'P56
        '
        Me.P56.Location = New System.Drawing.Point(0, 0)
        Me.P56.Margin = New System.Windows.Forms.Padding(2)
        Me.P56.Name = "P56"
        Me.P56.Size = New System.Drawing.Size(134, 130)
        Me.P56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P56.TabIndex = 157
        Me.P56.TabStop = False
        '
        'P57
        '
        Me.P57.Location = New System.Drawing.Point(0, 0)
        Me.P57.Margin = New System.Windows.Forms.Padding(2)
        Me.P57.Name = "P57"
        Me.P57.Size = New System.Drawing.Size(134, 130)
        Me.P57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P57.TabIndex = 158
        Me.P57.TabStop = False
        '
        'P58
        '
        Me.P58.Location = New System.Drawing.Point(0, 0)
        Me.P58.Margin = New System.Windows.Forms.Padding(2)
        Me.P58.Name = "P58"
        Me.P58.Size = New System.Drawing.Size(134, 130)
        Me.P58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P58.TabIndex = 159
        Me.P58.TabStop = False
        '
        'P59
        '
        Me.P59.Location = New System.Drawing.Point(0, 0)
        Me.P59.Margin = New System.Windows.Forms.Padding(2)
        Me.P59.Name = "P59"
        Me.P59.Size = New System.Drawing.Size(134, 130)
        Me.P59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P59.TabIndex = 160
        Me.P59.TabStop = False
        '
        'P60
        '
        Me.P60.Location = New System.Drawing.Point(0, 0)
        Me.P60.Margin = New System.Windows.Forms.Padding(2)
        Me.P60.Name = "P60"
        Me.P60.Size = New System.Drawing.Size(134, 130)
        Me.P60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P60.TabIndex = 161
        Me.P60.TabStop = False
        '
        'P61
        '
        Me.P61.Location = New System.Drawing.Point(0, 0)
        Me.P61.Margin = New System.Windows.Forms.Padding(2)
        Me.P61.Name = "P61"
        Me.P61.Size = New System.Drawing.Size(134, 130)
        Me.P61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P61.TabIndex = 162
        Me.P61.TabStop = False
        '
        'P62
        '
        Me.P62.Location = New System.Drawing.Point(0, 0)
        Me.P62.Margin = New System.Windows.Forms.Padding(2)
        Me.P62.Name = "P62"
        Me.P62.Size = New System.Drawing.Size(134, 130)
        Me.P62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P62.TabIndex = 163
        Me.P62.TabStop = False
        '
        'P63
        '
        Me.P63.Location = New System.Drawing.Point(0, 0)
        Me.P63.Margin = New System.Windows.Forms.Padding(2)
        Me.P63.Name = "P63"
        Me.P63.Size = New System.Drawing.Size(134, 130)
        Me.P63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P63.TabIndex = 164
        Me.P63.TabStop = False
        '
        'P64
        '
        Me.P64.Location = New System.Drawing.Point(0, 0)
        Me.P64.Margin = New System.Windows.Forms.Padding(2)
        Me.P64.Name = "P64"
        Me.P64.Size = New System.Drawing.Size(134, 130)
        Me.P64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P64.TabIndex = 165
        Me.P64.TabStop = False
        '
        'P65
        '
        Me.P65.Location = New System.Drawing.Point(0, 0)
        Me.P65.Margin = New System.Windows.Forms.Padding(2)
        Me.P65.Name = "P65"
        Me.P65.Size = New System.Drawing.Size(134, 130)
        Me.P65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P65.TabIndex = 166
        Me.P65.TabStop = False
        '
        'P66
        '
        Me.P66.Location = New System.Drawing.Point(0, 0)
        Me.P66.Margin = New System.Windows.Forms.Padding(2)
        Me.P66.Name = "P66"
        Me.P66.Size = New System.Drawing.Size(134, 130)
        Me.P66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P66.TabIndex = 167
        Me.P66.TabStop = False
        '
        'P67
        '
        Me.P67.Location = New System.Drawing.Point(0, 0)
        Me.P67.Margin = New System.Windows.Forms.Padding(2)
        Me.P67.Name = "P67"
        Me.P67.Size = New System.Drawing.Size(134, 130)
        Me.P67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P67.TabIndex = 168
        Me.P67.TabStop = False
        '
        'P68
        '
        Me.P68.Location = New System.Drawing.Point(0, 0)
        Me.P68.Margin = New System.Windows.Forms.Padding(2)
        Me.P68.Name = "P68"
        Me.P68.Size = New System.Drawing.Size(134, 130)
        Me.P68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P68.TabIndex = 169
        Me.P68.TabStop = False
        '
        'P69
        '
        Me.P69.Location = New System.Drawing.Point(0, 0)
        Me.P69.Margin = New System.Windows.Forms.Padding(2)
        Me.P69.Name = "P69"
        Me.P69.Size = New System.Drawing.Size(134, 130)
        Me.P69.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P69.TabIndex = 170
        Me.P69.TabStop = False
        '
        'P70
        '
        Me.P70.Location = New System.Drawing.Point(0, 0)
        Me.P70.Margin = New System.Windows.Forms.Padding(2)
        Me.P70.Name = "P70"
        Me.P70.Size = New System.Drawing.Size(134, 130)
        Me.P70.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P70.TabIndex = 171
        Me.P70.TabStop = False
        '
        'P71
        '
        Me.P71.Location = New System.Drawing.Point(0, 0)
        Me.P71.Margin = New System.Windows.Forms.Padding(2)
        Me.P71.Name = "P71"
        Me.P71.Size = New System.Drawing.Size(134, 130)
        Me.P71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P71.TabIndex = 172
        Me.P71.TabStop = False
        '
        'P72
        '
        Me.P72.Location = New System.Drawing.Point(0, 0)
        Me.P72.Margin = New System.Windows.Forms.Padding(2)
        Me.P72.Name = "P72"
        Me.P72.Size = New System.Drawing.Size(134, 130)
        Me.P72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P72.TabIndex = 173
        Me.P72.TabStop = False
        '
        'P73
        '
        Me.P73.Location = New System.Drawing.Point(0, 0)
        Me.P73.Margin = New System.Windows.Forms.Padding(2)
        Me.P73.Name = "P73"
        Me.P73.Size = New System.Drawing.Size(134, 130)
        Me.P73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P73.TabIndex = 174
        Me.P73.TabStop = False
        '
        'P74
        '
        Me.P74.Location = New System.Drawing.Point(0, 0)
        Me.P74.Margin = New System.Windows.Forms.Padding(2)
        Me.P74.Name = "P74"
        Me.P74.Size = New System.Drawing.Size(134, 130)
        Me.P74.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P74.TabIndex = 175
        Me.P74.TabStop = False
        '
        'P75
        '
        Me.P75.Location = New System.Drawing.Point(0, 0)
        Me.P75.Margin = New System.Windows.Forms.Padding(2)
        Me.P75.Name = "P75"
        Me.P75.Size = New System.Drawing.Size(134, 130)
        Me.P75.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P75.TabIndex = 176
        Me.P75.TabStop = False
        '
        'P76
        '
        Me.P76.Location = New System.Drawing.Point(0, 0)
        Me.P76.Margin = New System.Windows.Forms.Padding(2)
        Me.P76.Name = "P76"
        Me.P76.Size = New System.Drawing.Size(134, 130)
        Me.P76.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P76.TabIndex = 177
        Me.P76.TabStop = False
        '
        'P77
        '
        Me.P77.Location = New System.Drawing.Point(0, 0)
        Me.P77.Margin = New System.Windows.Forms.Padding(2)
        Me.P77.Name = "P77"
        Me.P77.Size = New System.Drawing.Size(134, 130)
        Me.P77.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P77.TabIndex = 178
        Me.P77.TabStop = False
        '
        'P78
        '
        Me.P78.Location = New System.Drawing.Point(0, 0)
        Me.P78.Margin = New System.Windows.Forms.Padding(2)
        Me.P78.Name = "P78"
        Me.P78.Size = New System.Drawing.Size(134, 130)
        Me.P78.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P78.TabIndex = 179
        Me.P78.TabStop = False
        '
        'P79
        '
        Me.P79.Location = New System.Drawing.Point(0, 0)
        Me.P79.Margin = New System.Windows.Forms.Padding(2)
        Me.P79.Name = "P79"
        Me.P79.Size = New System.Drawing.Size(134, 130)
        Me.P79.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P79.TabIndex = 180
        Me.P79.TabStop = False
        '
        'P80
        '
        Me.P80.Location = New System.Drawing.Point(0, 0)
        Me.P80.Margin = New System.Windows.Forms.Padding(2)
        Me.P80.Name = "P80"
        Me.P80.Size = New System.Drawing.Size(134, 130)
        Me.P80.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P80.TabIndex = 181
        Me.P80.TabStop = False
        '
        'P81
        '
        Me.P81.Location = New System.Drawing.Point(0, 0)
        Me.P81.Margin = New System.Windows.Forms.Padding(2)
        Me.P81.Name = "P81"
        Me.P81.Size = New System.Drawing.Size(134, 130)
        Me.P81.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P81.TabIndex = 182
        Me.P81.TabStop = False
        '
        'P82
        '
        Me.P82.Location = New System.Drawing.Point(0, 0)
        Me.P82.Margin = New System.Windows.Forms.Padding(2)
        Me.P82.Name = "P82"
        Me.P82.Size = New System.Drawing.Size(134, 130)
        Me.P82.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.P82.TabIndex = 183
    End Sub

End Class
