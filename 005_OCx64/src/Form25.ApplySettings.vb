' Apply writes the options form's controls into the VB settings store (SaveSetting/GetSetting
' under "Operation Center x64 Platform") and then applies the visible changes to Form1. It first
' resets a group of on/off keys to 0 and sets each back to 1 only when its German or English label
' is checked in CheckedListBox1, so an unchecked item ends as 0. A changed design, compared with
' oldDesign, or a changed language, compared with the stored Boot language, sets a restart flag.
' When that flag is set, the user is warned, temporary quit flags are stored and Form1.restartApp
' runs, skipping the later steps. Otherwise the method may clear thumbnail cache files, reloads
' plugins when reloadPlugins is 1, calls Form1.updateSomeSettings and disables Button3.
Imports System.IO

Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Design name compared with the untranslated ComboBox1.Text in Apply; any difference forces a
    ''' restart. Apply reads it but never assigns it.
    ''' </summary>
    Dim oldDesign As String
    ''' <summary>
    ''' Declared As Object and compared with 1 by late binding; while either holds Nothing, its
    ''' check in Apply is false and the related step is skipped.
    ''' </summary>
    Dim reloadPlugins, thumbCacheUpdate As Object
    ''' <summary>
    ''' Saves every option, updates Form1 and either restarts the application or finishes with
    ''' cache, plugin and refresh steps.
    ''' </summary>
    Sub Apply()
        ' Any failing statement, such as a missing OCx64.inf or a file that cannot be deleted, is
        ' skipped and the next statement runs, so the remaining settings are still saved and no
        ' error is shown.
        On Error Resume Next
        'Einstellungen des Optionsmenü auf "off" gestellt, damit sie bei in folgenden if's aktiviert werden können
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", (0))
        SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", (0))
        Dim Design As String
        ' Newrestart becomes 1 when the design or language changed; sprachenReboot marks only the
        ' language change, which also rewrites OCx64.inf.
        Dim Newrestart As Integer = 0
        ' tastenAnzeige and statusAnzeige copy the Show_Keys and Show_Status choices so Form1 can
        ' be updated without reading the store back.
        Dim statusAnzeige, tastenAnzeige, Alles_Anzeigen, sprachenReboot, padding As Integer
        padding = 0
        tastenAnzeige = 0
        statusAnzeige = 0
        ' Each checked item is compared with both the German and the English label, so the list
        ' works in either language. Text that matches no label changes nothing and leaves its key
        ' at the 0 written above. Matching is exact, so the labels here must be edited together
        ' with the list items.
        For Alles_Anzeigen = 0 To CheckedListBox1.CheckedItems.Count - 1
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Versteckte Dateien anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Dateien > 10 MB nicht als Vorschau anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Vorschau auf zweitem Bildschirm anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Keine individuellen Icons zeigen (schneller)" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Tastenbelegung anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1)
                tastenAnzeige = 1
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Status anzeigen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1)
                statusAnzeige = 1
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Transparenzeffekt beim Betrachten von Bildern" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Farbverlauf als Hintergrund der Dateivorschau" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1)

            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Fenster über linken Bildschirmrand hinaus schieben, um Größe zu optimieren" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1)
            End If
            ' A doubled quote inside a VB string is one literal quote character, so the list item
            ' must contain the quotes around the menu path.
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Unter ""Wechseln zu - Eingabeaufforderung"" die Windows PowerShell ausführen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Unter ""Zugriff auf USB-Gerät"" internen Assistenten starten" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Dateien mit dem integrierten Editor bearbeiten" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)
            End If

            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Show hidden files" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Do not show files > 10 MB as preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Show preview on second screen" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Do not show individual icons (faster)" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Fast_read", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Show assignment of keys" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1)
                tastenAnzeige = 1
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Show status bar" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1)
                statusAnzeige = 1
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Fade when viewing images" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "View_transp", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Color gradient as background of file preview" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", 1)

            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Move window beyond the left edge of the screen to optimise size" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Run the Windows PowerShell on ""Go To - Command Line""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Run internal wizard on ""Access to USB device""" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1)
            End If
            If CheckedListBox1.CheckedItems(Alles_Anzeigen).ToString = "Edit files using the internal editor" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)
            End If

        Next Alles_Anzeigen
        ' GetSetting returns a string, and the default 0 is used when the key is absent; a stored
        ' 1 keeps the main menu bar visible.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", (0)) = 1 Then
            padding = 1
        End If

        ' Menu bar and key display are only changed outside full-screen mode, where their current
        ' visibility is kept. The status bars below are updated in both modes.
        If Form1.GanzerBildschirmToolStripMenuItem.Checked = False Then
            If padding = 1 Then
                Form1.MenuStrip1.Visible = True
            Else
                Form1.MenuStrip1.Visible = False
            End If
            If tastenAnzeige = 1 Then
                Form1.Tastenbelegung.Visible = True
            Else
                Form1.Tastenbelegung.Visible = False
            End If
        End If
        If statusAnzeige = 1 Then
            Form1.Status1.Visible = True
            Form1.Status2.Visible = True
        Else
            Form1.Status1.Visible = False
            Form1.Status2.Visible = False
        End If


        ' The connection choice maps to Longer_Timeout: the normal choice deletes the key, slow
        ' stores 1, very slow stores 2 and disabling Internet features stores 9. A text matching
        ' none of the eight labels leaves the stored value as it was.
        If ComboBox2.Text = "Normale Internet-Verbindungen" Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout")
        End If
        If ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 1)
        End If
        If ComboBox2.Text = "Sehr langsame Internet-Verbindungen" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 2)
        End If
        If ComboBox2.Text = "Internet-Funktionen deaktivieren" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 9)
        End If
        If ComboBox2.Text = "Normal Internet connections" Then
            DeleteSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout")
        End If
        If ComboBox2.Text = "Slow or mobile Internet connections" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 1)
        End If
        If ComboBox2.Text = "Very slow Internet connections" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 2)
        End If
        If ComboBox2.Text = "Disable Internet features" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 9)
        End If

        ' With Form2.lang.Text equal to "1", the English design names are translated before
        ' saving, so those eight designs are stored under their German names. For example "Light
        ' Grey" is saved as "Hellgrau". Names not in the list are saved unchanged.
        Design = ComboBox1.Text
        If Form2.lang.Text = "1" Then
            If Design = "Cyan" Then
                Design = "Zyan"
            End If
            If Design = "Black" Then
                Design = "Schwarz"
            End If
            If Design = "Blue" Then
                Design = "Blau"
            End If
            If Design = "Light Blue" Then
                Design = "Hellblau"
            End If
            If Design = "Light Grey" Then
                Design = "Hellgrau"
            End If
            If Design = "Dark Grey" Then
                Design = "Dunkelgrau"
            End If
            If Design = "Sandstone" Then
                Design = "Sandstein"
            End If
            If Design = "White" Then
                Design = "Weiß"
            End If
        End If


        SaveSetting("Operation Center x64 Platform", "Settings", "Design", (Design))
        ' The restart test uses ComboBox1.Text, not the translated Design, so it compares the name
        ' as shown in the combo box.
        If ComboBox1.Text = oldDesign Then

        Else
            Newrestart = 1
        End If

        ' Each checkbox writes 1 or 0 explicitly, so its key always reflects the current state
        ' after Apply.
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 0)
        End If
        If CheckBox3.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound", 0)
        End If
        If CheckBox4.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 0)
        End If
        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 0)
        End If
        If CheckBox5.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Year", 0)
        End If
        If CheckBox6.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 1)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0)
        End If
        ' Jahreszahl on Form1 stays visible while either the year or the battery status is
        ' enabled, and is hidden only when both are off.
        If CheckBox5.Checked = True Or CheckBox6.Checked = True Then
            Form1.Jahreszahl.Visible = True
        Else
            Form1.Jahreszahl.Visible = False
        End If
        sprachenReboot = 0

        Dim language2 As String
        ' The previous language defaults to "DE" when none is stored, so a first switch to English
        ' counts as a change and triggers a restart.
        language2 = GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE")
        ' Any combo box text other than "English" or "Englisch" is stored as DE.
        If ComboBox3.Text = "English" Or ComboBox3.Text = "Englisch" Then
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", "EN")
            If language2 = "EN" Then
            Else
                Newrestart = 1
                sprachenReboot = 1
            End If
        Else
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", "DE")
            If language2 = "DE" Then
            Else
                Newrestart = 1
                sprachenReboot = 1
            End If
        End If


        ' Reads back the Color_Gradient value written by the loop above, so the preview panel
        ' follows the choice just made.
        If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", (0)) = 1 Then
            Form1.showColorGradientAgain()
        Else
            Form1.Panel27.BackgroundImage = Nothing
        End If

        ' A checked CheckBox9, 10 or 11 removes the custom program setting. An unchecked one
        ' stores the text box content as it is, even when empty.
        If CheckBox9.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", TextBox1.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_Editor")
        End If
        If CheckBox10.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", TextBox2.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung")
        End If
        If CheckBox11.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", TextBox3.Text)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Individual_FTP")
        End If
        ' On a language change, OCx64.inf next to the executable is rewritten only when the
        ' program runs from a drive that is not of type Fixed.
        If sprachenReboot = 1 Then
            Dim gef11, gef12, gef13, gef14, gef15 As String
            Dim start7 As Integer = 0
            Dim laufwerk2 As DriveInfo
            Dim laufwerke2() As DriveInfo
            laufwerke2 = DriveInfo.GetDrives()
            For Each laufwerk2 In laufwerke2
                ' Compares the first two characters of each drive name and of the program folder
                ' without regard to case, for example "E:\" and "e:\Tools" both give "e:". A
                ' folder starting with "\\" matches no drive, so start7 stays 0.
                If LCase(Microsoft.VisualBasic.Left(laufwerk2.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                    If laufwerk2.DriveType = DriveType.Fixed Then
                    Else
                        start7 = 1
                    End If
                End If
            Next
            If start7 = 1 Then
                gef11 = ""
                gef12 = ""
                gef14 = ""
                gef15 = ""
                ' Reads the first five lines through file number 19. The third line goes into
                ' gef14 and the fourth into gef13, and both are written back in that same order,
                ' so their positions are kept.
                FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Input)
                gef11 = LineInput(19)
                gef12 = LineInput(19)
                gef14 = LineInput(19)
                gef13 = LineInput(19)
                gef15 = LineInput(19)

                FileClose(19)

                ' Output mode replaces the file: the first four lines are written back, the fifth
                ' becomes the newly stored language code, and any further lines are not written.
                FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Output)
                PrintLine(19, gef11)
                PrintLine(19, gef12)
                PrintLine(19, gef14)
                PrintLine(19, gef13)
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language", "DE"))
                FileClose(19)
            End If
        End If

        If Newrestart = 1 Then
            If Form2.lang.Text = "1" Then

                MsgBox("Operation Center will be restarted now. Please save your work before proceeding if the editor should be used.", MsgBoxStyle.Exclamation, Me.Text)
            Else
                MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren, falls der Editor geöffnet sein sollte.", MsgBoxStyle.Exclamation, Me.Text)
            End If
            ' Quit_all and Start_Uninst are stored before restartApp is called. Exit Sub then
            ' skips the thumbnail, plugin and refresh steps, Label17 and Button3.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", (1))
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", (1))

            Form1.restartApp()
            Exit Sub
        Else
            ' Only when thumbCacheUpdate is 1: a checked CheckBox8 keeps the cache by storing
            ' No_TnCache 0. Otherwise No_TnCache is set to 1 and the cached files are deleted
            ' under a wait cursor.
            If thumbCacheUpdate = 1 Then
                If CheckBox8.Checked = True Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0)
                Else
                    Me.Cursor = Cursors.WaitCursor
                    SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 1)
                    Dim dirloeschen As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
                    ' Dir finds each .info file in the Thumbnails folder, and Dir() without
                    ' arguments continues the same search until it returns an empty string.
                    Dim gef As String = Dir(dirloeschen & "*.info", FileAttribute.Normal)
                    Do Until gef = ""
                        My.Computer.FileSystem.DeleteFile(dirloeschen & gef)
                        ' Removes the file that has the same name without its five-character
                        ' ".info" ending, for example "photo.jpg.info" leads to deleting
                        ' "photo.jpg".
                        My.Computer.FileSystem.DeleteFile(dirloeschen & Microsoft.VisualBasic.Left(gef, Len(gef) - 5))
                        gef = Dir()

                    Loop
                    Me.Cursor = Cursors.Arrow
                End If

            End If
        End If
        ' Reached only when no restart is needed; Label17 is hidden and Button3 disabled after the
        ' new settings have been pushed to Form1.
        Label17.Visible = False
        If reloadPlugins = 1 Then
            Form1.LoadPlugins()
        End If
        ' Runs after the store is fully written, so Form1 reads the values saved by this call.
        Form1.updateSomeSettings()
        Button3.Enabled = False

    End Sub

End Class
