Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'LaufwerkWechselnLinksToolStripMenuItem
        '
        Me.LaufwerkWechselnLinksToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.LaufwerkWechselnLinksToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LaufwerkWechselnLinksToolStripMenuItem.Text = "Laufwerk wechseln links"
        '
        'LaufwerkWechselnRechtsToolStripMenuItem
        '
        Me.LaufwerkWechselnRechtsToolStripMenuItem.Name = "LaufwerkWechselnRechtsToolStripMenuItem"
        Me.LaufwerkWechselnRechtsToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.LaufwerkWechselnRechtsToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LaufwerkWechselnRechtsToolStripMenuItem.Text = "Laufwerk wechseln rechts"
        '
        'BeendenToolStripMenuItem1
        '
        Me.BeendenToolStripMenuItem1.Name = "BeendenToolStripMenuItem1"
        Me.BeendenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.BeendenToolStripMenuItem1.Size = New System.Drawing.Size(251, 22)
        Me.BeendenToolStripMenuItem1.Text = "Beenden"
        '
        'NeuerTabToolStripMenuItem
        '
        Me.NeuerTabToolStripMenuItem.Name = "NeuerTabToolStripMenuItem"
        Me.NeuerTabToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.NeuerTabToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.NeuerTabToolStripMenuItem.Text = "Neuer Tab"
        '
        'LesezeichenToolStripMenuItem
        '
        Me.LesezeichenToolStripMenuItem.Name = "LesezeichenToolStripMenuItem"
        Me.LesezeichenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LesezeichenToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.LesezeichenToolStripMenuItem.Text = "Lesezeichen"
        '
        'VerlaufToolStripMenuItem
        '
        Me.VerlaufToolStripMenuItem.Name = "VerlaufToolStripMenuItem"
        Me.VerlaufToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.VerlaufToolStripMenuItem.Size = New System.Drawing.Size(251, 22)
        Me.VerlaufToolStripMenuItem.Text = "Verlauf"
        '
        'Timer20
        '
        Me.Timer20.Interval = 500
        '
        'Timer21
        '
        Me.Timer21.Interval = 1500
        '
        'Timer22
        '
        Me.Timer22.Interval = 2000
        '
        'Timer26
        '
        Me.Timer26.Interval = 3000
        '
        'Timer28
        '
        Me.Timer28.Interval = 1250
        '
        'Timer30
        '
        Me.Timer30.Interval = 1000
        '
        'VerlaufMenu
        '
        Me.VerlaufMenu.BackColor = System.Drawing.SystemColors.Control
        Me.VerlaufMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VerlaufMenu.Controls.Add(Me.ToolStrip6)
        Me.VerlaufMenu.Location = New System.Drawing.Point(325, 128)
        Me.VerlaufMenu.Name = "VerlaufMenu"
        Me.VerlaufMenu.Size = New System.Drawing.Size(239, 482)
        Me.VerlaufMenu.TabIndex = 61
        Me.VerlaufMenu.Visible = False
        '
        'ToolStrip6
        '
        Me.ToolStrip6.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip6.CanOverflow = False
        Me.ToolStrip6.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip6.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Verlauf0, Me.Verlauf1, Me.Verlauf2, Me.Verlauf3, Me.Verlauf4, Me.Verlauf5, Me.Verlauf6, Me.Verlauf7, Me.Verlauf8, Me.Verlauf9, Me.Verlauf10, Me.Verlauf11, Me.Verlauf12, Me.Verlauf13, Me.Verlauf14, Me.Verlauf15, Me.Verlauf16, Me.Verlauf17, Me.Verlauf18, Me.Verlauf19, Me.ToolStripButton39})
        Me.ToolStrip6.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip6.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip6.Name = "ToolStrip6"
        Me.ToolStrip6.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.ToolStrip6.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip6.Size = New System.Drawing.Size(237, 444)
        Me.ToolStrip6.TabIndex = 2
        Me.ToolStrip6.Text = "ToolStrip6"
        '
        'Verlauf0
        '
        Me.Verlauf0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf0.ForeColor = System.Drawing.Color.Black
        Me.Verlauf0.Image = CType(resources.GetObject("Verlauf0.Image"), System.Drawing.Image)
        Me.Verlauf0.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf0.Name = "Verlauf0"
        Me.Verlauf0.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf0.Text = " "
        Me.Verlauf0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf1
        '
        Me.Verlauf1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf1.ForeColor = System.Drawing.Color.Black
        Me.Verlauf1.Image = CType(resources.GetObject("Verlauf1.Image"), System.Drawing.Image)
        Me.Verlauf1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf1.Name = "Verlauf1"
        Me.Verlauf1.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf1.Text = " "
        Me.Verlauf1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf2
        '
        Me.Verlauf2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf2.ForeColor = System.Drawing.Color.Black
        Me.Verlauf2.Image = CType(resources.GetObject("Verlauf2.Image"), System.Drawing.Image)
        Me.Verlauf2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf2.Name = "Verlauf2"
        Me.Verlauf2.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf2.Text = " "
        Me.Verlauf2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf3
        '
        Me.Verlauf3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf3.ForeColor = System.Drawing.Color.Black
        Me.Verlauf3.Image = CType(resources.GetObject("Verlauf3.Image"), System.Drawing.Image)
        Me.Verlauf3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf3.Name = "Verlauf3"
        Me.Verlauf3.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf3.Text = " "
        Me.Verlauf3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf4
        '
        Me.Verlauf4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf4.ForeColor = System.Drawing.Color.Black
        Me.Verlauf4.Image = CType(resources.GetObject("Verlauf4.Image"), System.Drawing.Image)
        Me.Verlauf4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf4.Name = "Verlauf4"
        Me.Verlauf4.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf4.Text = " "
        Me.Verlauf4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf5
        '
        Me.Verlauf5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf5.ForeColor = System.Drawing.Color.Black
        Me.Verlauf5.Image = CType(resources.GetObject("Verlauf5.Image"), System.Drawing.Image)
        Me.Verlauf5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf5.Name = "Verlauf5"
        Me.Verlauf5.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf5.Text = " "
        Me.Verlauf5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf6
        '
        Me.Verlauf6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf6.ForeColor = System.Drawing.Color.Black
        Me.Verlauf6.Image = CType(resources.GetObject("Verlauf6.Image"), System.Drawing.Image)
        Me.Verlauf6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf6.Name = "Verlauf6"
        Me.Verlauf6.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf6.Text = " "
        Me.Verlauf6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf7
        '
        Me.Verlauf7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf7.ForeColor = System.Drawing.Color.Black
        Me.Verlauf7.Image = CType(resources.GetObject("Verlauf7.Image"), System.Drawing.Image)
        Me.Verlauf7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf7.Name = "Verlauf7"
        Me.Verlauf7.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf7.Text = " "
        Me.Verlauf7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf8
        '
        Me.Verlauf8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf8.ForeColor = System.Drawing.Color.Black
        Me.Verlauf8.Image = CType(resources.GetObject("Verlauf8.Image"), System.Drawing.Image)
        Me.Verlauf8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf8.Name = "Verlauf8"
        Me.Verlauf8.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf8.Text = " "
        Me.Verlauf8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf9
        '
        Me.Verlauf9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf9.ForeColor = System.Drawing.Color.Black
        Me.Verlauf9.Image = CType(resources.GetObject("Verlauf9.Image"), System.Drawing.Image)
        Me.Verlauf9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf9.Name = "Verlauf9"
        Me.Verlauf9.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf9.Text = " "
        Me.Verlauf9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf10
        '
        Me.Verlauf10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf10.ForeColor = System.Drawing.Color.Black
        Me.Verlauf10.Image = CType(resources.GetObject("Verlauf10.Image"), System.Drawing.Image)
        Me.Verlauf10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf10.Name = "Verlauf10"
        Me.Verlauf10.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf10.Text = " "
        Me.Verlauf10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf11
        '
        Me.Verlauf11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf11.ForeColor = System.Drawing.Color.Black
        Me.Verlauf11.Image = CType(resources.GetObject("Verlauf11.Image"), System.Drawing.Image)
        Me.Verlauf11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf11.Name = "Verlauf11"
        Me.Verlauf11.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf11.Text = " "
        Me.Verlauf11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf12
        '
        Me.Verlauf12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf12.ForeColor = System.Drawing.Color.Black
        Me.Verlauf12.Image = CType(resources.GetObject("Verlauf12.Image"), System.Drawing.Image)
        Me.Verlauf12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf12.Name = "Verlauf12"
        Me.Verlauf12.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf12.Text = " "
        Me.Verlauf12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf13
        '
        Me.Verlauf13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf13.ForeColor = System.Drawing.Color.Black
        Me.Verlauf13.Image = CType(resources.GetObject("Verlauf13.Image"), System.Drawing.Image)
        Me.Verlauf13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf13.Name = "Verlauf13"
        Me.Verlauf13.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf13.Text = " "
        Me.Verlauf13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf14
        '
        Me.Verlauf14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf14.ForeColor = System.Drawing.Color.Black
        Me.Verlauf14.Image = CType(resources.GetObject("Verlauf14.Image"), System.Drawing.Image)
        Me.Verlauf14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf14.Name = "Verlauf14"
        Me.Verlauf14.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf14.Text = " "
        Me.Verlauf14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf15
        '
        Me.Verlauf15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf15.ForeColor = System.Drawing.Color.Black
        Me.Verlauf15.Image = CType(resources.GetObject("Verlauf15.Image"), System.Drawing.Image)
        Me.Verlauf15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf15.Name = "Verlauf15"
        Me.Verlauf15.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf15.Text = " "
        Me.Verlauf15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf16
        '
        Me.Verlauf16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf16.ForeColor = System.Drawing.Color.Black
        Me.Verlauf16.Image = CType(resources.GetObject("Verlauf16.Image"), System.Drawing.Image)
        Me.Verlauf16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf16.Name = "Verlauf16"
        Me.Verlauf16.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf16.Text = " "
        Me.Verlauf16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf17
        '
        Me.Verlauf17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf17.ForeColor = System.Drawing.Color.Black
        Me.Verlauf17.Image = CType(resources.GetObject("Verlauf17.Image"), System.Drawing.Image)
        Me.Verlauf17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf17.Name = "Verlauf17"
        Me.Verlauf17.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf17.Text = " "
        Me.Verlauf17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf18
        '
        Me.Verlauf18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf18.ForeColor = System.Drawing.Color.Black
        Me.Verlauf18.Image = CType(resources.GetObject("Verlauf18.Image"), System.Drawing.Image)
        Me.Verlauf18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf18.Name = "Verlauf18"
        Me.Verlauf18.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf18.Text = " "
        Me.Verlauf18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Verlauf19
        '
        Me.Verlauf19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Verlauf19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Verlauf19.ForeColor = System.Drawing.Color.Black
        Me.Verlauf19.Image = CType(resources.GetObject("Verlauf19.Image"), System.Drawing.Image)
        Me.Verlauf19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Verlauf19.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.Verlauf19.Name = "Verlauf19"
        Me.Verlauf19.Size = New System.Drawing.Size(236, 17)
        Me.Verlauf19.Text = " "
        Me.Verlauf19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton39
        '
        Me.ToolStripButton39.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ToolStripButton39.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton39.Image = CType(resources.GetObject("ToolStripButton39.Image"), System.Drawing.Image)
        Me.ToolStripButton39.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton39.Margin = New System.Windows.Forms.Padding(0, 1, 0, 12)
        Me.ToolStripButton39.Name = "ToolStripButton39"
        Me.ToolStripButton39.Size = New System.Drawing.Size(236, 17)
        Me.ToolStripButton39.Text = "&Verlauf leeren"
        Me.ToolStripButton39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(1449, 599)
        Me.Controls.Add(Me.VerlaufMenu)
        Me.Controls.Add(Me.ViewMenu)
        Me.Controls.Add(Me.FavMenu)
        Me.Controls.Add(Me.SearchMenu)
        Me.Controls.Add(Me.NavContainer)
        Me.Controls.Add(Me.DragDropMenu)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.Line10)
        Me.Controls.Add(Me.kategSelector)
        Me.Controls.Add(Me.Dateisystem)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Dateifenster2)
        Me.Controls.Add(Me.Line2)
        Me.Controls.Add(Me.Mover_L)
        Me.Controls.Add(Me.Line4)
        Me.Controls.Add(Me.leftContainer)
        Me.Controls.Add(Me.rightContainer)
        Me.Controls.Add(Me.Line9)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Nav)
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.Mover_T)
        Me.Controls.Add(Me.Tastenbelegung)
        Me.Controls.Add(Me.Mover_B)
        Me.Controls.Add(Me.Mover_R)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip2
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Operation Center x64 Professional"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Dateisystem.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Dateifenster1.ResumeLayout(False)
        Me.Dateifenster1.PerformLayout()
        CType(Me.posOrg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip6.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Vorschau.ResumeLayout(False)
        Me.Vorschau.PerformLayout()
        Me.suchContainer.ResumeLayout(False)
        Me.suchContainer.PerformLayout()
        Me.Panel27.ResumeLayout(False)
        CType(Me.wavePanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondMonitorSymbolDisplay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Nav.ResumeLayout(False)
        Me.windowPanel.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.monitorOffField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rightContainer.ResumeLayout(False)
        CType(Me.Line5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Dateifenster2.ResumeLayout(False)
        Me.Dateifenster2.PerformLayout()
        CType(Me.Line6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.NavContainer.ResumeLayout(False)
        Me.NavContainer.PerformLayout()
        Me.networkNoticePanel.ResumeLayout(False)
        Me.networkNoticePanel.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.ToolStrip8.ResumeLayout(False)
        Me.ToolStrip8.PerformLayout()
        Me.DragDropMenu.ResumeLayout(False)
        Me.DragDropMenu.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ToolStrip5.ResumeLayout(False)
        Me.ToolStrip5.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.FavMenu.ResumeLayout(False)
        Me.FavMenu.PerformLayout()
        Me.ToolStrip12.ResumeLayout(False)
        Me.ToolStrip12.PerformLayout()
        Me.Tastenbelegung.ResumeLayout(False)
        CType(Me.Line4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ViewMenu.ResumeLayout(False)
        Me.ViewMenu.PerformLayout()
        Me.ToolStrip9.ResumeLayout(False)
        Me.ToolStrip9.PerformLayout()
        Me.SearchMenu.ResumeLayout(False)
        Me.SearchMenu.PerformLayout()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.kategSelector.ResumeLayout(False)
        CType(Me.kategCyan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategYellow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.kategRed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Header.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.windowPanel0.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThreeD6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_T.ResumeLayout(False)
        Me.Mover_TR.ResumeLayout(False)
        CType(Me.Mover_TRb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TL.ResumeLayout(False)
        CType(Me.Mover_TLb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Tb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_L.ResumeLayout(False)
        Me.Mover_BL2.ResumeLayout(False)
        CType(Me.Mover_BL2b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TL2.ResumeLayout(False)
        CType(Me.Mover_TL2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Lb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_R.ResumeLayout(False)
        Me.Mover_BR2.ResumeLayout(False)
        CType(Me.Mover_BR2b, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_TR2.ResumeLayout(False)
        CType(Me.Mover_TR2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Rb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_B.ResumeLayout(False)
        Me.Mover_BL.ResumeLayout(False)
        CType(Me.Mover_BLb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Mover_BR.ResumeLayout(False)
        CType(Me.Mover_BRb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mover_Bb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.leftContainer.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ContextMenuStrip7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ContextMenuStrip8.ResumeLayout(False)
        CType(Me.Line9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.VerlaufMenu.ResumeLayout(False)
        Me.VerlaufMenu.PerformLayout()
        Me.ToolStrip6.ResumeLayout(False)
        Me.ToolStrip6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
