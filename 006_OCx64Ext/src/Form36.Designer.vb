<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form36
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form36))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.indexPanel = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.heightReduced = New System.Windows.Forms.Panel()
        Me.heightFull = New System.Windows.Forms.Panel()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.searchBackground = New System.Windows.Forms.PictureBox()
        Me.Lupe = New System.Windows.Forms.PictureBox()
        Me.Lupe_inv = New System.Windows.Forms.PictureBox()
        Me.infoPanel = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenmitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UmbenennenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BetrachtenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DateinameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrößeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TypToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZuletztGeändertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeschreibungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1.SuspendLayout()
        Me.indexPanel.SuspendLayout()
        Me.infoPanel.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.ComboBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.LinkLabel2)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.ComboBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.indexPanel)
        Me.Panel1.Controls.Add(Me.heightReduced)
        Me.Panel1.Controls.Add(Me.heightFull)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Size = New System.Drawing.Size(784, 236)
        Me.Panel1.TabIndex = 0
        Me.Panel1.Name = "Panel1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dateiname"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(128, 6)
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Beschreibung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Name = "Label2"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(244, 6)
        Me.Label13.Size = New System.Drawing.Size(110, 20)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Anwendungen"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label13.Name = "Label13"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(360, 6)
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Indexsuche"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label15.Name = "Label15"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 6)
        Me.Label11.Size = New System.Drawing.Size(110, 20)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Abbrechen"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Visible = False
        Me.Label11.Name = "Label11"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(476, 6)
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Zurück"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label12.Visible = False
        Me.Label12.Name = "Label12"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 40)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Dateiname enthält (z. B. ""Urlaub"", ""*.txt""):"
        Me.Label3.Name = "Label3"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(15, 58)
        Me.TextBox1.Size = New System.Drawing.Size(360, 20)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Name = "TextBox1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 86)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Suchen in:"
        Me.Label5.Name = "Label5"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(15, 104)
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.TabIndex = 9
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(221, 103)
        Me.Button1.Size = New System.Drawing.Size(80, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "Ordner..."
        Me.Button1.Name = "Button1"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(307, 108)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Desktop"
        Me.LinkLabel1.Name = "LinkLabel1"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(360, 108)
        Me.LinkLabel2.TabIndex = 12
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Eigene Dokumente"
        Me.LinkLabel2.Name = "LinkLabel2"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 134)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Dateiinhalt enthält:"
        Me.Label4.Name = "Label4"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(15, 152)
        Me.TextBox2.Size = New System.Drawing.Size(360, 20)
        Me.TextBox2.TabIndex = 14
        Me.TextBox2.Name = "TextBox2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(470, 40)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Größe:"
        Me.Label7.Name = "Label7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(470, 61)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "von"
        Me.Label8.Name = "Label8"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(502, 58)
        Me.TextBox3.Size = New System.Drawing.Size(70, 20)
        Me.TextBox3.TabIndex = 17
        Me.TextBox3.Name = "TextBox3"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(578, 61)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "bis"
        Me.Label9.Name = "Label9"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(602, 58)
        Me.TextBox4.Size = New System.Drawing.Size(70, 20)
        Me.TextBox4.TabIndex = 19
        Me.TextBox4.Name = "TextBox4"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(678, 61)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "KB"
        Me.Label10.Name = "Label10"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(470, 86)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Zuletzt geändert:"
        Me.Label6.Name = "Label6"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Location = New System.Drawing.Point(473, 104)
        Me.ComboBox2.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox2.TabIndex = 22
        Me.ComboBox2.Name = "ComboBox2"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(473, 132)
        Me.CheckBox1.TabIndex = 23
        Me.CheckBox1.Text = "Groß-/Kleinschreibung beachten"
        Me.CheckBox1.Name = "CheckBox1"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(473, 154)
        Me.CheckBox2.TabIndex = 24
        Me.CheckBox2.Text = "Versteckte und Systemdateien einbeziehen"
        Me.CheckBox2.Name = "CheckBox2"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(15, 192)
        Me.Button2.Size = New System.Drawing.Size(100, 25)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "Suchen"
        Me.Button2.Name = "Button2"
        '
        'indexPanel
        '
        Me.indexPanel.Controls.Add(Me.Label16)
        Me.indexPanel.Controls.Add(Me.TextBox5)
        Me.indexPanel.Controls.Add(Me.CheckBox3)
        Me.indexPanel.Controls.Add(Me.CheckBox4)
        Me.indexPanel.Controls.Add(Me.CheckBox5)
        Me.indexPanel.Controls.Add(Me.LinkLabel3)
        Me.indexPanel.Location = New System.Drawing.Point(0, 32)
        Me.indexPanel.Size = New System.Drawing.Size(784, 80)
        Me.indexPanel.TabIndex = 26
        Me.indexPanel.Visible = False
        Me.indexPanel.Name = "indexPanel"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 8)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Dateiname enthält:"
        Me.Label16.Name = "Label16"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(15, 26)
        Me.TextBox5.Size = New System.Drawing.Size(360, 20)
        Me.TextBox5.TabIndex = 1
        Me.TextBox5.Name = "TextBox5"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(15, 54)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Dateiname beginnt mit"
        Me.CheckBox3.Name = "CheckBox3"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(180, 54)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "Ordner einbeziehen"
        Me.CheckBox4.Name = "CheckBox4"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(330, 54)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "Versteckte und Systemdateien"
        Me.CheckBox5.Name = "CheckBox5"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(470, 29)
        Me.LinkLabel3.TabIndex = 5
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Index neu erstellen"
        Me.LinkLabel3.Name = "LinkLabel3"
        '
        'heightReduced
        '
        Me.heightReduced.Location = New System.Drawing.Point(760, 0)
        Me.heightReduced.Size = New System.Drawing.Size(10, 40)
        Me.heightReduced.TabIndex = 27
        Me.heightReduced.Visible = False
        Me.heightReduced.Name = "heightReduced"
        '
        'heightFull
        '
        Me.heightFull.Location = New System.Drawing.Point(770, 0)
        Me.heightFull.Size = New System.Drawing.Size(10, 236)
        Me.heightFull.TabIndex = 28
        Me.heightFull.Visible = False
        Me.heightFull.Name = "heightFull"
        '
        'Line1
        '
        Me.Line1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Line1.Location = New System.Drawing.Point(0, 236)
        Me.Line1.Size = New System.Drawing.Size(784, 1)
        Me.Line1.TabIndex = 1
        Me.Line1.Name = "Line1"
        '
        'ListView1
        '
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(0, 237)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Size = New System.Drawing.Size(784, 324)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Visible = False
        Me.ListView1.Name = "ListView1"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Dateiname"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Ordner"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Größe"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Typ"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Zuletzt geändert"
        Me.ColumnHeader5.Width = 120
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
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = ""
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 0
        '
        'searchBackground
        '
        Me.searchBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.searchBackground.Location = New System.Drawing.Point(0, 237)
        Me.searchBackground.Size = New System.Drawing.Size(784, 324)
        Me.searchBackground.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.searchBackground.TabIndex = 3
        Me.searchBackground.TabStop = False
        Me.searchBackground.Name = "searchBackground"
        '
        'Lupe
        '
        Me.Lupe.Image = CType(resources.GetObject("Lupe.Image"), System.Drawing.Image)
        Me.Lupe.Location = New System.Drawing.Point(700, 0)
        Me.Lupe.Size = New System.Drawing.Size(10, 10)
        Me.Lupe.TabIndex = 4
        Me.Lupe.TabStop = False
        Me.Lupe.Visible = False
        Me.Lupe.Name = "Lupe"
        '
        'Lupe_inv
        '
        Me.Lupe_inv.Image = CType(resources.GetObject("Lupe_inv.Image"), System.Drawing.Image)
        Me.Lupe_inv.Location = New System.Drawing.Point(712, 0)
        Me.Lupe_inv.Size = New System.Drawing.Size(10, 10)
        Me.Lupe_inv.TabIndex = 5
        Me.Lupe_inv.TabStop = False
        Me.Lupe_inv.Visible = False
        Me.Lupe_inv.Name = "Lupe_inv"
        '
        'infoPanel
        '
        Me.infoPanel.Controls.Add(Me.Label14)
        Me.infoPanel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.infoPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.infoPanel.Location = New System.Drawing.Point(192, 500)
        Me.infoPanel.Size = New System.Drawing.Size(400, 40)
        Me.infoPanel.TabIndex = 6
        Me.infoPanel.Visible = False
        Me.infoPanel.Name = "infoPanel"
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(0, 0)
        Me.Label14.Size = New System.Drawing.Size(400, 40)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Tippen Sie den ersten Buchstaben eines Anwendungsnamens, um sie schneller zu finden."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label14.Name = "Label14"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 555)
        Me.ProgressBar1.Size = New System.Drawing.Size(784, 6)
        Me.ProgressBar1.TabIndex = 7
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Name = "ProgressBar1"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(-500, -500)
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 8
        Me.Button3.Text = "Button3"
        Me.Button3.Name = "Button3"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ÖffnenmitToolStripMenuItem, Me.ToolStripMenuItem1, Me.KopierenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.UmbenennenToolStripMenuItem, Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(280, 142)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'ÖffnenmitToolStripMenuItem
        '
        Me.ÖffnenmitToolStripMenuItem.Name = "ÖffnenmitToolStripMenuItem"
        Me.ÖffnenmitToolStripMenuItem.Text = "Öffnen &mit..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem.Text = "&Kopieren..."
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.LöschenToolStripMenuItem.Text = "&Löschen..."
        '
        'UmbenennenToolStripMenuItem
        '
        Me.UmbenennenToolStripMenuItem.Name = "UmbenennenToolStripMenuItem"
        Me.UmbenennenToolStripMenuItem.Text = "&Umbenennen..."
        '
        'VerknüpfungAufDemDesktopErstellenToolStripMenuItem
        '
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Name = "VerknüpfungAufDemDesktopErstellenToolStripMenuItem"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "Verknüpfung auf dem Desktop erstellen"
        Me.VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem, Me.UmbenennenToolStripMenuItem1, Me.BetrachtenToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.KopierenToolStripMenuItem1, Me.LöschenToolStripMenuItem1, Me.DateinameToolStripMenuItem, Me.GrößeToolStripMenuItem, Me.TypToolStripMenuItem, Me.ZuletztGeändertToolStripMenuItem, Me.BeschreibungToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = " "
        Me.ToolStripMenuItem3.Visible = False
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'UmbenennenToolStripMenuItem1
        '
        Me.UmbenennenToolStripMenuItem1.Name = "UmbenennenToolStripMenuItem1"
        Me.UmbenennenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.UmbenennenToolStripMenuItem1.Text = "&Umbenennen"
        '
        'BetrachtenToolStripMenuItem
        '
        Me.BetrachtenToolStripMenuItem.Name = "BetrachtenToolStripMenuItem"
        Me.BetrachtenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.BetrachtenToolStripMenuItem.Text = "Betrachten"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.KopierenToolStripMenuItem1.Text = "Kopieren"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'DateinameToolStripMenuItem
        '
        Me.DateinameToolStripMenuItem.Name = "DateinameToolStripMenuItem"
        Me.DateinameToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.DateinameToolStripMenuItem.Text = "Dateiname"
        '
        'GrößeToolStripMenuItem
        '
        Me.GrößeToolStripMenuItem.Name = "GrößeToolStripMenuItem"
        Me.GrößeToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.GrößeToolStripMenuItem.Text = "Größe"
        '
        'TypToolStripMenuItem
        '
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.TypToolStripMenuItem.Text = "Typ"
        '
        'ZuletztGeändertToolStripMenuItem
        '
        Me.ZuletztGeändertToolStripMenuItem.Name = "ZuletztGeändertToolStripMenuItem"
        Me.ZuletztGeändertToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.ZuletztGeändertToolStripMenuItem.Text = "Zuletzt geändert"
        '
        'BeschreibungToolStripMenuItem
        '
        Me.BeschreibungToolStripMenuItem.Name = "BeschreibungToolStripMenuItem"
        Me.BeschreibungToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.BeschreibungToolStripMenuItem.Text = "Beschreibung"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 100
        '
        'Timer3
        '
        Me.Timer3.Interval = 5000
        '
        'Timer4
        '
        Me.Timer4.Interval = 400
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Form36
        '
        Me.AcceptButton = Me.Button2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.searchBackground)
        Me.Controls.Add(Me.infoPanel)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Line1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Lupe)
        Me.Controls.Add(Me.Lupe_inv)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form36"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suchen"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.indexPanel.ResumeLayout(False)
        Me.indexPanel.PerformLayout()
        Me.infoPanel.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BetrachtenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateinameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeschreibungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
