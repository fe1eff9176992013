Partial Class Form1
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        '
        'Dateifenster1
        '
        Me.Dateifenster1.Padding = New System.Windows.Forms.Padding(10, 9, 10, 11)
        Me.Dateifenster1.Size = New System.Drawing.Size(216, 489)
        Me.Dateifenster1.TabIndex = 2
        '
        'Line3
        '
        Me.Line3.Location = New System.Drawing.Point(0, 0)
        Me.Line3.Name = "Line3"
        Me.Line3.Size = New System.Drawing.Size(1, 10000)
        Me.Line3.TabIndex = 51
        '
        'posOrg
        '
        Me.posOrg.Location = New System.Drawing.Point(14, 59)
        Me.posOrg.Name = "posOrg"
        Me.posOrg.Size = New System.Drawing.Size(100, 50)
        Me.posOrg.TabIndex = 44
        Me.posOrg.TabStop = False
        Me.posOrg.Visible = False
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader12})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip6
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelEdit = True
        Me.ListView1.Location = New System.Drawing.Point(10, 55)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(196, 401)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Größe"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Typ"
        Me.ColumnHeader3.Width = 130
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Zuletzt geändert"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Beschreibung"
        Me.ColumnHeader16.Width = 0
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = ""
        Me.ColumnHeader17.Width = 0
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = ""
        Me.ColumnHeader18.Width = 0
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = ""
        Me.ColumnHeader12.Width = 0
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenmitToolStripMenuItem, Me.ÖffnenUndParameterÜbergebenToolStripMenuItem, Me.EntpackenToolStripMenuItem, Me.ToolStripMenuItem13, Me.KopierenToolStripMenuItem, Me.VerschiebenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.ToolStripMenuItem12, Me.AttributeÄndernToolStripMenuItem1, Me.DuplizierenToolStripMenuItem, Me.SicherLöschenToolStripMenuItem1, Me.InZIPArchivPackenToolStripMenuItem1, Me.ToolStripMenuItem22, Me.NeuToolStripMenuItem2, Me.BearbeitenToolStripMenuItem1, Me.ToolStripMenuItem23, Me.PluginK1ToolStripMenuItem, Me.PluginK2ToolStripMenuItem, Me.PluginK3ToolStripMenuItem, Me.PluginK4ToolStripMenuItem, Me.PluginK5ToolStripMenuItem})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip6"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(262, 446)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'ÖffnenmitToolStripMenuItem
        '
        Me.ÖffnenmitToolStripMenuItem.Name = "ÖffnenmitToolStripMenuItem"
        Me.ÖffnenmitToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenmitToolStripMenuItem.Text = "Öffnen &mit..."
        '
        'ÖffnenUndParameterÜbergebenToolStripMenuItem
        '
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Name = "ÖffnenUndParameterÜbergebenToolStripMenuItem"
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Öffnen und &Parameter übergeben..."
        '
        'EntpackenToolStripMenuItem
        '
        Me.EntpackenToolStripMenuItem.Name = "EntpackenToolStripMenuItem"
        Me.EntpackenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.EntpackenToolStripMenuItem.Text = "E&xtrahieren..."
        Me.EntpackenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(258, 6)
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'VerschiebenToolStripMenuItem
        '
        Me.VerschiebenToolStripMenuItem.Name = "VerschiebenToolStripMenuItem"
        Me.VerschiebenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.VerschiebenToolStripMenuItem.Text = "&Verschieben..."
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(258, 6)
        '
        'AttributeÄndernToolStripMenuItem1
        '
        Me.AttributeÄndernToolStripMenuItem1.Name = "AttributeÄndernToolStripMenuItem1"
        Me.AttributeÄndernToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.AttributeÄndernToolStripMenuItem1.Text = "&Attribute ändern..."
        '
        'DuplizierenToolStripMenuItem
        '
        Me.DuplizierenToolStripMenuItem.Name = "DuplizierenToolStripMenuItem"
        Me.DuplizierenToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.DuplizierenToolStripMenuItem.Text = "&Duplizieren"
        '
        'SicherLöschenToolStripMenuItem1
        '
        Me.SicherLöschenToolStripMenuItem1.Name = "SicherLöschenToolStripMenuItem1"
        Me.SicherLöschenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.SicherLöschenToolStripMenuItem1.Text = "&Sicher löschen..."
        '
        'InZIPArchivPackenToolStripMenuItem1
        '
        Me.InZIPArchivPackenToolStripMenuItem1.Name = "InZIPArchivPackenToolStripMenuItem1"
        Me.InZIPArchivPackenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.InZIPArchivPackenToolStripMenuItem1.Text = "In &ZIP-Archiv packen..."
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(258, 6)
        '
        'NeuToolStripMenuItem2
        '
        Me.NeuToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem1, Me.DateiMitEditorToolStripMenuItem1, Me.ZIPArchivToolStripMenuItem1})
        Me.NeuToolStripMenuItem2.Name = "NeuToolStripMenuItem2"
        Me.NeuToolStripMenuItem2.Size = New System.Drawing.Size(261, 22)
        Me.NeuToolStripMenuItem2.Text = "&Neu"
        '
        'OrdnerToolStripMenuItem1
        '
        Me.OrdnerToolStripMenuItem1.Name = "OrdnerToolStripMenuItem1"
        Me.OrdnerToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.OrdnerToolStripMenuItem1.Text = "&Ordner..."
        '
        'DateiMitEditorToolStripMenuItem1
        '
        Me.DateiMitEditorToolStripMenuItem1.Name = "DateiMitEditorToolStripMenuItem1"
        Me.DateiMitEditorToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.DateiMitEditorToolStripMenuItem1.Text = "&Datei mit Editor"
        '
        'ZIPArchivToolStripMenuItem1
        '
        Me.ZIPArchivToolStripMenuItem1.Name = "ZIPArchivToolStripMenuItem1"
        Me.ZIPArchivToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ZIPArchivToolStripMenuItem1.Text = "&ZIP-Archiv"
        '
        'BearbeitenToolStripMenuItem1
        '
        Me.BearbeitenToolStripMenuItem1.Name = "BearbeitenToolStripMenuItem1"
        Me.BearbeitenToolStripMenuItem1.Size = New System.Drawing.Size(261, 22)
        Me.BearbeitenToolStripMenuItem1.Text = "&Bearbeiten"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(258, 6)
        Me.ToolStripMenuItem23.Visible = False
        '
        'PluginK1ToolStripMenuItem
        '
        Me.PluginK1ToolStripMenuItem.Name = "PluginK1ToolStripMenuItem"
        Me.PluginK1ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK1ToolStripMenuItem.Text = "PluginK1"
        Me.PluginK1ToolStripMenuItem.Visible = False
        '
        'PluginK2ToolStripMenuItem
        '
        Me.PluginK2ToolStripMenuItem.Name = "PluginK2ToolStripMenuItem"
        Me.PluginK2ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK2ToolStripMenuItem.Text = "PluginK2"
        Me.PluginK2ToolStripMenuItem.Visible = False
        '
        'PluginK3ToolStripMenuItem
        '
        Me.PluginK3ToolStripMenuItem.Name = "PluginK3ToolStripMenuItem"
        Me.PluginK3ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK3ToolStripMenuItem.Text = "PluginK3"
        Me.PluginK3ToolStripMenuItem.Visible = False
        '
        'PluginK4ToolStripMenuItem
        '
        Me.PluginK4ToolStripMenuItem.Name = "PluginK4ToolStripMenuItem"
        Me.PluginK4ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK4ToolStripMenuItem.Text = "PluginK4"
        Me.PluginK4ToolStripMenuItem.Visible = False
        '
        'PluginK5ToolStripMenuItem
        '
        Me.PluginK5ToolStripMenuItem.Name = "PluginK5ToolStripMenuItem"
        Me.PluginK5ToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.PluginK5ToolStripMenuItem.Text = "PluginK5"
        Me.PluginK5ToolStripMenuItem.Visible = False
        '
        'Header_Buffer_1
        '
        Me.Header_Buffer_1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header_Buffer_1.Location = New System.Drawing.Point(10, 51)
        Me.Header_Buffer_1.Name = "Header_Buffer_1"
        Me.Header_Buffer_1.Size = New System.Drawing.Size(196, 4)
        Me.Header_Buffer_1.TabIndex = 4
        '
        'HeaderTitle1
        '
        Me.HeaderTitle1.AutoEllipsis = True
        Me.HeaderTitle1.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitle1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.HeaderTitle1.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderTitle1.ForeColor = System.Drawing.Color.White
        Me.HeaderTitle1.Location = New System.Drawing.Point(10, 31)
        Me.HeaderTitle1.Name = "HeaderTitle1"
        Me.HeaderTitle1.Padding = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.HeaderTitle1.Size = New System.Drawing.Size(196, 20)
        Me.HeaderTitle1.TabIndex = 3
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfadInZwischenablageKopierenToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(249, 26)
        '
        'PfadInZwischenablageKopierenToolStripMenuItem
        '
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Name = "PfadInZwischenablageKopierenToolStripMenuItem"
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.PfadInZwischenablageKopierenToolStripMenuItem.Text = "&Pfad in Zwischenablage kopieren"
        '
        'Status1
        '
        Me.Status1.AutoSize = True
        Me.Status1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Status1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status1.ForeColor = System.Drawing.Color.Black
        Me.Status1.Location = New System.Drawing.Point(10, 456)
        Me.Status1.MaximumSize = New System.Drawing.Size(0, 28)
        Me.Status1.Name = "Status1"
        Me.Status1.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.Status1.Size = New System.Drawing.Size(0, 22)
        Me.Status1.TabIndex = 6
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.nav1E)
        Me.Panel14.Controls.Add(Me.nav1D)
        Me.Panel14.Controls.Add(Me.Tab1b)
        Me.Panel14.Controls.Add(Me.Tab1)
        Me.Panel14.Controls.Add(Me.nav1C)
        Me.Panel14.Controls.Add(Me.nav1B)
        Me.Panel14.Controls.Add(Me.nav1A)
        Me.Panel14.Controls.Add(Me.nav1F)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel14.Location = New System.Drawing.Point(10, 9)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(196, 22)
        Me.Panel14.TabIndex = 8
        '
        'nav1E
        '
        Me.nav1E.AutoSize = True
        Me.nav1E.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1E.ForeColor = System.Drawing.Color.Black
        Me.nav1E.Location = New System.Drawing.Point(113, 4)
        Me.nav1E.Name = "nav1E"
        Me.nav1E.Size = New System.Drawing.Size(21, 13)
        Me.nav1E.TabIndex = 13
        Me.nav1E.Text = "E:\"
        '
        'nav1D
        '
        Me.nav1D.AutoSize = True
        Me.nav1D.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1D.ForeColor = System.Drawing.Color.Black
        Me.nav1D.Location = New System.Drawing.Point(85, 4)
        Me.nav1D.Name = "nav1D"
        Me.nav1D.Size = New System.Drawing.Size(21, 13)
        Me.nav1D.TabIndex = 12
        Me.nav1D.Text = "E:\"
        '
        'Tab1b
        '
        Me.Tab1b.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Tab1b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab1b.Location = New System.Drawing.Point(287, 2)
        Me.Tab1b.Name = "Tab1b"
        Me.Tab1b.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab1b.Size = New System.Drawing.Size(50, 28)
        Me.Tab1b.TabIndex = 11
        Me.Tab1b.Text = "Tab 2"
        Me.Tab1b.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Tab1b.Visible = False
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TabschließenToolStripMenuItem})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(147, 26)
        '
        'TabschließenToolStripMenuItem
        '
        Me.TabschließenToolStripMenuItem.Name = "TabschließenToolStripMenuItem"
        Me.TabschließenToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.TabschließenToolStripMenuItem.Text = "Tab &schließen"
        '
        'Tab1
        '
        Me.Tab1.ContextMenuStrip = Me.ContextMenuStrip4
        Me.Tab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Tab1.Location = New System.Drawing.Point(248, 2)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Padding = New System.Windows.Forms.Padding(4)
        Me.Tab1.Size = New System.Drawing.Size(50, 28)
        Me.Tab1.TabIndex = 10
        Me.Tab1.Text = "Tab +"
        Me.Tab1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nav1C
        '
        Me.nav1C.AutoSize = True
        Me.nav1C.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1C.ForeColor = System.Drawing.Color.Black
        Me.nav1C.Location = New System.Drawing.Point(57, 4)
        Me.nav1C.Name = "nav1C"
        Me.nav1C.Size = New System.Drawing.Size(21, 13)
        Me.nav1C.TabIndex = 9
        Me.nav1C.Text = "E:\"
        '
        'nav1B
        '
        Me.nav1B.AutoSize = True
        Me.nav1B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1B.ForeColor = System.Drawing.Color.Black
        Me.nav1B.Location = New System.Drawing.Point(28, 4)
        Me.nav1B.Name = "nav1B"
        Me.nav1B.Size = New System.Drawing.Size(22, 13)
        Me.nav1B.TabIndex = 8
        Me.nav1B.Text = "D:\"
        '
        'nav1A
        '
        Me.nav1A.AutoSize = True
        Me.nav1A.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1A.ForeColor = System.Drawing.Color.Black
        Me.nav1A.Location = New System.Drawing.Point(1, 4)
        Me.nav1A.Name = "nav1A"
        Me.nav1A.Size = New System.Drawing.Size(22, 13)
        Me.nav1A.TabIndex = 7
        Me.nav1A.Text = "C:\"
        '
        'nav1F
        '
        Me.nav1F.AutoSize = True
        Me.nav1F.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nav1F.ForeColor = System.Drawing.Color.Black
        Me.nav1F.Location = New System.Drawing.Point(154, 4)
        Me.nav1F.Name = "nav1F"
        Me.nav1F.Padding = New System.Windows.Forms.Padding(0, 0, 0, 10)
        Me.nav1F.Size = New System.Drawing.Size(92, 23)
        Me.nav1F.TabIndex = 6
        Me.nav1F.Text = "Weitere Optionen"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Controls.Add(Me.Line8)
        Me.Panel5.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 489)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(216, 10)
        Me.Panel5.TabIndex = 6
        Me.Panel5.Visible = False
        '
        'Line8
        '
        Me.Line8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Line8.Location = New System.Drawing.Point(0, 0)
        Me.Line8.Name = "Line8"
        Me.Line8.Size = New System.Drawing.Size(1, 10)
        Me.Line8.TabIndex = 52
        '
        'Vorschau
        '
        Me.Vorschau.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Vorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Vorschau.Controls.Add(Me.Line14)
        Me.Vorschau.Controls.Add(Me.Line13)
        Me.Vorschau.Controls.Add(Me.Line12)
        Me.Vorschau.Controls.Add(Me.Line11)
        Me.Vorschau.Controls.Add(Me.suchContainer)
        Me.Vorschau.Controls.Add(Me.Panel27)
        Me.Vorschau.Controls.Add(Me.Panel9)
        Me.Vorschau.Controls.Add(Me.editDescrLabel)
        Me.Vorschau.Controls.Add(Me.Label8)
        Me.Vorschau.Controls.Add(Me.Label1)
        Me.Vorschau.Dock = System.Windows.Forms.DockStyle.Top
        Me.Vorschau.Location = New System.Drawing.Point(8, 31)
        Me.Vorschau.Margin = New System.Windows.Forms.Padding(2)
        Me.Vorschau.Name = "Vorschau"
        Me.Vorschau.Size = New System.Drawing.Size(304, 364)
        Me.Vorschau.TabIndex = 9
        '
        'Line14
        '
        Me.Line14.Location = New System.Drawing.Point(10, 0)
        Me.Line14.Name = "Line14"
        Me.Line14.Size = New System.Drawing.Size(1, 9000)
        Me.Line14.TabIndex = 13
        Me.Line14.Visible = False
        '
        'Line13
        '
        Me.Line13.Location = New System.Drawing.Point(0, 0)
        Me.Line13.Name = "Line13"
        Me.Line13.Size = New System.Drawing.Size(1, 9000)
        Me.Line13.TabIndex = 12
        '
        'Line12
        '
        Me.Line12.Location = New System.Drawing.Point(0, 0)
        Me.Line12.Name = "Line12"
        Me.Line12.Size = New System.Drawing.Size(9000, 1)
        Me.Line12.TabIndex = 11
        '
        'Line11
        '
        Me.Line11.Location = New System.Drawing.Point(0, 0)
        Me.Line11.Name = "Line11"
        Me.Line11.Size = New System.Drawing.Size(9000, 1)
        Me.Line11.TabIndex = 10
        '
        'suchContainer
        '
        Me.suchContainer.BackColor = System.Drawing.Color.White
        Me.suchContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.suchContainer.Controls.Add(Me.LinkLabel8)
        Me.suchContainer.Controls.Add(Me.LinkLabel7)
        Me.suchContainer.Controls.Add(Me.CheckBox1)
        Me.suchContainer.Controls.Add(Me.TextBox1)
        Me.suchContainer.Controls.Add(Me.Label10)
        Me.suchContainer.Location = New System.Drawing.Point(46, 192)
        Me.suchContainer.Name = "suchContainer"
        Me.suchContainer.Size = New System.Drawing.Size(280, 90)
        Me.suchContainer.TabIndex = 6
        Me.suchContainer.Visible = False
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel8.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel8.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel8.Location = New System.Drawing.Point(63, 66)
        Me.LinkLabel8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(54, 13)
        Me.LinkLabel8.TabIndex = 4
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Schließen"
        Me.LinkLabel8.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.LinkLabel7.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel7.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LinkLabel7.Location = New System.Drawing.Point(4, 66)
        Me.LinkLabel7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(44, 13)
        Me.LinkLabel7.TabIndex = 3
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Suchen"
        Me.LinkLabel7.VisitedLinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(14, 35)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Groß- und Kleinschreibung beachten"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(81, 9)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(183, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Suchbegriff:"
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Transparent
        Me.Panel27.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel27.Controls.Add(Me.wavePanel)
        Me.Panel27.Controls.Add(Me.SecondMonitorSymbolDisplay)
        Me.Panel27.Controls.Add(Me.sizeNotice)
        Me.Panel27.Controls.Add(Me.DataGridView1)
        Me.Panel27.Controls.Add(Me.RichTextBox1)
        Me.Panel27.Controls.Add(Me.PictureBox1)
        Me.Panel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel27.Location = New System.Drawing.Point(0, 94)
        Me.Panel27.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Padding = New System.Windows.Forms.Padding(16, 14, 16, 14)
        Me.Panel27.Size = New System.Drawing.Size(304, 230)
        Me.Panel27.TabIndex = 5
        '
        'wavePanel
        '
        Me.wavePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wavePanel.Image = CType(resources.GetObject("wavePanel.Image"), System.Drawing.Image)
        Me.wavePanel.Location = New System.Drawing.Point(16, 14)
        Me.wavePanel.Name = "wavePanel"
        Me.wavePanel.Size = New System.Drawing.Size(272, 202)
        Me.wavePanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.wavePanel.TabIndex = 7
        Me.wavePanel.TabStop = False
        Me.wavePanel.Visible = False
        '
        'SecondMonitorSymbolDisplay
        '
        Me.SecondMonitorSymbolDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondMonitorSymbolDisplay.Location = New System.Drawing.Point(16, 14)
        Me.SecondMonitorSymbolDisplay.Name = "SecondMonitorSymbolDisplay"
        Me.SecondMonitorSymbolDisplay.Size = New System.Drawing.Size(272, 202)
        Me.SecondMonitorSymbolDisplay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SecondMonitorSymbolDisplay.TabIndex = 6
        Me.SecondMonitorSymbolDisplay.TabStop = False
        '
        'sizeNotice
        '
        Me.sizeNotice.BackColor = System.Drawing.Color.Transparent
        Me.sizeNotice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sizeNotice.ForeColor = System.Drawing.Color.White
        Me.sizeNotice.Location = New System.Drawing.Point(16, 15)
        Me.sizeNotice.Name = "sizeNotice"
        Me.sizeNotice.Size = New System.Drawing.Size(230, 64)
        Me.sizeNotice.TabIndex = 5
        Me.sizeNotice.Text = "Dateien, die größer als 10 MB sind, werden nicht als Vorschau angezeigt. Klicken " &
    "Sie auf diesen Hinweis, wenn Sie diese Einstellung jetzt deaktivieren möchten."
        Me.sizeNotice.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.Location = New System.Drawing.Point(16, 14)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(272, 202)
        Me.DataGridView1.TabIndex = 4
        Me.DataGridView1.TabStop = False
        Me.DataGridView1.Visible = False
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.HeaderText = "Column2"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.ForeColor = System.Drawing.Color.Black
        Me.RichTextBox1.HideSelection = False
        Me.RichTextBox1.Location = New System.Drawing.Point(16, 14)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(272, 202)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(16, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(272, 202)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel9.Controls.Add(Me.qTaskSel1)
        Me.Panel9.Controls.Add(Me.qTaskSel0)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 324)
        Me.Panel9.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Padding = New System.Windows.Forms.Padding(16, 10, 16, 0)
        Me.Panel9.Size = New System.Drawing.Size(304, 40)
        Me.Panel9.TabIndex = 2
        '
        'qTaskSel1
        '
        Me.qTaskSel1.AutoSize = True
        Me.qTaskSel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.qTaskSel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qTaskSel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.qTaskSel1.Location = New System.Drawing.Point(163, 11)
        Me.qTaskSel1.Name = "qTaskSel1"
        Me.qTaskSel1.Size = New System.Drawing.Size(44, 14)
        Me.qTaskSel1.TabIndex = 7
        Me.qTaskSel1.Text = "Suchen"
        '
        'qTaskSel0
        '
        Me.qTaskSel0.AutoSize = True
        Me.qTaskSel0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.qTaskSel0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qTaskSel0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.qTaskSel0.Location = New System.Drawing.Point(12, 11)
        Me.qTaskSel0.Name = "qTaskSel0"
        Me.qTaskSel0.Size = New System.Drawing.Size(143, 14)
        Me.qTaskSel0.TabIndex = 6
        Me.qTaskSel0.Text = "In Zwischenablage kopieren"
        '
        'editDescrLabel
        '
        Me.editDescrLabel.AutoSize = True
        Me.editDescrLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.editDescrLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.editDescrLabel.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.editDescrLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.editDescrLabel.Location = New System.Drawing.Point(0, 68)
        Me.editDescrLabel.Name = "editDescrLabel"
        Me.editDescrLabel.Padding = New System.Windows.Forms.Padding(12, 0, 0, 12)
        Me.editDescrLabel.Size = New System.Drawing.Size(140, 26)
        Me.editDescrLabel.TabIndex = 9
        Me.editDescrLabel.Text = "Beschreibung bearbeiten"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(0, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(12, 0, 0, 4)
        Me.Label8.Size = New System.Drawing.Size(43, 18)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "#Info"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(9, 14, 0, 12)
        Me.Label1.Size = New System.Drawing.Size(202, 50)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Nichts ausgewählt"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Nav
        '
        Me.Nav.BackColor = System.Drawing.SystemColors.Control
        Me.Nav.Controls.Add(Me.windowPanel)
        Me.Nav.Controls.Add(Me.showMenuBar)
        Me.Nav.Controls.Add(Me.Panel4)
        Me.Nav.Controls.Add(Me.Label4)
        Me.Nav.Dock = System.Windows.Forms.DockStyle.Top
        Me.Nav.Location = New System.Drawing.Point(0, 32)
        Me.Nav.Margin = New System.Windows.Forms.Padding(2)
        Me.Nav.Name = "Nav"
        Me.Nav.Size = New System.Drawing.Size(1447, 38)
        Me.Nav.TabIndex = 17
        '
        'windowPanel
        '
        Me.windowPanel.BackColor = System.Drawing.Color.Transparent
        Me.windowPanel.Controls.Add(Me.PictureBox4)
        Me.windowPanel.Controls.Add(Me.PictureBox7)
        Me.windowPanel.Controls.Add(Me.PictureBox6)
        Me.windowPanel.Location = New System.Drawing.Point(1328, 10)
        Me.windowPanel.Name = "windowPanel"
        Me.windowPanel.Size = New System.Drawing.Size(80, 18)
        Me.windowPanel.TabIndex = 60
        Me.windowPanel.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(57, 1)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(27, 1)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 1
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(18, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 0
        Me.PictureBox6.TabStop = False
        '
        'showMenuBar
        '
        Me.showMenuBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.showMenuBar.Location = New System.Drawing.Point(1, 0)
        Me.showMenuBar.Name = "showMenuBar"
        Me.showMenuBar.Size = New System.Drawing.Size(10, 38)
        Me.showMenuBar.TabIndex = 61
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.monitorOffField)
        Me.Panel4.Controls.Add(Me.Jahreszahl)
        Me.Panel4.Controls.Add(Me.ToolStrip1)
        Me.Panel4.Location = New System.Drawing.Point(14, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(10000, 38)
        Me.Panel4.TabIndex = 19
        '
        'monitorOffField
        '
        Me.monitorOffField.BackColor = System.Drawing.Color.Transparent
        Me.monitorOffField.Location = New System.Drawing.Point(1296, 0)
        Me.monitorOffField.Name = "monitorOffField"
        Me.monitorOffField.Size = New System.Drawing.Size(32, 8)
        Me.monitorOffField.TabIndex = 68
        Me.monitorOffField.TabStop = False
        Me.monitorOffField.Visible = False
        '
        'Jahreszahl
        '
        Me.Jahreszahl.AutoSize = True
        Me.Jahreszahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Jahreszahl.ForeColor = System.Drawing.Color.Gray
        Me.Jahreszahl.Location = New System.Drawing.Point(1300, 4)
        Me.Jahreszahl.Name = "Jahreszahl"
        Me.Jahreszahl.Size = New System.Drawing.Size(79, 33)
        Me.Jahreszahl.TabIndex = 66
        Me.Jahreszahl.Text = "2018"
        Me.Jahreszahl.Visible = False
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(1, 38)
        Me.Label4.TabIndex = 17
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rightContainer
        '
        Me.rightContainer.BackColor = System.Drawing.Color.Black
        Me.rightContainer.Controls.Add(Me.Line5)
        Me.rightContainer.Controls.Add(Me.Panel11)
        Me.rightContainer.Controls.Add(Me.Vorschau)
        Me.rightContainer.Controls.Add(Me.Panel2)
        Me.rightContainer.Controls.Add(Me.Panel12)
        Me.rightContainer.Dock = System.Windows.Forms.DockStyle.Right
        Me.rightContainer.Location = New System.Drawing.Point(1125, 71)
        Me.rightContainer.Name = "rightContainer"
        Me.rightContainer.Padding = New System.Windows.Forms.Padding(0, 31, 1, 0)
        Me.rightContainer.Size = New System.Drawing.Size(321, 500)
        Me.rightContainer.TabIndex = 18
        '
        'Line5
        '
        Me.Line5.BackColor = System.Drawing.Color.White
        Me.Line5.Location = New System.Drawing.Point(349, 0)
        Me.Line5.Name = "Line5"
        Me.Line5.Size = New System.Drawing.Size(1, 10000)
        Me.Line5.TabIndex = 19
        Me.Line5.TabStop = False
        Me.Line5.Visible = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.taskSel4)
        Me.Panel11.Controls.Add(Me.taskSel3)
        Me.Panel11.Controls.Add(Me.taskSel2)
        Me.Panel11.Controls.Add(Me.taskSel1)
        Me.Panel11.Controls.Add(Me.taskSel0)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(8, 395)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(304, 168)
        Me.Panel11.TabIndex = 17
        '
        'taskSel4
        '
        Me.taskSel4.AutoSize = True
        Me.taskSel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.taskSel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskSel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.taskSel4.Location = New System.Drawing.Point(12, 98)
        Me.taskSel4.Name = "taskSel4"
        Me.taskSel4.Size = New System.Drawing.Size(0, 14)
        Me.taskSel4.TabIndex = 9
        '
        'taskSel3
        '
        Me.taskSel3.AutoSize = True
        Me.taskSel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.taskSel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskSel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.taskSel3.Location = New System.Drawing.Point(12, 71)
        Me.taskSel3.Name = "taskSel3"
        Me.taskSel3.Size = New System.Drawing.Size(0, 14)
        Me.taskSel3.TabIndex = 8
        '
        'taskSel2
        '
        Me.taskSel2.AutoSize = True
        Me.taskSel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.taskSel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskSel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.taskSel2.Location = New System.Drawing.Point(12, 52)
        Me.taskSel2.Name = "taskSel2"
        Me.taskSel2.Size = New System.Drawing.Size(0, 14)
        Me.taskSel2.TabIndex = 7
        '
        'taskSel1
        '
        Me.taskSel1.AutoSize = True
        Me.taskSel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.taskSel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskSel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.taskSel1.Location = New System.Drawing.Point(12, 33)
        Me.taskSel1.Name = "taskSel1"
        Me.taskSel1.Size = New System.Drawing.Size(0, 14)
        Me.taskSel1.TabIndex = 6
        '
        'taskSel0
        '
        Me.taskSel0.AutoSize = True
        Me.taskSel0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.taskSel0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.taskSel0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.taskSel0.Location = New System.Drawing.Point(12, 14)
        Me.taskSel0.Name = "taskSel0"
        Me.taskSel0.Size = New System.Drawing.Size(0, 14)
        Me.taskSel0.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(8, 469)
        Me.Panel2.TabIndex = 15
        '
        'Panel12
        '
        Me.Panel12.Cursor = System.Windows.Forms.Cursors.SizeWE
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel12.Location = New System.Drawing.Point(312, 31)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(8, 469)
        Me.Panel12.TabIndex = 20
        Me.Panel12.Visible = False
        '
        'Dateifenster2
        '
        Me.Dateifenster2.BackColor = System.Drawing.Color.White
        Me.Dateifenster2.Controls.Add(Me.Line7)
        Me.Dateifenster2.Controls.Add(Me.Line6)
        Me.Dateifenster2.Controls.Add(Me.ListView2)
        Me.Dateifenster2.Controls.Add(Me.Header_Buffer_2)
        Me.Dateifenster2.Controls.Add(Me.HeaderTitle2)
        Me.Dateifenster2.Controls.Add(Me.Status2)
        Me.Dateifenster2.Controls.Add(Me.Panel15)
        Me.Dateifenster2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Dateifenster2.ForeColor = System.Drawing.Color.White
        Me.Dateifenster2.Location = New System.Drawing.Point(448, 71)
        Me.Dateifenster2.Margin = New System.Windows.Forms.Padding(2)
        Me.Dateifenster2.Name = "Dateifenster2"
        Me.Dateifenster2.Padding = New System.Windows.Forms.Padding(10, 9, 10, 11)
        Me.Dateifenster2.Size = New System.Drawing.Size(676, 499)
        Me.Dateifenster2.TabIndex = 19
        '
        'Line7
        '
        Me.Line7.Location = New System.Drawing.Point(0, 0)
        Me.Line7.Name = "Line7"
        Me.Line7.Size = New System.Drawing.Size(1, 10000)
        Me.Line7.TabIndex = 53
        Me.Line7.Visible = False
        '
        'Line6
        '
        Me.Line6.Location = New System.Drawing.Point(0, 681)
        Me.Line6.Name = "Line6"
        Me.Line6.Size = New System.Drawing.Size(10000, 1)
        Me.Line6.TabIndex = 42
        Me.Line6.TabStop = False
        Me.Line6.Visible = False
        '
        'ListView2
        '
        Me.ListView2.AllowDrop = True
        Me.ListView2.BackColor = System.Drawing.Color.White
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader19, Me.ColumnHeader11})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip6
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.ForeColor = System.Drawing.Color.Black
        Me.ListView2.HideSelection = False
        Me.ListView2.LabelEdit = True
        Me.ListView2.Location = New System.Drawing.Point(10, 55)
        Me.ListView2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 2)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(656, 411)
        Me.ListView2.TabIndex = 1
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Name"
        Me.ColumnHeader5.Width = 180
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Größe"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 130
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Typ"
        Me.ColumnHeader9.Width = 130
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Zuletzt geändert"
        Me.ColumnHeader10.Width = 130
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Beschreibung"
        Me.ColumnHeader6.Width = 0
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = ""
        Me.ColumnHeader19.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = ""
        Me.ColumnHeader11.Width = 0
        '
        'Header_Buffer_2
        '
        Me.Header_Buffer_2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header_Buffer_2.Location = New System.Drawing.Point(10, 51)
        Me.Header_Buffer_2.Name = "Header_Buffer_2"
        Me.Header_Buffer_2.Size = New System.Drawing.Size(656, 4)
        Me.Header_Buffer_2.TabIndex = 5
        '
        'HeaderTitle2
        '
        Me.HeaderTitle2.AutoEllipsis = True
        Me.HeaderTitle2.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitle2.ContextMenuStrip = Me.ContextMenuStrip3
        Me.HeaderTitle2.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderTitle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderTitle2.ForeColor = System.Drawing.Color.White
        Me.HeaderTitle2.Location = New System.Drawing.Point(10, 31)
        Me.HeaderTitle2.Name = "HeaderTitle2"
        Me.HeaderTitle2.Padding = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.HeaderTitle2.Size = New System.Drawing.Size(656, 20)
        Me.HeaderTitle2.TabIndex = 4
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfadInZwischenablageKopierenToolStripMenuItem1})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(249, 26)
        '
        'PfadInZwischenablageKopierenToolStripMenuItem1
        '
        Me.PfadInZwischenablageKopierenToolStripMenuItem1.Name = "PfadInZwischenablageKopierenToolStripMenuItem1"
        Me.PfadInZwischenablageKopierenToolStripMenuItem1.Size = New System.Drawing.Size(248, 22)
    End Sub

End Class
