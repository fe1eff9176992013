<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.lang = New System.Windows.Forms.Label()
        Me.Fenster = New System.Windows.Forms.Label()
        Me.Fenster_Copy = New System.Windows.Forms.Label()
        Me.Location = New System.Windows.Forms.Label()
        Me.Location_b = New System.Windows.Forms.Label()
        Me.WorkDir = New System.Windows.Forms.Label()
        Me.DateiOpsZielpfad = New System.Windows.Forms.Label()
        Me.isOptical = New System.Windows.Forms.Label()
        Me.WinDir = New System.Windows.Forms.Label()
        Me.HomePath = New System.Windows.Forms.Label()
        Me.updateDateTempField = New System.Windows.Forms.Label()
        Me.openFileWav = New System.Windows.Forms.Label()
        Me.MD5 = New System.Windows.Forms.Label()
        Me.quickviewPre = New System.Windows.Forms.Label()
        Me.verlaufWidthMeasure = New System.Windows.Forms.Label()
        Me.viewMenuMeasure = New System.Windows.Forms.Label()
        Me.HeaderTitlePre = New System.Windows.Forms.Label()
        Me.iconSizeMeasure = New System.Windows.Forms.Label()
        Me.jahreszahlWidth = New System.Windows.Forms.Label()
        Me.Temp = New System.Windows.Forms.TextBox()
        Me.printFileList = New System.Windows.Forms.RichTextBox()
        Me.dpiMeasure = New System.Windows.Forms.PictureBox()
        Me.previewMinHeight = New System.Windows.Forms.Panel()
        Me.vscrollWidthMeasure = New System.Windows.Forms.VScrollBar()
        Me.backCol1 = New System.Windows.Forms.Panel()
        Me.backCol2 = New System.Windows.Forms.Panel()
        Me.backCol3 = New System.Windows.Forms.Panel()
        Me.foreCol1 = New System.Windows.Forms.Panel()
        Me.lineCol = New System.Windows.Forms.Panel()
        Me.menuCol = New System.Windows.Forms.Panel()
        Me.DateiOps = New System.Windows.Forms.ListBox()
        Me.Temp_List = New System.Windows.Forms.ListBox()
        Me.verlaufsListe = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.TempField = New System.Windows.Forms.PictureBox()
        Me.Clear = New System.Windows.Forms.PictureBox()
        Me.Verlauf = New System.Windows.Forms.PictureBox()
        Me.Verlauf2 = New System.Windows.Forms.PictureBox()
        Me.icon0_inv = New System.Windows.Forms.PictureBox()
        Me.icon1_inv = New System.Windows.Forms.PictureBox()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.icon3_inv = New System.Windows.Forms.PictureBox()
        Me.icon4_inv = New System.Windows.Forms.PictureBox()
        Me.icon5_inv = New System.Windows.Forms.PictureBox()
        Me.icon6_inv = New System.Windows.Forms.PictureBox()
        Me.Layout_inv = New System.Windows.Forms.PictureBox()
        Me.wpanelSym0 = New System.Windows.Forms.PictureBox()
        Me.wpanelSym1 = New System.Windows.Forms.PictureBox()
        Me.wpanelSym2 = New System.Windows.Forms.PictureBox()
        Me.copySym = New System.Windows.Forms.PictureBox()
        Me.moveSym = New System.Windows.Forms.PictureBox()
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Verlauf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Verlauf2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon3_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon4_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon5_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon6_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.wpanelSym2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.copySym, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moveSym, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(12, 12)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(100, 13)
        Me.lang.TabIndex = 0
        Me.lang.Text = "0"
        '
        'Fenster
        '
        Me.Fenster.AutoSize = True
        Me.Fenster.Location = New System.Drawing.Point(118, 12)
        Me.Fenster.Name = "Fenster"
        Me.Fenster.Size = New System.Drawing.Size(100, 13)
        Me.Fenster.TabIndex = 1
        Me.Fenster.Text = "1"
        '
        'Fenster_Copy
        '
        Me.Fenster_Copy.AutoSize = True
        Me.Fenster_Copy.Location = New System.Drawing.Point(224, 12)
        Me.Fenster_Copy.Name = "Fenster_Copy"
        Me.Fenster_Copy.Size = New System.Drawing.Size(100, 13)
        Me.Fenster_Copy.TabIndex = 2
        Me.Fenster_Copy.Text = "1"
        '
        'Location
        '
        Me.Location.AutoSize = True
        Me.Location.Location = New System.Drawing.Point(330, 12)
        Me.Location.Name = "Location"
        Me.Location.Size = New System.Drawing.Size(100, 13)
        Me.Location.TabIndex = 3
        Me.Location.Text = "C:\"
        '
        'Location_b
        '
        Me.Location_b.AutoSize = True
        Me.Location_b.Location = New System.Drawing.Point(436, 12)
        Me.Location_b.Name = "Location_b"
        Me.Location_b.Size = New System.Drawing.Size(100, 13)
        Me.Location_b.TabIndex = 4
        Me.Location_b.Text = "C:\"
        '
        'WorkDir
        '
        Me.WorkDir.AutoSize = True
        Me.WorkDir.Location = New System.Drawing.Point(542, 12)
        Me.WorkDir.Name = "WorkDir"
        Me.WorkDir.Size = New System.Drawing.Size(100, 13)
        Me.WorkDir.TabIndex = 5
        Me.WorkDir.Text = ""
        '
        'DateiOpsZielpfad
        '
        Me.DateiOpsZielpfad.AutoSize = True
        Me.DateiOpsZielpfad.Location = New System.Drawing.Point(648, 12)
        Me.DateiOpsZielpfad.Name = "DateiOpsZielpfad"
        Me.DateiOpsZielpfad.Size = New System.Drawing.Size(100, 13)
        Me.DateiOpsZielpfad.TabIndex = 6
        Me.DateiOpsZielpfad.Text = ""
        '
        'isOptical
        '
        Me.isOptical.AutoSize = True
        Me.isOptical.Location = New System.Drawing.Point(12, 72)
        Me.isOptical.Name = "isOptical"
        Me.isOptical.Size = New System.Drawing.Size(100, 13)
        Me.isOptical.TabIndex = 7
        Me.isOptical.Text = "0"
        '
        'WinDir
        '
        Me.WinDir.AutoSize = True
        Me.WinDir.Location = New System.Drawing.Point(118, 72)
        Me.WinDir.Name = "WinDir"
        Me.WinDir.Size = New System.Drawing.Size(100, 13)
        Me.WinDir.TabIndex = 8
        Me.WinDir.Text = "C:\Windows\"
        '
        'HomePath
        '
        Me.HomePath.AutoSize = True
        Me.HomePath.Location = New System.Drawing.Point(224, 72)
        Me.HomePath.Name = "HomePath"
        Me.HomePath.Size = New System.Drawing.Size(100, 13)
        Me.HomePath.TabIndex = 9
        Me.HomePath.Text = "C:\Users\"
        '
        'updateDateTempField
        '
        Me.updateDateTempField.AutoSize = True
        Me.updateDateTempField.Location = New System.Drawing.Point(330, 72)
        Me.updateDateTempField.Name = "updateDateTempField"
        Me.updateDateTempField.Size = New System.Drawing.Size(100, 13)
        Me.updateDateTempField.TabIndex = 10
        Me.updateDateTempField.Text = ""
        '
        'openFileWav
        '
        Me.openFileWav.AutoSize = True
        Me.openFileWav.Location = New System.Drawing.Point(436, 72)
        Me.openFileWav.Name = "openFileWav"
        Me.openFileWav.Size = New System.Drawing.Size(100, 13)
        Me.openFileWav.TabIndex = 11
        Me.openFileWav.Text = ""
        '
        'MD5
        '
        Me.MD5.AutoSize = True
        Me.MD5.Location = New System.Drawing.Point(542, 72)
        Me.MD5.Name = "MD5"
        Me.MD5.Size = New System.Drawing.Size(100, 13)
        Me.MD5.TabIndex = 12
        Me.MD5.Text = ""
        '
        'quickviewPre
        '
        Me.quickviewPre.AutoSize = True
        Me.quickviewPre.Location = New System.Drawing.Point(648, 72)
        Me.quickviewPre.Name = "quickviewPre"
        Me.quickviewPre.Size = New System.Drawing.Size(100, 13)
        Me.quickviewPre.TabIndex = 13
        Me.quickviewPre.Text = "#"
        '
        'verlaufWidthMeasure
        '
        Me.verlaufWidthMeasure.AutoSize = True
        Me.verlaufWidthMeasure.Location = New System.Drawing.Point(12, 132)
        Me.verlaufWidthMeasure.Name = "verlaufWidthMeasure"
        Me.verlaufWidthMeasure.Size = New System.Drawing.Size(100, 13)
        Me.verlaufWidthMeasure.TabIndex = 14
        Me.verlaufWidthMeasure.Text = "#"
        '
        'viewMenuMeasure
        '
        Me.viewMenuMeasure.AutoSize = True
        Me.viewMenuMeasure.Location = New System.Drawing.Point(118, 132)
        Me.viewMenuMeasure.Name = "viewMenuMeasure"
        Me.viewMenuMeasure.Size = New System.Drawing.Size(100, 13)
        Me.viewMenuMeasure.TabIndex = 15
        Me.viewMenuMeasure.Text = "#"
        '
        'HeaderTitlePre
        '
        Me.HeaderTitlePre.AutoSize = True
        Me.HeaderTitlePre.BackColor = System.Drawing.Color.Navy
        Me.HeaderTitlePre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.HeaderTitlePre.ForeColor = System.Drawing.Color.White
        Me.HeaderTitlePre.Location = New System.Drawing.Point(224, 132)
        Me.HeaderTitlePre.Name = "HeaderTitlePre"
        Me.HeaderTitlePre.Size = New System.Drawing.Size(100, 13)
        Me.HeaderTitlePre.TabIndex = 16
        Me.HeaderTitlePre.Padding = New System.Windows.Forms.Padding(2, 3, 2, 2)
        Me.HeaderTitlePre.Text = "C:\"
        '
        'iconSizeMeasure
        '
        Me.iconSizeMeasure.AutoSize = True
        Me.iconSizeMeasure.Location = New System.Drawing.Point(330, 132)
        Me.iconSizeMeasure.Name = "iconSizeMeasure"
        Me.iconSizeMeasure.Size = New System.Drawing.Size(100, 13)
        Me.iconSizeMeasure.TabIndex = 17
        Me.iconSizeMeasure.Text = "#"
        '
        'jahreszahlWidth
        '
        Me.jahreszahlWidth.AutoSize = True
        Me.jahreszahlWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jahreszahlWidth.Location = New System.Drawing.Point(436, 132)
        Me.jahreszahlWidth.Name = "jahreszahlWidth"
        Me.jahreszahlWidth.Size = New System.Drawing.Size(70, 33)
        Me.jahreszahlWidth.TabIndex = 18
        Me.jahreszahlWidth.Text = "2018"
        '
        'Temp
        '
        Me.Temp.Location = New System.Drawing.Point(512, 132)
        Me.Temp.Name = "Temp"
        Me.Temp.Size = New System.Drawing.Size(100, 20)
        Me.Temp.TabIndex = 19
        Me.Temp.Visible = False
        '
        'printFileList
        '
        Me.printFileList.Location = New System.Drawing.Point(618, 132)
        Me.printFileList.Name = "printFileList"
        Me.printFileList.Size = New System.Drawing.Size(120, 95)
        Me.printFileList.TabIndex = 20
        Me.printFileList.Text = ""
        '
        'dpiMeasure
        '
        Me.dpiMeasure.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dpiMeasure.Location = New System.Drawing.Point(12, 192)
        Me.dpiMeasure.Name = "dpiMeasure"
        Me.dpiMeasure.Size = New System.Drawing.Size(100, 100)
        Me.dpiMeasure.TabIndex = 21
        Me.dpiMeasure.TabStop = False
        '
        'previewMinHeight
        '
        Me.previewMinHeight.Location = New System.Drawing.Point(118, 192)
        Me.previewMinHeight.Name = "previewMinHeight"
        Me.previewMinHeight.Size = New System.Drawing.Size(20, 250)
        Me.previewMinHeight.TabIndex = 22
        '
        'vscrollWidthMeasure
        '
        Me.vscrollWidthMeasure.Location = New System.Drawing.Point(144, 192)
        Me.vscrollWidthMeasure.Name = "vscrollWidthMeasure"
        Me.vscrollWidthMeasure.Size = New System.Drawing.Size(17, 80)
        Me.vscrollWidthMeasure.TabIndex = 23
        '
        'backCol1
        '
        Me.backCol1.BackColor = System.Drawing.Color.FromArgb(CType(CType(36, Byte), Integer), CType(CType(36, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.backCol1.Location = New System.Drawing.Point(167, 192)
        Me.backCol1.Name = "backCol1"
        Me.backCol1.Size = New System.Drawing.Size(53, 31)
        Me.backCol1.TabIndex = 24
        '
        'backCol2
        '
        Me.backCol2.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.backCol2.Location = New System.Drawing.Point(226, 192)
        Me.backCol2.Name = "backCol2"
        Me.backCol2.Size = New System.Drawing.Size(53, 31)
        Me.backCol2.TabIndex = 25
        '
        'backCol3
        '
        Me.backCol3.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.backCol3.Location = New System.Drawing.Point(285, 192)
        Me.backCol3.Name = "backCol3"
        Me.backCol3.Size = New System.Drawing.Size(53, 31)
        Me.backCol3.TabIndex = 26
        '
        'foreCol1
        '
        Me.foreCol1.BackColor = System.Drawing.Color.White
        Me.foreCol1.Location = New System.Drawing.Point(344, 192)
        Me.foreCol1.Name = "foreCol1"
        Me.foreCol1.Size = New System.Drawing.Size(53, 31)
        Me.foreCol1.TabIndex = 27
        '
        'lineCol
        '
        Me.lineCol.BackColor = System.Drawing.Color.White
        Me.lineCol.Location = New System.Drawing.Point(403, 192)
        Me.lineCol.Name = "lineCol"
        Me.lineCol.Size = New System.Drawing.Size(53, 31)
        Me.lineCol.TabIndex = 28
        '
        'menuCol
        '
        Me.menuCol.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(218, Byte), Integer))
        Me.menuCol.Location = New System.Drawing.Point(462, 192)
        Me.menuCol.Name = "menuCol"
        Me.menuCol.Size = New System.Drawing.Size(53, 31)
        Me.menuCol.TabIndex = 29
        '
        'DateiOps
        '
        Me.DateiOps.FormattingEnabled = True
        Me.DateiOps.Location = New System.Drawing.Point(521, 192)
        Me.DateiOps.Name = "DateiOps"
        Me.DateiOps.Size = New System.Drawing.Size(120, 95)
        Me.DateiOps.TabIndex = 30
        '
        'Temp_List
        '
        Me.Temp_List.FormattingEnabled = True
        Me.Temp_List.Location = New System.Drawing.Point(12, 252)
        Me.Temp_List.Name = "Temp_List"
        Me.Temp_List.Size = New System.Drawing.Size(120, 95)
        Me.Temp_List.TabIndex = 31
        '
        'verlaufsListe
        '
        Me.verlaufsListe.FormattingEnabled = True
        Me.verlaufsListe.Location = New System.Drawing.Point(138, 252)
        Me.verlaufsListe.Name = "verlaufsListe"
        Me.verlaufsListe.Size = New System.Drawing.Size(120, 95)
        Me.verlaufsListe.TabIndex = 32
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(264, 252)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 95)
        Me.ListBox1.TabIndex = 33
        Me.ListBox1.Sorted = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(390, 252)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(120, 95)
        Me.ListBox2.TabIndex = 34
        Me.ListBox2.Sorted = True
        '
        'TempField
        '
        Me.TempField.Location = New System.Drawing.Point(516, 252)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(47, 40)
        Me.TempField.TabIndex = 35
        Me.TempField.TabStop = False
        '
        'Clear
        '
        Me.Clear.Image = CType(resources.GetObject("Clear.Image"), System.Drawing.Image)
        Me.Clear.Location = New System.Drawing.Point(569, 252)
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(47, 40)
        Me.Clear.TabIndex = 36
        Me.Clear.TabStop = False
        '
        'Verlauf
        '
        Me.Verlauf.Image = CType(resources.GetObject("Verlauf.Image"), System.Drawing.Image)
        Me.Verlauf.Location = New System.Drawing.Point(622, 252)
        Me.Verlauf.Name = "Verlauf"
        Me.Verlauf.Size = New System.Drawing.Size(47, 40)
        Me.Verlauf.TabIndex = 37
        Me.Verlauf.TabStop = False
        '
        'Verlauf2
        '
        Me.Verlauf2.Image = CType(resources.GetObject("Verlauf2.Image"), System.Drawing.Image)
        Me.Verlauf2.Location = New System.Drawing.Point(675, 252)
        Me.Verlauf2.Name = "Verlauf2"
        Me.Verlauf2.Size = New System.Drawing.Size(47, 40)
        Me.Verlauf2.TabIndex = 38
        Me.Verlauf2.TabStop = False
        '
        'icon0_inv
        '
        Me.icon0_inv.Image = CType(resources.GetObject("icon0_inv.Image"), System.Drawing.Image)
        Me.icon0_inv.Location = New System.Drawing.Point(12, 312)
        Me.icon0_inv.Name = "icon0_inv"
        Me.icon0_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon0_inv.TabIndex = 39
        Me.icon0_inv.TabStop = False
        '
        'icon1_inv
        '
        Me.icon1_inv.Image = CType(resources.GetObject("icon1_inv.Image"), System.Drawing.Image)
        Me.icon1_inv.Location = New System.Drawing.Point(65, 312)
        Me.icon1_inv.Name = "icon1_inv"
        Me.icon1_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon1_inv.TabIndex = 40
        Me.icon1_inv.TabStop = False
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(118, 312)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon2_inv.TabIndex = 41
        Me.icon2_inv.TabStop = False
        '
        'icon3_inv
        '
        Me.icon3_inv.Image = CType(resources.GetObject("icon3_inv.Image"), System.Drawing.Image)
        Me.icon3_inv.Location = New System.Drawing.Point(171, 312)
        Me.icon3_inv.Name = "icon3_inv"
        Me.icon3_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon3_inv.TabIndex = 42
        Me.icon3_inv.TabStop = False
        '
        'icon4_inv
        '
        Me.icon4_inv.Image = CType(resources.GetObject("icon4_inv.Image"), System.Drawing.Image)
        Me.icon4_inv.Location = New System.Drawing.Point(224, 312)
        Me.icon4_inv.Name = "icon4_inv"
        Me.icon4_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon4_inv.TabIndex = 43
        Me.icon4_inv.TabStop = False
        '
        'icon5_inv
        '
        Me.icon5_inv.Image = CType(resources.GetObject("icon5_inv.Image"), System.Drawing.Image)
        Me.icon5_inv.Location = New System.Drawing.Point(277, 312)
        Me.icon5_inv.Name = "icon5_inv"
        Me.icon5_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon5_inv.TabIndex = 44
        Me.icon5_inv.TabStop = False
        '
        'icon6_inv
        '
        Me.icon6_inv.Image = CType(resources.GetObject("icon6_inv.Image"), System.Drawing.Image)
        Me.icon6_inv.Location = New System.Drawing.Point(330, 312)
        Me.icon6_inv.Name = "icon6_inv"
        Me.icon6_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon6_inv.TabIndex = 45
        Me.icon6_inv.TabStop = False
        '
        'Layout_inv
        '
        Me.Layout_inv.Image = CType(resources.GetObject("Layout_inv.Image"), System.Drawing.Image)
        Me.Layout_inv.Location = New System.Drawing.Point(383, 312)
        Me.Layout_inv.Name = "Layout_inv"
        Me.Layout_inv.Size = New System.Drawing.Size(47, 40)
        Me.Layout_inv.TabIndex = 46
        Me.Layout_inv.TabStop = False
        '
        'wpanelSym0
        '
        Me.wpanelSym0.Image = CType(resources.GetObject("wpanelSym0.Image"), System.Drawing.Image)
        Me.wpanelSym0.Location = New System.Drawing.Point(436, 312)
        Me.wpanelSym0.Name = "wpanelSym0"
        Me.wpanelSym0.Size = New System.Drawing.Size(47, 40)
        Me.wpanelSym0.TabIndex = 47
        Me.wpanelSym0.TabStop = False
        '
        'wpanelSym1
        '
        Me.wpanelSym1.Image = CType(resources.GetObject("wpanelSym1.Image"), System.Drawing.Image)
        Me.wpanelSym1.Location = New System.Drawing.Point(489, 312)
        Me.wpanelSym1.Name = "wpanelSym1"
        Me.wpanelSym1.Size = New System.Drawing.Size(47, 40)
        Me.wpanelSym1.TabIndex = 48
        Me.wpanelSym1.TabStop = False
        '
        'wpanelSym2
        '
        Me.wpanelSym2.Image = CType(resources.GetObject("wpanelSym2.Image"), System.Drawing.Image)
        Me.wpanelSym2.Location = New System.Drawing.Point(542, 312)
        Me.wpanelSym2.Name = "wpanelSym2"
        Me.wpanelSym2.Size = New System.Drawing.Size(47, 40)
        Me.wpanelSym2.TabIndex = 49
        Me.wpanelSym2.TabStop = False
        '
        'copySym
        '
        Me.copySym.Image = CType(resources.GetObject("copySym.Image"), System.Drawing.Image)
        Me.copySym.Location = New System.Drawing.Point(595, 312)
        Me.copySym.Name = "copySym"
        Me.copySym.Size = New System.Drawing.Size(47, 40)
        Me.copySym.TabIndex = 50
        Me.copySym.TabStop = False
        '
        'moveSym
        '
        Me.moveSym.Image = CType(resources.GetObject("moveSym.Image"), System.Drawing.Image)
        Me.moveSym.Location = New System.Drawing.Point(648, 312)
        Me.moveSym.Name = "moveSym"
        Me.moveSym.Size = New System.Drawing.Size(47, 40)
        Me.moveSym.TabIndex = 51
        Me.moveSym.TabStop = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 582)
        Me.Controls.Add(Me.moveSym)
        Me.Controls.Add(Me.copySym)
        Me.Controls.Add(Me.wpanelSym2)
        Me.Controls.Add(Me.wpanelSym1)
        Me.Controls.Add(Me.wpanelSym0)
        Me.Controls.Add(Me.Layout_inv)
        Me.Controls.Add(Me.icon6_inv)
        Me.Controls.Add(Me.icon5_inv)
        Me.Controls.Add(Me.icon4_inv)
        Me.Controls.Add(Me.icon3_inv)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.icon1_inv)
        Me.Controls.Add(Me.icon0_inv)
        Me.Controls.Add(Me.Verlauf2)
        Me.Controls.Add(Me.Verlauf)
        Me.Controls.Add(Me.Clear)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.verlaufsListe)
        Me.Controls.Add(Me.Temp_List)
        Me.Controls.Add(Me.DateiOps)
        Me.Controls.Add(Me.menuCol)
        Me.Controls.Add(Me.lineCol)
        Me.Controls.Add(Me.foreCol1)
        Me.Controls.Add(Me.backCol3)
        Me.Controls.Add(Me.backCol2)
        Me.Controls.Add(Me.backCol1)
        Me.Controls.Add(Me.vscrollWidthMeasure)
        Me.Controls.Add(Me.previewMinHeight)
        Me.Controls.Add(Me.dpiMeasure)
        Me.Controls.Add(Me.printFileList)
        Me.Controls.Add(Me.Temp)
        Me.Controls.Add(Me.jahreszahlWidth)
        Me.Controls.Add(Me.iconSizeMeasure)
        Me.Controls.Add(Me.HeaderTitlePre)
        Me.Controls.Add(Me.viewMenuMeasure)
        Me.Controls.Add(Me.verlaufWidthMeasure)
        Me.Controls.Add(Me.quickviewPre)
        Me.Controls.Add(Me.MD5)
        Me.Controls.Add(Me.openFileWav)
        Me.Controls.Add(Me.updateDateTempField)
        Me.Controls.Add(Me.HomePath)
        Me.Controls.Add(Me.WinDir)
        Me.Controls.Add(Me.isOptical)
        Me.Controls.Add(Me.DateiOpsZielpfad)
        Me.Controls.Add(Me.WorkDir)
        Me.Controls.Add(Me.Location_b)
        Me.Controls.Add(Me.Location)
        Me.Controls.Add(Me.Fenster_Copy)
        Me.Controls.Add(Me.Fenster)
        Me.Controls.Add(Me.lang)
        Me.Name = "Form2"
        Me.ShowInTaskbar = False
        Me.Text = "Res"
        CType(Me.dpiMeasure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Verlauf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Verlauf2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon3_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon4_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon5_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon6_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.wpanelSym2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.copySym, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moveSym, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lang As System.Windows.Forms.Label
    Friend WithEvents Fenster As System.Windows.Forms.Label
    Friend WithEvents Fenster_Copy As System.Windows.Forms.Label
    Friend Shadows WithEvents Location As System.Windows.Forms.Label
    Friend WithEvents Location_b As System.Windows.Forms.Label
    Friend WithEvents WorkDir As System.Windows.Forms.Label
    Friend WithEvents DateiOpsZielpfad As System.Windows.Forms.Label
    Friend WithEvents isOptical As System.Windows.Forms.Label
    Friend WithEvents WinDir As System.Windows.Forms.Label
    Friend WithEvents HomePath As System.Windows.Forms.Label
    Friend WithEvents updateDateTempField As System.Windows.Forms.Label
    Friend WithEvents openFileWav As System.Windows.Forms.Label
    Friend WithEvents MD5 As System.Windows.Forms.Label
    Friend WithEvents quickviewPre As System.Windows.Forms.Label
    Friend WithEvents verlaufWidthMeasure As System.Windows.Forms.Label
    Friend WithEvents viewMenuMeasure As System.Windows.Forms.Label
    Friend WithEvents HeaderTitlePre As System.Windows.Forms.Label
    Friend WithEvents iconSizeMeasure As System.Windows.Forms.Label
    Friend WithEvents jahreszahlWidth As System.Windows.Forms.Label
    Friend WithEvents Temp As System.Windows.Forms.TextBox
    Friend WithEvents printFileList As System.Windows.Forms.RichTextBox
    Friend WithEvents dpiMeasure As System.Windows.Forms.PictureBox
    Friend WithEvents previewMinHeight As System.Windows.Forms.Panel
    Friend WithEvents vscrollWidthMeasure As System.Windows.Forms.VScrollBar
    Friend WithEvents backCol1 As System.Windows.Forms.Panel
    Friend WithEvents backCol2 As System.Windows.Forms.Panel
    Friend WithEvents backCol3 As System.Windows.Forms.Panel
    Friend WithEvents foreCol1 As System.Windows.Forms.Panel
    Friend WithEvents lineCol As System.Windows.Forms.Panel
    Friend WithEvents menuCol As System.Windows.Forms.Panel
    Friend WithEvents DateiOps As System.Windows.Forms.ListBox
    Friend WithEvents Temp_List As System.Windows.Forms.ListBox
    Friend WithEvents verlaufsListe As System.Windows.Forms.ListBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents TempField As System.Windows.Forms.PictureBox
    Friend WithEvents Clear As System.Windows.Forms.PictureBox
    Friend WithEvents Verlauf As System.Windows.Forms.PictureBox
    Friend WithEvents Verlauf2 As System.Windows.Forms.PictureBox
    Friend WithEvents icon0_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon1_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon2_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon3_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon4_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon5_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon6_inv As System.Windows.Forms.PictureBox
    Friend WithEvents Layout_inv As System.Windows.Forms.PictureBox
    Friend WithEvents wpanelSym0 As System.Windows.Forms.PictureBox
    Friend WithEvents wpanelSym1 As System.Windows.Forms.PictureBox
    Friend WithEvents wpanelSym2 As System.Windows.Forms.PictureBox
    Friend WithEvents copySym As System.Windows.Forms.PictureBox
    Friend WithEvents moveSym As System.Windows.Forms.PictureBox
End Class
