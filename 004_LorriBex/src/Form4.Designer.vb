<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form4))
        Me.Location = New System.Windows.Forms.Label()
        Me.Dateien = New System.Windows.Forms.ListBox()
        Me.Clear = New System.Windows.Forms.PictureBox()
        Me.Sammelkorb = New System.Windows.Forms.ListBox()
        Me.Thumbnails = New System.Windows.Forms.Label()
        Me.Sammelkorb_work = New System.Windows.Forms.ListBox()
        Me.tempField = New System.Windows.Forms.PictureBox()
        Me.Gold = New System.Windows.Forms.PictureBox()
        Me.p_copy = New System.Windows.Forms.PictureBox()
        Me.Sym_Ordner = New System.Windows.Forms.PictureBox()
        Me.Sym_Laufwerk = New System.Windows.Forms.PictureBox()
        Me.Sym_Desktop = New System.Windows.Forms.PictureBox()
        Me.Sym_Bilder = New System.Windows.Forms.PictureBox()
        Me.SortField = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ASCIIfield = New System.Windows.Forms.Label()
        Me.ASCIIfield_single = New System.Windows.Forms.Label()
        Me.bottomElementSize = New System.Windows.Forms.Panel()
        Me.DPIScrollbarMeasure = New System.Windows.Forms.PictureBox()
        Me.DPIKScrollbarMeasure = New System.Windows.Forms.PictureBox()
        Me.previewSecureDPI = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lang = New System.Windows.Forms.Label()
        Me.moveSym = New System.Windows.Forms.PictureBox()
        Me.copySym = New System.Windows.Forms.PictureBox()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.Layout_inv = New System.Windows.Forms.PictureBox()
        Me.wallpaperField = New System.Windows.Forms.PictureBox()
        Me.icon0_inv = New System.Windows.Forms.PictureBox()
        Me.icon1_inv = New System.Windows.Forms.PictureBox()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.fmaxCopy = New System.Windows.Forms.Label()
        Me.isOptical = New System.Windows.Forms.Label()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Gold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p_copy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym_Ordner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym_Laufwerk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym_Desktop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sym_Bilder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DPIScrollbarMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DPIKScrollbarMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moveSym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.copySym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wallpaperField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Location
        '
        Me.Location.AutoSize = True
        Me.Location.Location = New System.Drawing.Point(12, 13)
        Me.Location.Name = "Location"
        Me.Location.Size = New System.Drawing.Size(21, 13)
        Me.Location.TabIndex = 0
        Me.Location.Text = "c:\"
        '
        'Dateien
        '
        Me.Dateien.FormattingEnabled = True
        Me.Dateien.Location = New System.Drawing.Point(12, 41)
        Me.Dateien.Name = "Dateien"
        Me.Dateien.Size = New System.Drawing.Size(114, 69)
        Me.Dateien.Sorted = True
        Me.Dateien.TabIndex = 2
        '
        'Clear
        '
        Me.Clear.Image = CType(resources.GetObject("Clear.Image"), System.Drawing.Image)
        Me.Clear.Location = New System.Drawing.Point(324, 41)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(26, 21)
        Me.Clear.TabIndex = 3
        Me.Clear.TabStop = False
        '
        'Sammelkorb
        '
        Me.Sammelkorb.FormattingEnabled = True
        Me.Sammelkorb.Location = New System.Drawing.Point(132, 41)
        Me.Sammelkorb.Name = "Sammelkorb"
        Me.Sammelkorb.Size = New System.Drawing.Size(114, 69)
        Me.Sammelkorb.Sorted = True
        Me.Sammelkorb.TabIndex = 4
        '
        'Thumbnails
        '
        Me.Thumbnails.AutoSize = True
        Me.Thumbnails.Location = New System.Drawing.Point(321, 9)
        Me.Thumbnails.Name = "Thumbnails"
        Me.Thumbnails.Size = New System.Drawing.Size(21, 13)
        Me.Thumbnails.TabIndex = 526
        Me.Thumbnails.Text = "c:\"
        '
        'Sammelkorb_work
        '
        Me.Sammelkorb_work.FormattingEnabled = True
        Me.Sammelkorb_work.Location = New System.Drawing.Point(150, 114)
        Me.Sammelkorb_work.Name = "Sammelkorb_work"
        Me.Sammelkorb_work.Size = New System.Drawing.Size(114, 69)
        Me.Sammelkorb_work.Sorted = True
        Me.Sammelkorb_work.TabIndex = 528
        '
        'tempField
        '
        Me.tempField.Location = New System.Drawing.Point(11, 114)
        Me.tempField.Margin = New System.Windows.Forms.Padding(2)
        Me.tempField.Name = "tempField"
        Me.tempField.Size = New System.Drawing.Size(134, 130)
        Me.tempField.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.tempField.TabIndex = 529
        Me.tempField.TabStop = False
        '
        'Gold
        '
        Me.Gold.Image = CType(resources.GetObject("Gold.Image"), System.Drawing.Image)
        Me.Gold.Location = New System.Drawing.Point(357, 158)
        Me.Gold.Name = "Gold"
        Me.Gold.Size = New System.Drawing.Size(111, 99)
        Me.Gold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Gold.TabIndex = 531
        Me.Gold.TabStop = False
        '
        'p_copy
        '
        Me.p_copy.Location = New System.Drawing.Point(368, 41)
        Me.p_copy.Margin = New System.Windows.Forms.Padding(2)
        Me.p_copy.Name = "p_copy"
        Me.p_copy.Size = New System.Drawing.Size(88, 86)
        Me.p_copy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.p_copy.TabIndex = 532
        Me.p_copy.TabStop = False
        '
        'Sym_Ordner
        '
        Me.Sym_Ordner.Image = CType(resources.GetObject("Sym_Ordner.Image"), System.Drawing.Image)
        Me.Sym_Ordner.Location = New System.Drawing.Point(11, 273)
        Me.Sym_Ordner.Name = "Sym_Ordner"
        Me.Sym_Ordner.Size = New System.Drawing.Size(111, 99)
        Me.Sym_Ordner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym_Ordner.TabIndex = 533
        Me.Sym_Ordner.TabStop = False
        '
        'Sym_Laufwerk
        '
        Me.Sym_Laufwerk.Image = CType(resources.GetObject("Sym_Laufwerk.Image"), System.Drawing.Image)
        Me.Sym_Laufwerk.Location = New System.Drawing.Point(128, 273)
        Me.Sym_Laufwerk.Name = "Sym_Laufwerk"
        Me.Sym_Laufwerk.Size = New System.Drawing.Size(111, 99)
        Me.Sym_Laufwerk.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym_Laufwerk.TabIndex = 534
        Me.Sym_Laufwerk.TabStop = False
        '
        'Sym_Desktop
        '
        Me.Sym_Desktop.Image = CType(resources.GetObject("Sym_Desktop.Image"), System.Drawing.Image)
        Me.Sym_Desktop.Location = New System.Drawing.Point(245, 273)
        Me.Sym_Desktop.Name = "Sym_Desktop"
        Me.Sym_Desktop.Size = New System.Drawing.Size(111, 99)
        Me.Sym_Desktop.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym_Desktop.TabIndex = 535
        Me.Sym_Desktop.TabStop = False
        '
        'Sym_Bilder
        '
        Me.Sym_Bilder.Image = CType(resources.GetObject("Sym_Bilder.Image"), System.Drawing.Image)
        Me.Sym_Bilder.Location = New System.Drawing.Point(368, 273)
        Me.Sym_Bilder.Name = "Sym_Bilder"
        Me.Sym_Bilder.Size = New System.Drawing.Size(111, 99)
        Me.Sym_Bilder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Sym_Bilder.TabIndex = 536
        Me.Sym_Bilder.TabStop = False
        '
        'SortField
        '
        Me.SortField.FormattingEnabled = True
        Me.SortField.Location = New System.Drawing.Point(461, 41)
        Me.SortField.Name = "SortField"
        Me.SortField.Size = New System.Drawing.Size(114, 69)
        Me.SortField.Sorted = True
        Me.SortField.TabIndex = 537
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(526, 212)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(24, 108)
        Me.ListBox1.TabIndex = 538
        '
        'ASCIIfield
        '
        Me.ASCIIfield.AutoSize = True
        Me.ASCIIfield.Location = New System.Drawing.Point(509, 150)
        Me.ASCIIfield.Name = "ASCIIfield"
        Me.ASCIIfield.Size = New System.Drawing.Size(14, 13)
        Me.ASCIIfield.TabIndex = 539
        Me.ASCIIfield.Text = "#"
        '
        'ASCIIfield_single
        '
        Me.ASCIIfield_single.AutoSize = True
        Me.ASCIIfield_single.Location = New System.Drawing.Point(509, 170)
        Me.ASCIIfield_single.Name = "ASCIIfield_single"
        Me.ASCIIfield_single.Size = New System.Drawing.Size(14, 13)
        Me.ASCIIfield_single.TabIndex = 540
        Me.ASCIIfield_single.Text = "#"
        '
        'bottomElementSize
        '
        Me.bottomElementSize.Location = New System.Drawing.Point(573, 215)
        Me.bottomElementSize.Name = "bottomElementSize"
        Me.bottomElementSize.Size = New System.Drawing.Size(41, 125)
        Me.bottomElementSize.TabIndex = 541
        '
        'DPIScrollbarMeasure
        '
        Me.DPIScrollbarMeasure.Location = New System.Drawing.Point(513, 374)
        Me.DPIScrollbarMeasure.Name = "DPIScrollbarMeasure"
        Me.DPIScrollbarMeasure.Size = New System.Drawing.Size(16, 16)
        Me.DPIScrollbarMeasure.TabIndex = 542
        Me.DPIScrollbarMeasure.TabStop = False
        '
        'DPIKScrollbarMeasure
        '
        Me.DPIKScrollbarMeasure.Location = New System.Drawing.Point(535, 374)
        Me.DPIKScrollbarMeasure.Name = "DPIKScrollbarMeasure"
        Me.DPIKScrollbarMeasure.Size = New System.Drawing.Size(19, 19)
        Me.DPIKScrollbarMeasure.TabIndex = 543
        Me.DPIKScrollbarMeasure.TabStop = False
        '
        'previewSecureDPI
        '
        Me.previewSecureDPI.Location = New System.Drawing.Point(620, 215)
        Me.previewSecureDPI.Name = "previewSecureDPI"
        Me.previewSecureDPI.Size = New System.Drawing.Size(40, 114)
        Me.previewSecureDPI.TabIndex = 544
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(59, 13)
        Me.LinkLabel1.TabIndex = 545
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "LinkLabel1"
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(566, 150)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 546
        Me.lang.Text = "0"
        '
        'moveSym
        '
        Me.moveSym.Image = CType(resources.GetObject("moveSym.Image"), System.Drawing.Image)
        Me.moveSym.Location = New System.Drawing.Point(189, 389)
        Me.moveSym.Name = "moveSym"
        Me.moveSym.Size = New System.Drawing.Size(156, 138)
        Me.moveSym.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.moveSym.TabIndex = 548
        Me.moveSym.TabStop = False
        '
        'copySym
        '
        Me.copySym.Image = CType(resources.GetObject("copySym.Image"), System.Drawing.Image)
        Me.copySym.Location = New System.Drawing.Point(11, 389)
        Me.copySym.Name = "copySym"
        Me.copySym.Size = New System.Drawing.Size(156, 138)
        Me.copySym.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.copySym.TabIndex = 547
        Me.copySym.TabStop = False
        '
        'dpiMeasure
        '
        Me.dpiMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dpiMeasure.Location = New System.Drawing.Point(368, 389)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 549
        Me.dpiMeasure.TabStop = False
        '
        'Layout_inv
        '
        Me.Layout_inv.Image = CType(resources.GetObject("Layout_inv.Image"), System.Drawing.Image)
        Me.Layout_inv.Location = New System.Drawing.Point(252, 62)
        Me.Layout_inv.Name = "Layout_inv"
        Me.Layout_inv.Size = New System.Drawing.Size(59, 46)
        Me.Layout_inv.TabIndex = 550
        Me.Layout_inv.TabStop = False
        '
        'wallpaperField
        '
        Me.wallpaperField.Location = New System.Drawing.Point(511, 421)
        Me.wallpaperField.Name = "wallpaperField"
        Me.wallpaperField.Size = New System.Drawing.Size(135, 95)
        Me.wallpaperField.TabIndex = 551
        Me.wallpaperField.TabStop = False
        '
        'icon0_inv
        '
        Me.icon0_inv.Image = CType(resources.GetObject("icon0_inv.Image"), System.Drawing.Image)
        Me.icon0_inv.Location = New System.Drawing.Point(162, 197)
        Me.icon0_inv.Name = "icon0_inv"
        Me.icon0_inv.Size = New System.Drawing.Size(56, 46)
        Me.icon0_inv.TabIndex = 552
        Me.icon0_inv.TabStop = False
        '
        'icon1_inv
        '
        Me.icon1_inv.Image = CType(resources.GetObject("icon1_inv.Image"), System.Drawing.Image)
        Me.icon1_inv.Location = New System.Drawing.Point(224, 197)
        Me.icon1_inv.Name = "icon1_inv"
        Me.icon1_inv.Size = New System.Drawing.Size(56, 46)
        Me.icon1_inv.TabIndex = 553
        Me.icon1_inv.TabStop = False
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(286, 197)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(56, 46)
        Me.icon2_inv.TabIndex = 554
        Me.icon2_inv.TabStop = False
        '
        'fmaxCopy
        '
        Me.fmaxCopy.AutoSize = True
        Me.fmaxCopy.Location = New System.Drawing.Point(577, 372)
        Me.fmaxCopy.Name = "fmaxCopy"
        Me.fmaxCopy.Size = New System.Drawing.Size(19, 13)
        Me.fmaxCopy.TabIndex = 555
        Me.fmaxCopy.Text = "12"
        '
        'isOptical
        '
        Me.isOptical.AutoSize = True
        Me.isOptical.Location = New System.Drawing.Point(509, 114)
        Me.isOptical.Name = "isOptical"
        Me.isOptical.Size = New System.Drawing.Size(13, 13)
        Me.isOptical.TabIndex = 556
        Me.isOptical.Text = "0"
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 551)
        Me.Controls.Add(Me.isOptical)
        Me.Controls.Add(Me.fmaxCopy)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.icon1_inv)
        Me.Controls.Add(Me.icon0_inv)
        Me.Controls.Add(Me.wallpaperField)
        Me.Controls.Add(Me.Layout_inv)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.moveSym)
        Me.Controls.Add(Me.copySym)
        Me.Controls.Add(Me.lang)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.previewSecureDPI)
        Me.Controls.Add(Me.DPIKScrollbarMeasure)
        Me.Controls.Add(Me.DPIScrollbarMeasure)
        Me.Controls.Add(Me.bottomElementSize)
        Me.Controls.Add(Me.ASCIIfield_single)
        Me.Controls.Add(Me.ASCIIfield)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.SortField)
        Me.Controls.Add(Me.Sym_Bilder)
        Me.Controls.Add(Me.Sym_Desktop)
        Me.Controls.Add(Me.Sym_Laufwerk)
        Me.Controls.Add(Me.Sym_Ordner)
        Me.Controls.Add(Me.p_copy)
        Me.Controls.Add(Me.Gold)
        Me.Controls.Add(Me.tempField)
        Me.Controls.Add(Me.Sammelkorb_work)
        Me.Controls.Add(Me.Thumbnails)
        Me.Controls.Add(Me.Sammelkorb)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.Dateien)
        Me.Controls.Add(Me.Location)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form4"
        Me.Text = "Ressourcen"
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Gold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p_copy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym_Ordner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym_Laufwerk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym_Desktop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sym_Bilder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DPIScrollbarMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DPIKScrollbarMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moveSym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.copySym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wallpaperField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Location As System.Windows.Forms.Label
    Friend WithEvents Dateien As System.Windows.Forms.ListBox
    Friend WithEvents Clear As System.Windows.Forms.PictureBox
    Friend WithEvents Sammelkorb As System.Windows.Forms.ListBox
    Friend WithEvents Thumbnails As System.Windows.Forms.Label
    Friend WithEvents Sammelkorb_work As System.Windows.Forms.ListBox
    Friend WithEvents tempField As System.Windows.Forms.PictureBox
    Friend WithEvents Gold As System.Windows.Forms.PictureBox
    Friend WithEvents p_copy As System.Windows.Forms.PictureBox
    Friend WithEvents Sym_Ordner As System.Windows.Forms.PictureBox
    Friend WithEvents Sym_Laufwerk As System.Windows.Forms.PictureBox
    Friend WithEvents Sym_Desktop As System.Windows.Forms.PictureBox
    Friend WithEvents Sym_Bilder As System.Windows.Forms.PictureBox
    Friend WithEvents SortField As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ASCIIfield As System.Windows.Forms.Label
    Friend WithEvents ASCIIfield_single As System.Windows.Forms.Label
    Friend WithEvents bottomElementSize As System.Windows.Forms.Panel
    Friend WithEvents DPIScrollbarMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents DPIKScrollbarMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents previewSecureDPI As System.Windows.Forms.Panel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lang As System.Windows.Forms.Label
    Friend WithEvents moveSym As System.Windows.Forms.PictureBox
    Friend WithEvents copySym As System.Windows.Forms.PictureBox
    Friend WithEvents dpiMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents Layout_inv As System.Windows.Forms.PictureBox
    Friend WithEvents wallpaperField As System.Windows.Forms.PictureBox
    Friend WithEvents icon0_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon1_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon2_inv As System.Windows.Forms.PictureBox
    Friend WithEvents fmaxCopy As System.Windows.Forms.Label
    Friend WithEvents isOptical As System.Windows.Forms.Label
End Class
