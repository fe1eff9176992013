Imports System.Security.AccessControl
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    '(for InitializeComponent)
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.PfadInZwischenablageKopierenToolStripMenuItem1.Text = "&Pfad in Zwischenablage kopieren"
        '
        'Status2
        '
        Me.Status2.AutoSize = True
        Me.Status2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status2.ForeColor = System.Drawing.Color.Black
        Me.Status2.Location = New System.Drawing.Point(10, 466)
        Me.Status2.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Status2.Name = "Status2"
        Me.Status2.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Status2.Size = New System.Drawing.Size(0, 22)
        Me.Status2.TabIndex = 7
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.nav2E)
        Me.Panel15.Controls.Add(Me.nav2D)
        Me.Panel15.Controls.Add(Me.Tab2b)
        Me.Panel15.Controls.Add(Me.Tab2)
        Me.Panel15.Controls.Add(Me.nav2C)
        Me.Panel15.Controls.Add(Me.nav2B)
        Me.Panel15.Controls.Add(Me.nav2A)
        Me.Panel15.Controls.Add(Me.nav2F)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel15.Location = New System.Drawing.Point(10, 9)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(656, 22)
        Me.Panel15.TabIndex = 11
        '
        'nav2E
        '
        Me.nav2E.AutoSize = True
        Me.nav2E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2E.ForeColor = System.Drawing.Color.Black
        Me.nav2E.Location = New System.Drawing.Point(113, 4)
        Me.nav2E.Name = "nav2E"
        Me.nav2E.Size = New System.Drawing.Size(21, 13)
        Me.nav2E.TabIndex = 14
        Me.nav2E.Text = "E:\"
        '
        'nav2D
        '
        Me.nav2D.AutoSize = True
        Me.nav2D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2D.ForeColor = System.Drawing.Color.Black
        Me.nav2D.Location = New System.Drawing.Point(85, 4)
        Me.nav2D.Name = "nav2D"
        Me.nav2D.Size = New System.Drawing.Size(21, 13)
        Me.nav2D.TabIndex = 13
        Me.nav2D.Text = "E:\"
        '
        'Tab2b
        '
        Me.Tab2b.ContextMenuStrip = Me.ContextMenuStrip5
        Me.Tab2b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab2b.ForeColor = System.Drawing.Color.Black
        Me.Tab2b.Location = New System.Drawing.Point(347, 2)
        Me.Tab2b.Name = "Tab2b"
        Me.Tab2b.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab2b.Size = New System.Drawing.Size(50, 28)
        Me.Tab2b.TabIndex = 12
        Me.Tab2b.Text = "Tab 2"
        Me.Tab2b.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tab2b.Visible = False
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(147, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.ToolStripMenuItem1.Text = "Tab &schließen"
        '
        'Tab2
        '
        Me.Tab2.ContextMenuStrip = Me.ContextMenuStrip5
        Me.Tab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab2.ForeColor = System.Drawing.Color.Black
        Me.Tab2.Location = New System.Drawing.Point(309, 2)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab2.Size = New System.Drawing.Size(50, 28)
        Me.Tab2.TabIndex = 11
        Me.Tab2.Text = "Tab +"
        Me.Tab2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nav2C
        '
        Me.nav2C.AutoSize = True
        Me.nav2C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2C.ForeColor = System.Drawing.Color.Black
        Me.nav2C.Location = New System.Drawing.Point(57, 4)
        Me.nav2C.Name = "nav2C"
        Me.nav2C.Size = New System.Drawing.Size(21, 13)
        Me.nav2C.TabIndex = 9
        Me.nav2C.Text = "E:\"
        '
        'nav2B
        '
        Me.nav2B.AutoSize = True
        Me.nav2B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2B.ForeColor = System.Drawing.Color.Black
        Me.nav2B.Location = New System.Drawing.Point(28, 4)
        Me.nav2B.Name = "nav2B"
        Me.nav2B.Size = New System.Drawing.Size(22, 13)
        Me.nav2B.TabIndex = 8
        Me.nav2B.Text = "D:\"
        '
        'nav2A
        '
        Me.nav2A.AutoSize = True
        Me.nav2A.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2A.ForeColor = System.Drawing.Color.Black
        Me.nav2A.Location = New System.Drawing.Point(1, 4)
        Me.nav2A.Name = "nav2A"
        Me.nav2A.Size = New System.Drawing.Size(22, 13)
        Me.nav2A.TabIndex = 7
        Me.nav2A.Text = "C:\"
        '
        'nav2F
        '
        Me.nav2F.AutoSize = True
        Me.nav2F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav2F.ForeColor = System.Drawing.Color.Black
        Me.nav2F.Location = New System.Drawing.Point(159, 4)
        Me.nav2F.Name = "nav2F"
        Me.nav2F.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.nav2F.Size = New System.Drawing.Size(92, 23)
        Me.nav2F.TabIndex = 6
        Me.nav2F.Text = "Weitere Optionen"
        '
        'NavContainer
        '
        Me.NavContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NavContainer.Controls.Add(Me.networkNoticePanel)
        Me.NavContainer.Controls.Add(Me.Abdeckung)
        Me.NavContainer.Controls.Add(Me.ToolStrip2)
        Me.NavContainer.Controls.Add(Me.Panel13)
        Me.NavContainer.Location = New System.Drawing.Point(624, 91)
        Me.NavContainer.Name = "NavContainer"
        Me.NavContainer.Size = New System.Drawing.Size(200, 437)
        Me.NavContainer.TabIndex = 31
        Me.NavContainer.Visible = False
        '
        'networkNoticePanel
        '
        Me.networkNoticePanel.Controls.Add(Me.USBLink)
        Me.networkNoticePanel.Controls.Add(Me.networkLink)
        Me.networkNoticePanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.networkNoticePanel.Location = New System.Drawing.Point(0, 391)
        Me.networkNoticePanel.Name = "networkNoticePanel"
        Me.networkNoticePanel.Size = New System.Drawing.Size(198, 44)
        Me.networkNoticePanel.TabIndex = 4
        '
        'USBLink
        '
        Me.USBLink.AutoSize = True
        Me.USBLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.USBLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.USBLink.ForeColor = System.Drawing.Color.Blue
        Me.USBLink.Location = New System.Drawing.Point(2, 5)
        Me.USBLink.Name = "USBLink"
        Me.USBLink.Size = New System.Drawing.Size(109, 13)
        Me.USBLink.TabIndex = 2
        Me.USBLink.Text = "Zugriff auf USB-Gerät"
        '
        'networkLink
        '
        Me.networkLink.AutoSize = True
        Me.networkLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.networkLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.networkLink.ForeColor = System.Drawing.Color.Blue
        Me.networkLink.Location = New System.Drawing.Point(2, 25)
        Me.networkLink.Name = "networkLink"
        Me.networkLink.Size = New System.Drawing.Size(119, 13)
        Me.networkLink.TabIndex = 0
        Me.networkLink.Text = "Netzlaufwerk verbinden"
        '
        'Abdeckung
        '
        Me.Abdeckung.Location = New System.Drawing.Point(0, 35)
        Me.Abdeckung.Name = "Abdeckung"
        Me.Abdeckung.Size = New System.Drawing.Size(300, 2)
        Me.Abdeckung.TabIndex = 3
        '
        'ToolStrip2
        '
        Me.ToolStrip2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip2.CanOverflow = False
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NavCDrv0, Me.NavCDrv1, Me.NavCDrv2, Me.NavCDrv3, Me.NavCDrv4, Me.NavCDrv5, Me.NavCDrv6, Me.NavCDrv7, Me.NavCDrv8, Me.NavCDrv9, Me.NavCDrv10, Me.NavCDrv11, Me.NavCDrv12, Me.NavCDrv13, Me.NavCDrv14, Me.NavCDrv15, Me.NavCDrv16, Me.NavCDrv17, Me.NavCDrv18, Me.NavCDrv19, Me.NavCDrv20, Me.NavCDrv21, Me.NavCDrv22, Me.NavCDrv23, Me.NavCDrv24, Me.NavCDrv25, Me.NavCDrv26, Me.NavCDrv27, Me.navSpacer})
        Me.ToolStrip2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 36)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(198, 587)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'NavCDrv0
        '
        Me.NavCDrv0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv0.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv0.Image = CType(resources.GetObject("NavCDrv0.Image"), System.Drawing.Image)
        Me.NavCDrv0.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv0.Margin = New System.Windows.Forms.Padding(0, 6, 0, 2)
        Me.NavCDrv0.Name = "NavCDrv0"
        Me.NavCDrv0.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv0.Text = "Desktop"
        Me.NavCDrv0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv1
        '
        Me.NavCDrv1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv1.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv1.Image = CType(resources.GetObject("NavCDrv1.Image"), System.Drawing.Image)
        Me.NavCDrv1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv1.Name = "NavCDrv1"
        Me.NavCDrv1.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv1.Text = "Dokumente"
        Me.NavCDrv1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv2
        '
        Me.NavCDrv2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv2.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv2.Image = CType(resources.GetObject("NavCDrv2.Image"), System.Drawing.Image)
        Me.NavCDrv2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv2.Name = "NavCDrv2"
        Me.NavCDrv2.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv2.Text = "C:"
        Me.NavCDrv2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv3
        '
        Me.NavCDrv3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv3.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv3.Image = CType(resources.GetObject("NavCDrv3.Image"), System.Drawing.Image)
        Me.NavCDrv3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv3.Name = "NavCDrv3"
        Me.NavCDrv3.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv3.Text = "C:"
        Me.NavCDrv3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv4
        '
        Me.NavCDrv4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv4.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv4.Image = CType(resources.GetObject("NavCDrv4.Image"), System.Drawing.Image)
        Me.NavCDrv4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv4.Name = "NavCDrv4"
        Me.NavCDrv4.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv4.Text = "C:"
        Me.NavCDrv4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv5
        '
        Me.NavCDrv5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv5.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv5.Image = CType(resources.GetObject("NavCDrv5.Image"), System.Drawing.Image)
        Me.NavCDrv5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv5.Name = "NavCDrv5"
        Me.NavCDrv5.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv5.Text = "C:"
        Me.NavCDrv5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv6
        '
        Me.NavCDrv6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv6.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv6.Image = CType(resources.GetObject("NavCDrv6.Image"), System.Drawing.Image)
        Me.NavCDrv6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv6.Name = "NavCDrv6"
        Me.NavCDrv6.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv6.Text = "C:"
        Me.NavCDrv6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv7
        '
        Me.NavCDrv7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv7.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv7.Image = CType(resources.GetObject("NavCDrv7.Image"), System.Drawing.Image)
        Me.NavCDrv7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv7.Name = "NavCDrv7"
        Me.NavCDrv7.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv7.Text = "C:"
        Me.NavCDrv7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv8
        '
        Me.NavCDrv8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv8.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv8.Image = CType(resources.GetObject("NavCDrv8.Image"), System.Drawing.Image)
        Me.NavCDrv8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv8.Name = "NavCDrv8"
        Me.NavCDrv8.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv8.Text = "C:"
        Me.NavCDrv8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv9
        '
        Me.NavCDrv9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv9.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv9.Image = CType(resources.GetObject("NavCDrv9.Image"), System.Drawing.Image)
        Me.NavCDrv9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv9.Name = "NavCDrv9"
        Me.NavCDrv9.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv9.Text = "C:"
        Me.NavCDrv9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv10
        '
        Me.NavCDrv10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv10.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv10.Image = CType(resources.GetObject("NavCDrv10.Image"), System.Drawing.Image)
        Me.NavCDrv10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv10.Name = "NavCDrv10"
        Me.NavCDrv10.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv10.Text = "C:"
        Me.NavCDrv10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv11
        '
        Me.NavCDrv11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv11.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv11.Image = CType(resources.GetObject("NavCDrv11.Image"), System.Drawing.Image)
        Me.NavCDrv11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv11.Name = "NavCDrv11"
        Me.NavCDrv11.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv11.Text = "C:"
        Me.NavCDrv11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv12
        '
        Me.NavCDrv12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv12.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv12.Image = CType(resources.GetObject("NavCDrv12.Image"), System.Drawing.Image)
        Me.NavCDrv12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv12.Name = "NavCDrv12"
        Me.NavCDrv12.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv12.Text = "C:"
        Me.NavCDrv12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv13
        '
        Me.NavCDrv13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv13.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv13.Image = CType(resources.GetObject("NavCDrv13.Image"), System.Drawing.Image)
        Me.NavCDrv13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv13.Name = "NavCDrv13"
        Me.NavCDrv13.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv13.Text = "C:"
        Me.NavCDrv13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv14
        '
        Me.NavCDrv14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv14.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv14.Image = CType(resources.GetObject("NavCDrv14.Image"), System.Drawing.Image)
        Me.NavCDrv14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv14.Name = "NavCDrv14"
        Me.NavCDrv14.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv14.Text = "C:"
        Me.NavCDrv14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv15
        '
        Me.NavCDrv15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv15.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv15.Image = CType(resources.GetObject("NavCDrv15.Image"), System.Drawing.Image)
        Me.NavCDrv15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv15.Name = "NavCDrv15"
        Me.NavCDrv15.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv15.Text = "C:"
        Me.NavCDrv15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv16
        '
        Me.NavCDrv16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv16.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv16.Image = CType(resources.GetObject("NavCDrv16.Image"), System.Drawing.Image)
        Me.NavCDrv16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv16.Name = "NavCDrv16"
        Me.NavCDrv16.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv16.Text = "C:"
        Me.NavCDrv16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv17
        '
        Me.NavCDrv17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv17.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv17.Image = CType(resources.GetObject("NavCDrv17.Image"), System.Drawing.Image)
        Me.NavCDrv17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv17.Name = "NavCDrv17"
        Me.NavCDrv17.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv17.Text = "C:"
        Me.NavCDrv17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv18
        '
        Me.NavCDrv18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv18.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv18.Image = CType(resources.GetObject("NavCDrv18.Image"), System.Drawing.Image)
        Me.NavCDrv18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv18.Name = "NavCDrv18"
        Me.NavCDrv18.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv18.Text = "C:"
        Me.NavCDrv18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv19
        '
        Me.NavCDrv19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv19.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv19.Image = CType(resources.GetObject("NavCDrv19.Image"), System.Drawing.Image)
        Me.NavCDrv19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv19.Name = "NavCDrv19"
        Me.NavCDrv19.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv19.Text = "C:"
        Me.NavCDrv19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv20
        '
        Me.NavCDrv20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv20.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv20.Image = CType(resources.GetObject("NavCDrv20.Image"), System.Drawing.Image)
        Me.NavCDrv20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv20.Name = "NavCDrv20"
        Me.NavCDrv20.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv20.Text = "C:"
        Me.NavCDrv20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv21
        '
        Me.NavCDrv21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv21.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv21.Image = CType(resources.GetObject("NavCDrv21.Image"), System.Drawing.Image)
        Me.NavCDrv21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv21.Name = "NavCDrv21"
        Me.NavCDrv21.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv21.Text = "C:"
        Me.NavCDrv21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv22
        '
        Me.NavCDrv22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv22.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv22.Image = CType(resources.GetObject("NavCDrv22.Image"), System.Drawing.Image)
        Me.NavCDrv22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv22.Name = "NavCDrv22"
        Me.NavCDrv22.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv22.Text = "C:"
        Me.NavCDrv22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv23
        '
        Me.NavCDrv23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv23.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv23.Image = CType(resources.GetObject("NavCDrv23.Image"), System.Drawing.Image)
        Me.NavCDrv23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv23.Name = "NavCDrv23"
        Me.NavCDrv23.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv23.Text = "C:"
        Me.NavCDrv23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv24
        '
        Me.NavCDrv24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv24.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv24.Image = CType(resources.GetObject("NavCDrv24.Image"), System.Drawing.Image)
        Me.NavCDrv24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv24.Name = "NavCDrv24"
        Me.NavCDrv24.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv24.Text = "C:"
        Me.NavCDrv24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv25
        '
        Me.NavCDrv25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv25.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv25.Image = CType(resources.GetObject("NavCDrv25.Image"), System.Drawing.Image)
        Me.NavCDrv25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv25.Name = "NavCDrv25"
        Me.NavCDrv25.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv25.Text = "C:"
        Me.NavCDrv25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv26
        '
        Me.NavCDrv26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv26.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv26.Image = CType(resources.GetObject("NavCDrv26.Image"), System.Drawing.Image)
        Me.NavCDrv26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv26.Name = "NavCDrv26"
        Me.NavCDrv26.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv26.Text = "C:"
        Me.NavCDrv26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NavCDrv27
        '
        Me.NavCDrv27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.NavCDrv27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.NavCDrv27.ForeColor = System.Drawing.Color.Black
        Me.NavCDrv27.Image = CType(resources.GetObject("NavCDrv27.Image"), System.Drawing.Image)
        Me.NavCDrv27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NavCDrv27.Name = "NavCDrv27"
        Me.NavCDrv27.Size = New System.Drawing.Size(197, 17)
        Me.NavCDrv27.Text = "C:"
        Me.NavCDrv27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'navSpacer
        '
        Me.navSpacer.Name = "navSpacer"
        Me.navSpacer.Size = New System.Drawing.Size(197, 15)
        Me.navSpacer.Text = " "
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.Control
        Me.Panel13.Controls.Add(Me.ToolStrip8)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(198, 36)
        Me.Panel13.TabIndex = 2
        '
        'ToolStrip8
        '
        Me.ToolStrip8.AutoSize = False
        Me.ToolStrip8.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip8.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripButton18, Me.ToolStripButton19})
        Me.ToolStrip8.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip8.Name = "ToolStrip8"
        Me.ToolStrip8.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip8.Size = New System.Drawing.Size(198, 39)
        Me.ToolStrip8.TabIndex = 4
        Me.ToolStrip8.Text = "ToolStrip8"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton10.Size = New System.Drawing.Size(92, 36)
        Me.ToolStripButton10.Text = "Übergeordneter Ordner"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton11.Size = New System.Drawing.Size(92, 73)
        Me.ToolStripButton11.Text = "Stammordner"
        Me.ToolStripButton11.ToolTipText = "Stammordner"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton18.Size = New System.Drawing.Size(174, 164)
        Me.ToolStripButton18.ToolTipText = "Einfache Liste"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton19.Size = New System.Drawing.Size(174, 164)
        Me.ToolStripButton19.ToolTipText = "Detailierte Liste"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(438, 71)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(10, 499)
        Me.Panel3.TabIndex = 34
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'DragDropMenu
        '
        Me.DragDropMenu.Controls.Add(Me.ToolStrip3)
        Me.DragDropMenu.Location = New System.Drawing.Point(410, 193)
        Me.DragDropMenu.Name = "DragDropMenu"
        Me.DragDropMenu.Size = New System.Drawing.Size(94, 72)
        Me.DragDropMenu.TabIndex = 35
        Me.DragDropMenu.Visible = False
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip3.CanOverflow = False
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripButton7})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip3.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(94, 78)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton5.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(92, 17)
        Me.ToolStripButton5.Text = "&Kopieren"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(92, 17)
        Me.ToolStripButton6.Text = "&Verschieben"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton7.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Margin = New System.Windows.Forms.Padding(0, 6, 0, 12)
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(92, 17)
        Me.ToolStripButton7.Text = "Abbrechen"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-100, -100)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 36
        Me.Button1.TabStop = False
        Me.Button1.Text = "Enter"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(-200, -100)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 37
        Me.Button2.TabStop = False
        Me.Button2.Text = "Esc"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'MainMenu
        '
        Me.MainMenu.BackColor = System.Drawing.SystemColors.Control
        Me.MainMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainMenu.Controls.Add(Me.ToolStrip5)
        Me.MainMenu.Location = New System.Drawing.Point(0, 193)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(200, 318)
        Me.MainMenu.TabIndex = 38
        Me.MainMenu.Visible = False
        '
        'ToolStrip5
        '
        Me.ToolStrip5.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip5.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip5.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton4, Me.ToolStripButton9, Me.ToolStripButton16, Me.ToolStripButton28, Me.ToolStripButton30, Me.ToolStripButton31, Me.ToolStripButton23, Me.ToolStripButton24, Me.ToolStripButton25, Me.ToolStripButton26, Me.ToolStripButton27, Me.ToolStripButton36, Me.ToolStripButton37})
        Me.ToolStrip5.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip5.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip5.Name = "ToolStrip5"
        Me.ToolStrip5.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip5.Size = New System.Drawing.Size(198, 302)
        Me.ToolStrip5.TabIndex = 1
        Me.ToolStrip5.Text = "ToolStrip5"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton4.Text = "&Kopieren..."
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton9.Text = "&Verschieben..."
        Me.ToolStripButton9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton16.Text = "&Löschen..."
        Me.ToolStripButton16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton28.Image = CType(resources.GetObject("ToolStripButton28.Image"), System.Drawing.Image)
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton28.Text = "&Umbenennen"
        Me.ToolStripButton28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton30.Image = CType(resources.GetObject("ToolStripButton30.Image"), System.Drawing.Image)
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton30.Text = "Kat&egorisieren..."
        Me.ToolStripButton30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton31.Image = CType(resources.GetObject("ToolStripButton31.Image"), System.Drawing.Image)
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton31.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton31.Text = "Ka&tegorisierung aufheben"
        Me.ToolStripButton31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton23.Text = "&Gruppe auswählen..."
        Me.ToolStripButton23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton24.Text = "G&ruppenauswahl aufheben..."
        Me.ToolStripButton24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton25.Image = CType(resources.GetObject("ToolStripButton25.Image"), System.Drawing.Image)
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton25.Text = "&Alles markieren"
        Me.ToolStripButton25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton26.Image = CType(resources.GetObject("ToolStripButton26.Image"), System.Drawing.Image)
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton26.Text = "Markierung auf&heben"
        Me.ToolStripButton26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton27.Image = CType(resources.GetObject("ToolStripButton27.Image"), System.Drawing.Image)
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton27.Text = "&Markierung umkehren"
        Me.ToolStripButton27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton36
        '
        Me.ToolStripButton36.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton36.Image = CType(resources.GetObject("ToolStripButton36.Image"), System.Drawing.Image)
        Me.ToolStripButton36.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton36.Name = "ToolStripButton36"
        Me.ToolStripButton36.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton36.Text = "Nach T&yp auswählen"
        Me.ToolStripButton36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton37
        '
        Me.ToolStripButton37.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton37.Image = CType(resources.GetObject("ToolStripButton37.Image"), System.Drawing.Image)
        Me.ToolStripButton37.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton37.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton37.Name = "ToolStripButton37"
        Me.ToolStripButton37.Size = New System.Drawing.Size(196, 17)
        Me.ToolStripButton37.Text = "Nach &Datum auswählen"
        Me.ToolStripButton37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusleisteToolStripMenuItem, Me.TastenbelegungToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(159, 48)
        '
        'StatusleisteToolStripMenuItem
        '
        Me.StatusleisteToolStripMenuItem.Name = "StatusleisteToolStripMenuItem"
        Me.StatusleisteToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.StatusleisteToolStripMenuItem.Text = "&Statusleiste"
        '
        'TastenbelegungToolStripMenuItem
        '
        Me.TastenbelegungToolStripMenuItem.Name = "TastenbelegungToolStripMenuItem"
        Me.TastenbelegungToolStripMenuItem.Size = New System.Drawing.Size(158, 22)
        Me.TastenbelegungToolStripMenuItem.Text = "&Tastenbelegung"
        '
        'Timer8
        '
        Me.Timer8.Interval = 5000
        '
        'FavMenu
        '
        Me.FavMenu.BackColor = System.Drawing.SystemColors.Control
        Me.FavMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FavMenu.Controls.Add(Me.ToolStrip12)
        Me.FavMenu.Location = New System.Drawing.Point(892, 14)
        Me.FavMenu.Name = "FavMenu"
        Me.FavMenu.Size = New System.Drawing.Size(214, 796)
        Me.FavMenu.TabIndex = 40
        Me.FavMenu.Visible = False
        '
        'ToolStrip12
        '
        Me.ToolStrip12.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip12.CanOverflow = False
        Me.ToolStrip12.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip12.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip12.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LesezeichenHinzufügenToolStripButton, Me.LesezeichenVerwaltenToolStripButton, Me.Fav0, Me.Fav1, Me.Fav2, Me.Fav3, Me.Fav4, Me.Fav5, Me.Fav6, Me.Fav7, Me.Fav8, Me.Fav9, Me.Fav10, Me.Fav11, Me.Fav12, Me.Fav13, Me.Fav14, Me.Fav15, Me.Fav16, Me.Fav17, Me.Fav18, Me.Fav19, Me.Fav20, Me.Fav21, Me.Fav22, Me.Fav23, Me.Fav24, Me.Fav25, Me.Fav26, Me.Fav27, Me.Fav28, Me.Fav29, Me.Fav30, Me.Fav31, Me.Fav32, Me.Fav33, Me.Fav34, Me.favSpacer})
        Me.ToolStrip12.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip12.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip12.Name = "ToolStrip12"
        Me.ToolStrip12.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip12.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip12.Size = New System.Drawing.Size(212, 70)
        Me.ToolStrip12.TabIndex = 2
        Me.ToolStrip12.Text = "ToolStrip12"
        '
        'LesezeichenHinzufügenToolStripButton
        '
        Me.LesezeichenHinzufügenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LesezeichenHinzufügenToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LesezeichenHinzufügenToolStripButton.ForeColor = System.Drawing.Color.Black
        Me.LesezeichenHinzufügenToolStripButton.Image = CType(resources.GetObject("LesezeichenHinzufügenToolStripButton.Image"), System.Drawing.Image)
        Me.LesezeichenHinzufügenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LesezeichenHinzufügenToolStripButton.Name = "LesezeichenHinzufügenToolStripButton"
        Me.LesezeichenHinzufügenToolStripButton.Size = New System.Drawing.Size(211, 17)
        Me.LesezeichenHinzufügenToolStripButton.Text = "Lesezeichen &hinzufügen..."
        Me.LesezeichenHinzufügenToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LesezeichenVerwaltenToolStripButton
        '
        Me.LesezeichenVerwaltenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.LesezeichenVerwaltenToolStripButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LesezeichenVerwaltenToolStripButton.ForeColor = System.Drawing.Color.Black
        Me.LesezeichenVerwaltenToolStripButton.Image = CType(resources.GetObject("LesezeichenVerwaltenToolStripButton.Image"), System.Drawing.Image)
        Me.LesezeichenVerwaltenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LesezeichenVerwaltenToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.LesezeichenVerwaltenToolStripButton.Name = "LesezeichenVerwaltenToolStripButton"
        Me.LesezeichenVerwaltenToolStripButton.Size = New System.Drawing.Size(211, 17)
        Me.LesezeichenVerwaltenToolStripButton.Text = "Lesezeichen &verwalten..."
        Me.LesezeichenVerwaltenToolStripButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fav0
        '
        Me.Fav0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
    End Sub
End Class
