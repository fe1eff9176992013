<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form25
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Step1 = New System.Windows.Forms.Panel()
        Me.Step2 = New System.Windows.Forms.Panel()
        Me.Step3 = New System.Windows.Forms.Panel()
        Me.Step4 = New System.Windows.Forms.Panel()
        Me.Step5 = New System.Windows.Forms.Panel()
        Me.Step6 = New System.Windows.Forms.Panel()
        Me.Step7 = New System.Windows.Forms.Panel()
        Me.Step8 = New System.Windows.Forms.Panel()
        Me.Step9 = New System.Windows.Forms.Panel()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Step1.SuspendLayout()
        Me.Step2.SuspendLayout()
        Me.Step3.SuspendLayout()
        Me.Step4.SuspendLayout()
        Me.Step5.SuspendLayout()
        Me.Step6.SuspendLayout()
        Me.Step7.SuspendLayout()
        Me.Step8.SuspendLayout()
        Me.Step9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(150, 342)
        Me.ListBox1.TabIndex = 0
        '
        'Step1
        '
        Me.Step1.Controls.Add(Me.CheckedListBox1)
        Me.Step1.Controls.Add(Me.CheckBox3)
        Me.Step1.Controls.Add(Me.CheckBox4)
        Me.Step1.Controls.Add(Me.CheckBox2)
        Me.Step1.Controls.Add(Me.CheckBox5)
        Me.Step1.Controls.Add(Me.CheckBox6)
        Me.Step1.Controls.Add(Me.LinkLabel1)
        Me.Step1.Location = New System.Drawing.Point(175, 12)
        Me.Step1.Name = "Step1"
        Me.Step1.Size = New System.Drawing.Size(430, 342)
        Me.Step1.TabIndex = 1
        '
        'Step2
        '
        Me.Step2.Controls.Add(Me.CheckBox1)
        Me.Step2.Controls.Add(Me.Label2)
        Me.Step2.Controls.Add(Me.Button4)
        Me.Step2.Location = New System.Drawing.Point(175, 12)
        Me.Step2.Name = "Step2"
        Me.Step2.Size = New System.Drawing.Size(430, 342)
        Me.Step2.TabIndex = 2
        Me.Step2.Visible = False
        '
        'Step3
        '
        Me.Step3.Controls.Add(Me.ComboBox1)
        Me.Step3.Controls.Add(Me.Panel2)
        Me.Step3.Controls.Add(Me.LinkLabel7)
        Me.Step3.Location = New System.Drawing.Point(175, 12)
        Me.Step3.Name = "Step3"
        Me.Step3.Size = New System.Drawing.Size(430, 342)
        Me.Step3.TabIndex = 3
        Me.Step3.Visible = False
        '
        'Step4
        '
        Me.Step4.Controls.Add(Me.Label3)
        Me.Step4.Controls.Add(Me.ComboBox2)
        Me.Step4.Controls.Add(Me.Label4)
        Me.Step4.Controls.Add(Me.LinkLabel2)
        Me.Step4.Controls.Add(Me.Label8)
        Me.Step4.Location = New System.Drawing.Point(175, 12)
        Me.Step4.Name = "Step4"
        Me.Step4.Size = New System.Drawing.Size(430, 342)
        Me.Step4.TabIndex = 4
        Me.Step4.Visible = False
        '
        'Step5
        '
        Me.Step5.Controls.Add(Me.Label5)
        Me.Step5.Controls.Add(Me.ListBox2)
        Me.Step5.Controls.Add(Me.Button5)
        Me.Step5.Controls.Add(Me.Button6)
        Me.Step5.Controls.Add(Me.Button7)
        Me.Step5.Location = New System.Drawing.Point(175, 12)
        Me.Step5.Name = "Step5"
        Me.Step5.Size = New System.Drawing.Size(430, 342)
        Me.Step5.TabIndex = 5
        Me.Step5.Visible = False
        '
        'Step6
        '
        Me.Step6.Controls.Add(Me.Label6)
        Me.Step6.Controls.Add(Me.ComboBox3)
        Me.Step6.Location = New System.Drawing.Point(175, 12)
        Me.Step6.Name = "Step6"
        Me.Step6.Size = New System.Drawing.Size(430, 342)
        Me.Step6.TabIndex = 6
        Me.Step6.Visible = False
        '
        'Step7
        '
        Me.Step7.Controls.Add(Me.CheckBox8)
        Me.Step7.Controls.Add(Me.Label7)
        Me.Step7.Controls.Add(Me.Button8)
        Me.Step7.Controls.Add(Me.Label17)
        Me.Step7.Location = New System.Drawing.Point(175, 12)
        Me.Step7.Name = "Step7"
        Me.Step7.Size = New System.Drawing.Size(430, 342)
        Me.Step7.TabIndex = 7
        Me.Step7.Visible = False
        '
        'Step8
        '
        Me.Step8.Controls.Add(Me.Label9)
        Me.Step8.Controls.Add(Me.CheckBox7)
        Me.Step8.Controls.Add(Me.Button9)
        Me.Step8.Controls.Add(Me.LinkLabel3)
        Me.Step8.Location = New System.Drawing.Point(175, 12)
        Me.Step8.Name = "Step8"
        Me.Step8.Size = New System.Drawing.Size(430, 342)
        Me.Step8.TabIndex = 8
        Me.Step8.Visible = False
        '
        'Step9
        '
        Me.Step9.Controls.Add(Me.Label10)
        Me.Step9.Controls.Add(Me.CheckBox9)
        Me.Step9.Controls.Add(Me.Label12)
        Me.Step9.Controls.Add(Me.LinkLabel4)
        Me.Step9.Controls.Add(Me.TextBox1)
        Me.Step9.Controls.Add(Me.Label14)
        Me.Step9.Controls.Add(Me.CheckBox10)
        Me.Step9.Controls.Add(Me.Label13)
        Me.Step9.Controls.Add(Me.LinkLabel5)
        Me.Step9.Controls.Add(Me.TextBox2)
        Me.Step9.Controls.Add(Me.CheckBox11)
        Me.Step9.Controls.Add(Me.Label15)
        Me.Step9.Controls.Add(Me.LinkLabel6)
        Me.Step9.Controls.Add(Me.TextBox3)
        Me.Step9.Location = New System.Drawing.Point(175, 12)
        Me.Step9.Name = "Step9"
        Me.Step9.Size = New System.Drawing.Size(430, 342)
        Me.Step9.TabIndex = 9
        Me.Step9.Visible = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(430, 199)
        Me.CheckedListBox1.TabIndex = 0
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(0, 208)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 1
        Me.CheckBox3.Text = "&Sound aktivieren"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(18, 231)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 2
        Me.CheckBox4.Text = "&Erweiterte akustische Signale"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(18, 254)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "Akustisches Signal bei &Drag && Drop"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(0, 280)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "&Jahreszahl in der Kopfzeile anzeigen"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(0, 303)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "&Akkustand in der Kopfzeile anzeigen"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(0, 328)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Schnellzugriff beim Start von Windows ausführen"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Einmal im Monat an die Suche nach Aktualisierungen erinnern"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(430, 45)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Wenn Sie dieses Kontrollkästchen aktivieren, erinnert Sie Operation Center einmal im Monat daran, nach Aktualisierungen zu suchen."
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(0, 75)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(230, 26)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Jetzt nach Aktualisierungen suchen"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(0, 0)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(43, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(0, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(430, 150)
        Me.Panel2.TabIndex = 1
        '
        'LinkLabel7
        '
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.Location = New System.Drawing.Point(0, 190)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.TabIndex = 2
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Optimale Einstellungen für Touch-Bedienung laden"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Internet-Funktionalität optimieren für:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(0, 18)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(300, 21)
        Me.ComboBox2.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(430, 45)
        Me.Label4.TabIndex = 2
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(0, 100)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabIndex = 3
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Prüfen, ob eine Verbindung zum Internet besteht"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(0, 122)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(430, 45)
        Me.Label8.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Folgende Plug-Ins sind installiert:"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.IntegralHeight = False
        Me.ListBox2.Location = New System.Drawing.Point(0, 18)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(430, 280)
        Me.ListBox2.TabIndex = 1
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(0, 308)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(100, 26)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Aktivieren"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(106, 308)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(100, 26)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "Deaktivieren"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(212, 308)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 26)
        Me.Button7.TabIndex = 4
        Me.Button7.Text = "Entfernen"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Sprache:"
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(0, 18)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(200, 21)
        Me.ComboBox3.TabIndex = 1
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(0, 0)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.TabIndex = 0
        Me.CheckBox8.Text = "Thumbnail-&Cache verwenden"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(0, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(430, 20)
        Me.Label7.TabIndex = 1
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(0, 52)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 26)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Cache leeren"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(0, 90)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(430, 45)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Sie können den Thumbnail-Cache auch innerhalb der Fotoverwaltung ein- und ausschalten und leeren. Zum Leeren den Cache dort aus- und danach wieder einschalten."
        Me.Label17.Visible = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(0, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(430, 45)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Hier können Sie die Grundeinstellungen von Operation Center wiederherstellen. Beschreibungen, Lesezeichen, FTP-Zugangsdaten und Textbausteine bleiben erhalten."
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Enabled = False
        Me.CheckBox7.Location = New System.Drawing.Point(0, 50)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 1
        Me.CheckBox7.Text = "Auch die &Lizenz zurücksetzen"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(0, 76)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(250, 26)
        Me.Button9.TabIndex = 2
        Me.Button9.Text = "Grundeinstellungen wiederherstellen"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(0, 120)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabIndex = 3
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Persönlichen Einstellungsordner öffnen"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(0, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(430, 30)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Sie können für einige Funktionen individuelle Anwendungen als Standard festlegen:"
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(0, 34)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.TabIndex = 1
        Me.CheckBox9.Text = "Internen Editor verwenden"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Folgende Anwendung verwenden:"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(366, 57)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.TabIndex = 3
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "auswählen"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(18, 74)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(400, 20)
        Me.TextBox1.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(0, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "Fotoverwaltung:"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(0, 126)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.TabIndex = 6
        Me.CheckBox10.Text = "Interne Funktion verwenden"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 149)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Folgende Anwendung verwenden:"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Location = New System.Drawing.Point(366, 149)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.TabIndex = 8
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "auswählen"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(18, 166)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(400, 20)
        Me.TextBox2.TabIndex = 9
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(0, 200)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.TabIndex = 10
        Me.CheckBox11.Text = "Internen FTP-Client verwenden"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 223)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Folgende Anwendung verwenden:"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Location = New System.Drawing.Point(366, 223)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.TabIndex = 12
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "auswählen"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(18, 240)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(400, 20)
        Me.TextBox3.TabIndex = 13
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(439, 364)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Übernehmen"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(525, 364)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 26)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Abbrechen"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip1.TabIndex = 12
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.HilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'Form25
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CancelButton = Me.Button2
        Me.ClientSize = New System.Drawing.Size(617, 402)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Step1)
        Me.Controls.Add(Me.Step2)
        Me.Controls.Add(Me.Step3)
        Me.Controls.Add(Me.Step4)
        Me.Controls.Add(Me.Step5)
        Me.Controls.Add(Me.Step6)
        Me.Controls.Add(Me.Step7)
        Me.Controls.Add(Me.Step8)
        Me.Controls.Add(Me.Step9)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form25"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Optionen"
        Me.Step1.ResumeLayout(False)
        Me.Step1.PerformLayout()
        Me.Step2.ResumeLayout(False)
        Me.Step2.PerformLayout()
        Me.Step3.ResumeLayout(False)
        Me.Step3.PerformLayout()
        Me.Step4.ResumeLayout(False)
        Me.Step4.PerformLayout()
        Me.Step5.ResumeLayout(False)
        Me.Step5.PerformLayout()
        Me.Step6.ResumeLayout(False)
        Me.Step6.PerformLayout()
        Me.Step7.ResumeLayout(False)
        Me.Step7.PerformLayout()
        Me.Step8.ResumeLayout(False)
        Me.Step8.PerformLayout()
        Me.Step9.ResumeLayout(False)
        Me.Step9.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel7 As System.Windows.Forms.LinkLabel
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
