' Sets up drive shortcut buttons, plug-in menu entries and startup bookkeeping for the main form,
' mostly from the file system and the per-user settings store. EinlesenLaufwerke lays out two
' parallel rows of up to five drive buttons and shrinks them until they fit; LoadPlugins fills
' three plug-in menus from descriptor files. The remaining routines refresh self-test values,
' rebuild an app list through Form3, react to leftover file-operation markers, look up
' descriptions and gate sound signals by a start time. Every routine except the two signal
' routines suppresses errors, so a failing statement is skipped rather than ending the routine.
' LoadPlugins and getDescrFromFile both use file channel 1, so one must close it before the other
' opens it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Declaration"
#End Region

    Sub EinlesenLaufwerke()
        ' Errors are suppressed so a drive whose properties cannot be read does not stop the scan
        ' or the layout.
        On Error Resume Next
        Dim l, tx As Double
        Dim r, rn As Integer

        Dim tempWerte As Double
        ' The usable width is the smaller of the two panels' widths minus 2.25 tab widths, so both
        ' rows are fitted to the narrower panel.
        tempWerte = Panel14.Width - (Tab1.Width * 2.25)
        If tempWerte > Panel15.Width - (Tab2.Width * 2.25) Then
            tempWerte = Panel15.Width - (Tab2.Width * 2.25)
        End If

        ' rn is the index of the last drive button to show, capped at 4 because only five buttons
        ' (A to E) exist per row.
        rn = My.Computer.FileSystem.Drives.Count - 1
        If rn > 4 Then rn = 4

        ' Half of Panel14's left offset is used as the gap between neighbouring buttons.
        l = Fix(Panel14.Left / 2)
        tx = 0

        laufwerksListe = ""

        'Einlesen der vorhanden Laufwerke
        Dim s As String
        For r = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The label starts with the first two characters of the drive root, for example "C:",
            ' and gets the volume label in brackets when one exists.
            s = VB.Left(My.Computer.FileSystem.Drives.Item(r).ToString, 2)
            If My.Computer.FileSystem.Drives.Item(r).VolumeLabel = "" Then
            Else
                s = s & " [" & My.Computer.FileSystem.Drives.Item(r).VolumeLabel & "]"
            End If

            ' Labels are joined with no separator between them.
            laufwerksListe = laufwerksListe & s

            'Vordefinieren mit vorhandenen Laufwerken
            If r = 0 And rn >= 0 Then
                nav1A.Text = s
                nav2A.Text = s
            End If
            If r = 1 And rn >= 1 Then
                nav1B.Text = s
                nav2B.Text = s
            End If
            If r = 2 And rn >= 2 Then
                nav1C.Text = s
                nav2C.Text = s
            End If
            If r = 3 And rn >= 3 Then
                nav1D.Text = s
                nav2D.Text = s
            End If
            If r = 4 And rn >= 4 Then
                nav1E.Text = s
                nav2E.Text = s
            End If
        Next r


