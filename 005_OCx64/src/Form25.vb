' Fills the options dialog with captions and the currently saved settings each time initForm runs.
' Form2.lang.Text picks the language: "1" gives English, any other value gives German for every
' caption and list item. Values come from GetSetting under the application's "Settings" and "Boot"
' registry sections. The stored design name is German and is translated for display, the
' Longer_Timeout number selects one of four connection choices, and CheckedListBox1 gets one item
' per on/off setting in a fixed order. At the end the routine resets two flags, disables Apply,
' selects the first category, reloads the plug-in list and starts Timer1.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Partial Public Class Form25
    Inherits Form

    ''' <summary>
    ''' Can run more than once: every list it fills (ListBox1, ComboBox1, ComboBox3,
    ''' CheckedListBox1, ComboBox2) is cleared first, so items are not duplicated when the dialog is
    ''' reopened or the language changes.
    ''' </summary>
    Public Sub initForm()
        ' A statement that raises an error is skipped and execution goes on with the next one, so
        ' one bad registry value or control call does not stop the rest of the form from being
        ' filled.
        On Error Resume Next
        ListBox1.Items.Clear()
        ' Both languages add the categories in the same order, so an index such as 8 means
        ' Language/Sprache in either language, and index 0 is the General page selected at the
        ' end.
        If Form2.lang.Text = "1" Then ' EN
            ListBox1.Items.Add("General")
            ListBox1.Items.Add("Updates")
            ListBox1.Items.Add("Applications")
            ListBox1.Items.Add("Default Settings")
            ListBox1.Items.Add("Internet Access")
            ListBox1.Items.Add("Look & Feel")
            ListBox1.Items.Add("Show Photos")
            ListBox1.Items.Add("Plug-Ins")
            ListBox1.Items.Add("Language")
        Else ' DE
            ListBox1.Items.Add("Allgemein")
            ListBox1.Items.Add("Aktualisierungen")
            ListBox1.Items.Add("Anwendungen")
            ListBox1.Items.Add("Grundeinstellungen")
            ListBox1.Items.Add("Internet-Zugriff")
            ListBox1.Items.Add("Look & Feel")
            ListBox1.Items.Add("Fotoverwaltung")
            ListBox1.Items.Add("Plug-Ins")
            ListBox1.Items.Add("Sprache")
        End If

        ComboBox1.Items.Clear()
        If Form2.lang.Text = "1" Then
            ' The English names are in alphabetical order and the German names below are not, so a
            ' design's position differs between languages; only the text identifies a design,
            ' never the index.
            ComboBox1.Items.Add("Black")
            ComboBox1.Items.Add("Blue")
            ComboBox1.Items.Add("Cyan")
            ComboBox1.Items.Add("Dark Grey")
            ComboBox1.Items.Add("Light Blue")
            ComboBox1.Items.Add("Light Grey")
            ComboBox1.Items.Add("Sandstone")
            ComboBox1.Items.Add("White")
            ' The Design value is always stored under its German name (default "Dunkelgrau"), so
            ' each line maps one German name to its English label; with no stored value the
            ' default gives "Dark Grey", and a name outside these eight leaves ComboBox1.Text
            ' unchanged.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then ComboBox1.Text = "Blue"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then ComboBox1.Text = "Cyan"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then ComboBox1.Text = "Black"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then ComboBox1.Text = "Dark Grey"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Then ComboBox1.Text = "Light Blue"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then ComboBox1.Text = "Light Grey"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then ComboBox1.Text = "Sandstone"
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then ComboBox1.Text = "White"
            Button2.Text = "Cancel"
            Button3.Text = "Apply"
        Else
            ComboBox1.Items.Add("Blau")
            ComboBox1.Items.Add("Zyan")
            ComboBox1.Items.Add("Schwarz")
            ComboBox1.Items.Add("Dunkelgrau")
            ComboBox1.Items.Add("Hellblau")
            ComboBox1.Items.Add("Hellgrau")
            ComboBox1.Items.Add("Sandstein")
            ComboBox1.Items.Add("Weiß")
            ' In German the stored name is shown as it is, because it already matches one of the
            ' items above.
            ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
        End If
        ' Keeps the design as displayed at load, in the display language (for example "Dark Grey"
        ' in English, "Dunkelgrau" in German), not the stored German key.
        oldDesign = ComboBox1.Text

        ComboBox3.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox3.Items.Add("German")
            ComboBox3.Items.Add("English")
        Else
            ComboBox3.Items.Add("Deutsch")
            ComboBox3.Items.Add("Englisch")
        End If

        If Form2.lang.Text = "1" Then
            ' Only the English branch sets captions here; in German the controls keep whatever
            ' text they already have.
            Me.Text = "Options"
            Button4.Text = "Check for updates now"
            Button5.Text = "Enable"
            Button6.Text = "Disable"
            Button7.Text = "Remove"
            Button8.Text = "Clear Cache"
            Button9.Text = "Restore Basic Settings"
            CheckBox1.Text = "Remind searching for updates once a month"
            ' A single & marks the following letter as the Alt-key mnemonic, so this caption shows
            ' "battery" with B underlined.
            CheckBox6.Text = "Show &battery status in the header"
            CheckBox5.Text = "Show &year in the header"
            CheckBox3.Text = "&Enable sound"
            CheckBox4.Text = "&Extended acoustic signals"
            ' "&&" shows a literal ampersand, so the caption reads "drag & drop" with D as the
            ' mnemonic.
            CheckBox2.Text = "Acoustic signal on &drag && drop"
            CheckBox7.Text = "&Also reset the license"
            CheckBox8.Text = "&Use Thumbnail Cache"
            CheckBox9.Text = "Use internal editor"
            CheckBox10.Text = "Use internal function"
            CheckBox11.Text = "Use internal FTP client"
            Label2.Text = "When you select this check box, Operation Center will remind you to search for updates once a month."
            Label3.Text = "Optimise internet functionality for:"
            Label5.Text = "The following plug ins are installed:"
            Label6.Text = "Language:"
            Label9.Text = "You can restore the basic settings of Operation Center here. Descriptions, Bookmarks, FTP login details and text modules will be retained."
            Label10.Text = "You can set individual applications as standard for some functions:"
            Label12.Text = "Use the following application:"
            Label13.Text = "Use the following application:"
            Label14.Text = "Show Photos:"
            Label15.Text = "Use the following application:"
            Label17.Text = "Sie können den Thumbnail-Cache auch innerhalb der Fotoverwaltung ein- und ausschalten und leeren. Zum Leeren den Cache dort aus- und danach wieder einschalten."
            Label17.Text = "Note: You can also switch the thumbnail cache on or off and clear it inside the" & vbCrLf & """Show Photos"" function. To clear switch the cache off then on again there."
            LinkLabel1.Text = "Execute Quick Access when starting Windows"
            LinkLabel2.Text = "Check if a connection to the internet is etablished"
            LinkLabel3.Text = "Open personal settings folder"
            LinkLabel4.Text = "select"
            LinkLabel5.Text = "select"
            LinkLabel6.Text = "select"
            LinkLabel7.Text = "Load optimal settings for touch operation"
            ' The link is placed so its right edge matches TextBox1's right edge: with
            ' TextBox1.Left 100, Width 300 and a link Width of 40, Left becomes 360. LinkLabel5
            ' and LinkLabel6 are placed the same way against TextBox2 and TextBox3.
            LinkLabel4.Left = TextBox1.Left + TextBox1.Width - LinkLabel4.Width
            LinkLabel5.Left = TextBox2.Left + TextBox2.Width - LinkLabel5.Width
            LinkLabel6.Left = TextBox3.Left + TextBox3.Width - LinkLabel6.Width
        End If

        ' Only a stored "EN" selects English; any other value, including a missing key (default
        ' "DE"), selects German. Form2.lang decides only which spelling of the item is shown, not
        ' which language is selected.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE") = "EN" Then
            If Form2.lang.Text = "1" Then ' EN
                ComboBox3.Text = "English"
            Else ' DE
                ComboBox3.Text = "Englisch"
            End If

        Else
            If Form2.lang.Text = "1" Then ' EN
                ComboBox3.Text = "German"
            Else ' DE
                ComboBox3.Text = "Deutsch"
            End If

        End If

        CheckedListBox1.Items.Clear()
        ' Each block adds exactly one item whose check state comes from one registry value, so the
        ' item positions are fixed: 0 Show_Hidden, 1 Preview_Limit, 2 Preview_on_2nd_Screen, 3
        ' Fast_read, 4 Show_Keys, 5 Show_Status, 6 View_transp, 7 Color_Gradient, 8 Move_Resize, 9
        ' Use_PowerShell, 10 Use_Internal_USB, 11 Internal_Editor.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show hidden files", True)
            Else ' DE
                CheckedListBox1.Items.Add("Versteckte Dateien anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show hidden files", False)
            Else ' DE
                CheckedListBox1.Items.Add("Versteckte Dateien anzeigen", False)
            End If
        End If

        ' The default here is 1, so with no stored value the item starts checked; the defaults for
        ' Show_Hidden, Preview_on_2nd_Screen, Fast_read and Use_PowerShell are 0, so those start
        ' unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Do not show files > 10 MB as preview", True)
            Else ' DE
                CheckedListBox1.Items.Add("Dateien > 10 MB nicht als Vorschau anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Do not show files > 10 MB as preview", False)
            Else ' DE
                CheckedListBox1.Items.Add("Dateien > 10 MB nicht als Vorschau anzeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show preview on second screen", True)
            Else ' DE
                CheckedListBox1.Items.Add("Vorschau auf zweitem Bildschirm anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show preview on second screen", False)
            Else ' DE
                CheckedListBox1.Items.Add("Vorschau auf zweitem Bildschirm anzeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Do not show individual icons (faster)", True)
            Else ' DE
                CheckedListBox1.Items.Add("Keine individuellen Icons zeigen (schneller)", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Do not show individual icons (faster)", False)
            Else ' DE
                CheckedListBox1.Items.Add("Keine individuellen Icons zeigen (schneller)", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show assignment of keys", True)
            Else ' DE
                CheckedListBox1.Items.Add("Tastenbelegung anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show assignment of keys", False)
            Else ' DE
                CheckedListBox1.Items.Add("Tastenbelegung anzeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show status bar", True)
            Else ' DE
                CheckedListBox1.Items.Add("Status anzeigen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Show status bar", False)
            Else ' DE
                CheckedListBox1.Items.Add("Status anzeigen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "View_transp", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Fade when viewing images", True)
            Else ' DE
                CheckedListBox1.Items.Add("Transparenzeffekt beim Betrachten von Bildern", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Fade when viewing images", False)
            Else ' DE
                CheckedListBox1.Items.Add("Transparenzeffekt beim Betrachten von Bildern", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Color gradient as background of file preview", True)
            Else ' DE
                CheckedListBox1.Items.Add("Farbverlauf als Hintergrund der Dateivorschau", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Color gradient as background of file preview", False)
            Else ' DE
                CheckedListBox1.Items.Add("Farbverlauf als Hintergrund der Dateivorschau", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Move window beyond the left edge of the screen to optimise size", True)
            Else ' DE
                CheckedListBox1.Items.Add("Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Move window beyond the left edge of the screen to optimise size", False)
            Else ' DE
                CheckedListBox1.Items.Add("Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Run the Windows PowerShell on ""Go To - Command Line""", True)
            Else ' DE
                CheckedListBox1.Items.Add("Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Run the Windows PowerShell on ""Go To - Command Line""", False)
            Else ' DE
                CheckedListBox1.Items.Add("Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Run internal wizard on ""Access to USB device""", True)
            Else ' DE
                CheckedListBox1.Items.Add("Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Run internal wizard on ""Access to USB device""", False)
            Else ' DE
                CheckedListBox1.Items.Add("Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten", False)
            End If
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Edit files using the internal editor", True)
            Else ' DE
                CheckedListBox1.Items.Add("Dateien mit dem integrierten Editor bearbeiten", True)
            End If
        Else
            If Form2.lang.Text = "1" Then ' EN
                CheckedListBox1.Items.Add("Edit files using the internal editor", False)
            Else ' DE
                CheckedListBox1.Items.Add("Dateien mit dem integrierten Editor bearbeiten", False)
            End If
        End If

        ' The four items are numbered 0, 1, 2 and 9 in the registry rather than 0 to 3: a stored 9
        ' selects the fourth item, "Disable Internet features", and any other value such as 3
        ' selects none of them.
        ComboBox2.Items.Clear()
        If Form2.lang.Text = "1" Then
            ComboBox2.Items.Add("Normal Internet connections")
            ComboBox2.Items.Add("Slow or mobile Internet connections")
            ComboBox2.Items.Add("Very slow Internet connections")
            ComboBox2.Items.Add("Disable Internet features")
            ' GetSetting returns a string, which is converted implicitly for the numeric
            ' comparison; the key is read again on each of these lines.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 0 Then ComboBox2.Text = "Normal Internet connections"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then ComboBox2.Text = "Slow or mobile Internet connections"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then ComboBox2.Text = "Very slow Internet connections"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then ComboBox2.Text = "Disable Internet features"
        Else
            ComboBox2.Items.Add("Normale Internet-Verbindungen")
            ComboBox2.Items.Add("Langsamere oder mobile Internet-Verbindungen")
            ComboBox2.Items.Add("Sehr langsame Internet-Verbindungen")
            ComboBox2.Items.Add("Internet-Funktionen deaktivieren")
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 0 Then ComboBox2.Text = "Normale Internet-Verbindungen"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then ComboBox2.Text = "Sehr langsame Internet-Verbindungen"
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then ComboBox2.Text = "Internet-Funktionen deaktivieren"
        End If

        ' Each check box is set both ways, so values left over from an earlier opening of the
        ' dialog are always overwritten.
        If GetSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) = 1 Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) = 1 Then CheckBox5.Checked = True Else CheckBox5.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then CheckBox6.Checked = True Else CheckBox6.Checked = False
        ' An empty Individual_Editor means the internal editor is used and CheckBox9 is checked;
        ' otherwise the stored path goes into TextBox1 and CheckBox9 is unchecked. Everything
        ' after Else on this single line, including the statement after the colon, belongs to the
        ' Else part.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") = "" Then CheckBox9.Checked = True Else TextBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", "") : CheckBox9.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then CheckBox10.Checked = True Else TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") : CheckBox10.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then CheckBox11.Checked = True Else TextBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") : CheckBox11.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then CheckBox3.Checked = True Else CheckBox3.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 1 Then CheckBox4.Checked = True Else CheckBox4.Checked = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 1 Then CheckBox2.Checked = True Else CheckBox2.Checked = False
        ' CheckBox7 is only ever enabled here, never disabled. It is enabled when the stored Boot
        ' value named "$$$" equals the right-hand literal. When the value is absent, GetSetting
        ' returns the first literal, which differs from the second, so the box keeps its earlier
        ' state.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then CheckBox7.Enabled = True
        ' The meaning is reversed here: No_TnCache = 1 means the thumbnail cache is off, so
        ' CheckBox8 ("Use Thumbnail Cache") is unchecked; 0 or a missing key leaves it checked.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then CheckBox8.Checked = False Else CheckBox8.Checked = True

        ' Reset on every initialisation, so a thumbnail-cache change recorded during an earlier
        ' opening of the dialog does not carry over.
        thumbCacheUpdate = 0

        ' Set after all controls are filled, so Apply ends up disabled whatever the assignments
        ' above may have triggered.
        Button3.Enabled = False
        ' Hidden even though its text was set above; it stays invisible until some other code
        ' shows it.
        Label17.Visible = False
        ' Selects the first category, General/Allgemein, which is at index 0 in both languages.
        ListBox1.SelectedIndex = 0
        ' The flag is reset before the plug-in list is rebuilt.
        reloadPlugins = 0
        loadPlugInList()

        ' Started last, only once every control holds its loaded value.
        Timer1.Enabled = True
    End Sub
End Class