5:
        ' Layout pass: button A keeps its position and each later button starts one gap after the
        ' previous one's right edge, with the second row copying the first row's positions. tx
        ' ends as the right edge of the last placed button.
        For z = 0 To 4
            If z = 0 And rn >= 0 Then
                tx = nav1A.Left + nav1A.Width
                nav1A.Visible = True
                nav2A.Visible = True
            End If
            If z = 1 And rn >= 1 Then
                nav1B.Left = tx + l
                nav2B.Left = tx + l
                tx = nav1B.Left + nav1B.Width
                nav1B.Visible = True
                nav2B.Visible = True
            End If
            If z = 2 And rn >= 2 Then
                nav1C.Left = tx + l
                nav2C.Left = tx + l
                tx = nav1C.Left + nav1C.Width
                nav1C.Visible = True
                nav2C.Visible = True
            End If
            If z = 3 And rn >= 3 Then
                nav1D.Left = tx + l
                nav2D.Left = tx + l
                tx = nav1D.Left + nav1D.Width
                nav1D.Visible = True
                nav2D.Visible = True
            End If
            If z = 4 And rn >= 4 Then
                nav1E.Left = tx + l
                nav2E.Left = tx + l
                tx = nav1E.Left + nav1E.Width
                nav1E.Visible = True
                nav2E.Visible = True
            End If
        Next

        'WiederEinlesen
        If rn >= 4 And nav1E.Left + (l * 3) + nav1E.Width + nav1F.Width > tempWerte Then
            rn = 3
            GoTo 5
        ElseIf rn >= 3 And nav1D.Left + (l * 3) + nav1D.Width + nav1F.Width > tempWerte Then
            rn = 2
            GoTo 5
        ElseIf rn >= 2 And nav1C.Left + (l * 3) + nav1C.Width + nav1F.Width > tempWerte Then
            rn = 1
            GoTo 5
        ElseIf rn >= 1 And nav1B.Left + (l * 3) + nav1B.Width + nav1F.Width > tempWerte Then
            rn = 0
            GoTo 5
        ElseIf rn >= 0 And nav1A.Left + (l * 3) + nav1A.Width + nav1F.Width > tempWerte Then
            rn = -1
            GoTo 5
        End If

        ' Buttons for drive indexes that do not exist are hidden; this only matters when fewer
        ' than five drives are present.
        If My.Computer.FileSystem.Drives.Count - 1 = 0 Then
            nav1B.Visible = False
            nav2B.Visible = False
            nav1C.Visible = False
            nav2C.Visible = False
            nav1D.Visible = False
            nav2D.Visible = False
            nav1E.Visible = False
            nav2E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 1 Then
            nav1C.Visible = False
            nav2C.Visible = False
            nav1D.Visible = False
            nav2D.Visible = False
            nav1E.Visible = False
            nav2E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 2 Then
            nav1D.Visible = False
            nav2D.Visible = False
            nav1E.Visible = False
            nav2E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 3 Then
            nav1E.Visible = False
            nav2E.Visible = False
        End If

        ' Buttons dropped by the fit check are hidden as well; when rn is -1 every drive button in
        ' both rows is hidden.
        If rn = -1 Then
            nav1A.Visible = False
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
            nav2A.Visible = False
            nav2B.Visible = False
            nav2C.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        ElseIf rn = 0 Then
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
            nav2B.Visible = False
            nav2C.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        ElseIf rn = 1 Then
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
            nav2C.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        ElseIf rn = 2 Then
            nav1D.Visible = False
            nav1E.Visible = False
            nav2D.Visible = False
            nav2E.Visible = False
        ElseIf rn = 3 Then
            nav1E.Visible = False
            nav2E.Visible = False
        End If

        ' Button F follows the last shown drive button, or takes button A's place when no drive
        ' button is shown.
        If rn = -1 Then
            nav1F.Left = nav1A.Left
            nav2F.Left = nav2A.Left
        Else
            nav1F.Left = tx + l
            nav2F.Left = tx + l
        End If

    End Sub

    Sub updateSelftestValues()
        On Error Resume Next
        Dim xLink As String

        ' Exactly 22 entries, matching the 0 to 21 loop below; each name is resolved against the
        ' application directory.
        Dim e As String() = New String() {
            "OCx64.exe",
            "OCx64.exe.manifest",
            "OCx64A.exe",
            "OCx64A.exe.manifest",
            "OCx64Ext.exe",
            "OCx64Ext.exe.manifest",
            "OCCmpr.exe",
            "OCCmpr.exe.manifest",
            "OCEdit.exe",
            "OCEdit.exe.manifest",
            "OCFix.exe",
            "JALMETEC.exe",
            "JALMETEC.exe.manifest",
            "OCHelp.exe",
            "OCHelp.exe.manifest",
            "LorriBex.exe",
            "LorriBex.exe.manifest",
            "OCPreviewExt.exe",
            "OCSZ.exe",
            "OCSZ.exe.manifest",
            "zip",
            "OCx64.och"}


        Dim Z6(21) As Object

        ' The value finally stored for each file is its length plus seven times a checksum, the
        ' first save being overwritten under the same key. The checksum is three times the index
        ' plus the character codes of the MD5 text shown by Form2. Example: index 2 and MD5 text
        ' "ab" give 6+97+98 = 201, so the stored value is length + 1407.
        For IndexValue As Integer = 0 To 21
            SaveSetting("Operation Center x64 Platform", "Selfdiag", "Val_" & IndexValue.ToString, FileLen(My.Application.Info.DirectoryPath & "\" & e(IndexValue)).ToString)

            Form2.CalculateMD5(My.Application.Info.DirectoryPath & "\" & e(IndexValue))

            Dim MD5Z00 As Integer = IndexValue * 3
            Dim X00 As Integer

            For X00 = 1 To Len(Form2.MD5.Text)
                MD5Z00 = MD5Z00 + Asc(VB.Right(VB.Left(Form2.MD5.Text, X00), 1))
            Next X00

            SaveSetting("Operation Center x64 Platform", "Selfdiag", "Val_" & IndexValue.ToString, (FileLen(My.Application.Info.DirectoryPath & "\" & e(IndexValue)) + (MD5Z00 * 7)).ToString)

        Next

        ' The current boot update value, or "-" when none is stored, is copied into the
        ' last-update key.
        xLink = GetSetting("Operation Center x64 Platform", "Boot", "Update", "-")
        SaveSetting("Operation Center x64 Platform", "Boot", "Last_Update", xLink)

    End Sub

    Sub updateApps()
        On Error Resume Next
        ' The timer is stopped while the list and temp file are rebuilt so its handler does not
        ' run against a half-filled state.
        Timer15.Enabled = False
        ListView4.Items.Clear()

        Form3.Close()

        ' The search is set to the shared Start Menu folder for shortcut files, with action code
        ' 2.
        Form3.dirPath.Text = "C:\ProgramData\Microsoft\Windows\Start Menu\"
        Form3.txtSearchSpec.Text = "*.lnk"
        Form3.Action.Text = "2"
        Form3.addFilesizes.Text = ""

        ' Channel 9 is open only around the search call, so anything the search writes to channel
        ' 9 goes into the apps temp file.
        FileOpen(9, Form2.WorkDir.Text & "~apps.tmp", OpenMode.Output)
        Form3.cmdSearch0()
        FileClose(9)

        TextBox2.Text = ""
        ' Re-enabling with a 1 ms interval makes the timer tick almost immediately after this
        ' routine returns.
        Timer15.Interval = 1
        Timer15.Enabled = True
    End Sub

    Sub LoadPlugins()
        On Error Resume Next
        Dim MyFile As String

        Dim PD As Integer = 1, PE As Integer = 1, PK As Integer = 1

        Dim y As String
        Dim m1 As String
        Dim m2 As String
        Dim m3 As String
        Dim m4 As String
        Dim m5 As String
        Dim m6 As String
        Dim m7 As String

        ' All plug-in items and the three menu entries are hidden first, so only plug-ins found in
        ' this pass end up visible.
        PluginD1ToolStripMenuItem.Visible = False
        PluginD2ToolStripMenuItem.Visible = False
        PluginD3ToolStripMenuItem.Visible = False
        PluginD4ToolStripMenuItem.Visible = False
        PluginD5ToolStripMenuItem.Visible = False
        PluginE1ToolStripMenuItem.Visible = False
        PluginE2ToolStripMenuItem.Visible = False
        PluginE3ToolStripMenuItem.Visible = False
        PluginE4ToolStripMenuItem.Visible = False
        PluginE5ToolStripMenuItem.Visible = False
        PluginK1ToolStripMenuItem.Visible = False
        PluginK2ToolStripMenuItem.Visible = False
        PluginK3ToolStripMenuItem.Visible = False
        PluginK4ToolStripMenuItem.Visible = False
        PluginK5ToolStripMenuItem.Visible = False
        ToolStripMenuItem17.Visible = False
        ToolStripMenuItem10.Visible = False
        ToolStripMenuItem23.Visible = False

        y = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        y = y & "\Operation Center x64 Platform\Plug-Ins\"
        ' The plug-in folder and its Temp subfolder are created under the user's documents folder
        ' if they are missing.
        If Not My.Computer.FileSystem.DirectoryExists(y) Then My.Computer.FileSystem.CreateDirectory(y)
        If Not My.Computer.FileSystem.DirectoryExists(y & "Temp\") Then My.Computer.FileSystem.CreateDirectory(y & "Temp\")

        MyFile = Dir$(y & "*.ocpl", vbNormal)   ' Rufe erste Datei ab.
        Do While MyFile <> ""   ' Starte Schleife.

            FileOpen(1, y & MyFile, OpenMode.Input)

            m1 = LineInput(1)
            m2 = LineInput(1)
            m3 = LineInput(1)
            m4 = LineInput(1)
            m5 = LineInput(1)
            m6 = LineInput(1)
            m7 = LineInput(1)

            FileClose(1)

            ' Files whose first line does not match the header exactly are skipped.
            If m1 = "#Operation Center Plug-In/Platform x64" Then
            Else
                GoTo 10 ' NextItem
            End If

            ' Spaces are removed and comparisons are lowercase, so "Menue_File = TRUE" counts as a
            ' file-menu flag.
            m5 = m5.Replace(" ", "")
            m6 = m6.Replace(" ", "")
            m7 = m7.Replace(" ", "")

            ' All capacity checks run before any item is assigned, so a plug-in asking for a full
            ' menu is rejected for all its menus. Each menu holds five plug-ins; a sixth file-menu
            ' plug-in finds PD at 6 and shows the message. Language code "1" selects English text,
            ' any other value German.
            If LCase(m5) = "menue_file=true" Or LCase(m6) = "menue_file=true" Or LCase(m7) = "menue_file=true" Then
                If Form2.lang.Text = "1" Then
                    If PD > 5 Then
                        MsgBox("The following plugin could not be loaded:" & vbNewLine & m2 & vbNewLine & vbNewLine & "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                Else
                    If PD > 5 Then
                        MsgBox("Das folgende Plug-In konnte nicht geladen werden:" & vbNewLine & m2 & vbNewLine & vbNewLine & "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                End If
            End If

            If LCase(m5) = "menue_extras=true" Or LCase(m6) = "menue_extras=true" Or LCase(m7) = "menue_extras=true" Then
                If Form2.lang.Text = "1" Then
                    If PE > 5 Then
                        MsgBox("The following plugin could not be loaded:" & vbNewLine & m2 & vbNewLine & vbNewLine & "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                Else
                    If PE > 5 Then
                        MsgBox("Das folgende Plug-In konnte nicht geladen werden:" & vbNewLine & m2 & vbNewLine & vbNewLine & "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                End If
            End If

            If LCase(m5) = "menue_context=true" Or LCase(m6) = "menue_context=true" Or LCase(m7) = "menue_context=true" Then
                If Form2.lang.Text = "1" Then
                    If PK > 5 Then
                        MsgBox("The following plugin could not be loaded:" & vbNewLine & m2 & vbNewLine & vbNewLine & "The number of maximum possible plugins has been reached.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                Else
                    If PK > 5 Then
                        MsgBox("Das folgende Plug-In konnte nicht geladen werden:" & vbNewLine & m2 & vbNewLine & vbNewLine & "Die Anzahl der maximal möglichen Plug-Ins ist erreicht.", MsgBoxStyle.Critical)
                        GoTo 10
                    End If
                End If
            End If

            ' A plug-in can appear in several menus; each menu's counter picks the next free slot
            ' and then advances.
            If LCase(m5) = "menue_file=true" Or LCase(m6) = "menue_file=true" Or LCase(m7) = "menue_file=true" Then
                If PD = 1 Then
                    PluginD1ToolStripMenuItem.Text = m3
                    PluginD1ToolStripMenuItem.Visible = True
                End If
                If PD = 2 Then
                    PluginD2ToolStripMenuItem.Text = m3
                    PluginD2ToolStripMenuItem.Visible = True
                End If
                If PD = 3 Then
                    PluginD3ToolStripMenuItem.Text = m3
                    PluginD3ToolStripMenuItem.Visible = True
                End If
                If PD = 4 Then
                    PluginD4ToolStripMenuItem.Text = m3
                    PluginD4ToolStripMenuItem.Visible = True
                End If
                If PD = 5 Then
                    PluginD5ToolStripMenuItem.Text = m3
                    PluginD5ToolStripMenuItem.Visible = True
                End If
                PD += 1
                ToolStripMenuItem17.Visible = True
            End If

            If LCase(m5) = "menue_extras=true" Or LCase(m6) = "menue_extras=true" Or LCase(m7) = "menue_extras=true" Then
                If PE = 1 Then
                    PluginE1ToolStripMenuItem.Text = m3
                    PluginE1ToolStripMenuItem.Visible = True
                End If
                If PE = 2 Then
                    PluginE2ToolStripMenuItem.Text = m3
                    PluginE2ToolStripMenuItem.Visible = True
                End If
                If PE = 3 Then
                    PluginE3ToolStripMenuItem.Text = m3
                    PluginE3ToolStripMenuItem.Visible = True
                End If
                If PE = 4 Then
                    PluginE4ToolStripMenuItem.Text = m3
                    PluginE4ToolStripMenuItem.Visible = True
                End If
                If PE = 5 Then
                    PluginE5ToolStripMenuItem.Text = m3
                    PluginE5ToolStripMenuItem.Visible = True
                End If
                PE += 1
            End If

            If LCase(m5) = "menue_context=true" Or LCase(m6) = "menue_context=true" Or LCase(m7) = "menue_context=true" Then
                If PK = 1 Then
                    PluginK1ToolStripMenuItem.Text = m3
                    PluginK1ToolStripMenuItem.Visible = True
                End If
                If PK = 2 Then
                    PluginK2ToolStripMenuItem.Text = m3
                    PluginK2ToolStripMenuItem.Visible = True
                End If
                If PK = 3 Then
                    PluginK3ToolStripMenuItem.Text = m3
                    PluginK3ToolStripMenuItem.Visible = True
                End If
                If PK = 4 Then
                    PluginK4ToolStripMenuItem.Text = m3
                    PluginK4ToolStripMenuItem.Visible = True
                End If
                If PK = 5 Then
                    PluginK5ToolStripMenuItem.Text = m3
                    PluginK5ToolStripMenuItem.Visible = True
                End If
                PK += 1
            End If

10:
            MyFile = Dir$()   ' Rufe nächste Datei ab.
        Loop

        ' A counter above 1 means at least one plug-in was placed in that menu, so its parent
        ' entry is shown.
        If PD > 1 Then ToolStripMenuItem17.Visible = True
        If PE > 1 Then ToolStripMenuItem10.Visible = True
        If PK > 1 Then ToolStripMenuItem23.Visible = True

    End Sub

    Sub fileOpSecurity()
        On Error Resume Next
        ' If either marker file exists, both are deleted; deleting one that is missing fails
        ' silently because errors are suppressed.
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop.tmp") Then
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~fileop0.tmp")
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~fileop.tmp")
            ' A marker that survives deletion makes the application exit after a message.
            If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~fileop.tmp") Then
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                End If
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the description paired with a name in Descriptions.oc inside path, or "" when the
    ''' file or name is absent. path is joined directly with the file name, so it must end with a
    ''' separator.
    ''' </summary>
    Public Function getDescrFromFile(ByVal path As String, ByVal dn As String)
        On Error Resume Next
        Dim dcv As String = ""
        If Not My.Computer.FileSystem.FileExists(path & "Descriptions.oc") Then GoTo 20
        Dim dn2 As String
        FileOpen(1, path & "Descriptions.oc", OpenMode.Input)
        ' The file is read as pairs of lines, a name then its description; the name comparison
        ' ignores case. Example: lines "Foo" and "Bar text" with dn "foo" return "Bar text".
        Do Until EOF(1)
            If LOF(1) = 0 Then Exit Do
            dn2 = LineInput(1)
            ' A final name line without a description line ends the search with no match.
            If EOF(1) = True Then Exit Do
            dcv = LineInput(1)
            If LCase(dn2) = LCase(dn) Then GoTo 10
        Loop
        ' Reached only when no pair matched, so the last description read is discarded.
        dcv = ""
10:
        FileClose(1)
20:
        Return dcv
    End Function

    Public Sub startExtSignals()
        ' Stores the current time as milliseconds since a fixed epoch; extSignalAuswertung
        ' measures against this value.
        startExtSignalTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    Public Sub extSignalAuswertung(p)
        ' Either sound setting at 0 silences the signal; both default to 1 when unset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub
        ' Signals are only played once more than 7000 ms have passed since startExtSignals. p = 1
        ' and p = 0 launch the helper executable hidden with different switches; any other p does
        ' nothing.
        If (startExtSignalTimer + 7000) < (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msge", AppWinStyle.Hide)
            If p = 0 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msgf", AppWinStyle.Hide)
        End If
    End Sub

End Class
