' Applies the saved color theme and font size to this form, lays out the drive buttons in the
' navigation strip, and runs a one-time step when Timer1 first fires. loadDesign reads RGB values
' from per-user settings into Form3's swatch controls, then copies their BackColor onto this
' form's panels, lists and toolbars, so Form3 acts as the shared palette. EinlesenLaufwerke fills
' nav1A to nav1E with drive names and then drops buttons from the right until they and nav1F fit
' inside Panel14. setFontArt changes those buttons' fonts, which changes their widths, so the
' drive layout only fits if fonts are set first. Timer1 re-reads drives if nav1A is still hidden,
' then either exits or shows Form2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub loadDesign()
        ' Any failing statement is skipped, for example CInt on a non-numeric setting or a
        ' component outside 0 to 255, so that swatch keeps the color it already had and the method
        ' carries on.
        On Error Resume Next
        Dim r, g, b, r2, g2, b2, r0, g0, b0, r3, g3, b3 As String
        ' Four RGB triples are read: set 0 for separator lines, set 1 for lists and file panes,
        ' set 2 for toolbars and panels, set 3 for the form background. Every component defaults
        ' to 38, 38, 42 when no setting exists.
        r0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", CStr(38))
        g0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", CStr(38))
        b0 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", CStr(42))
        r = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", CStr(38))
        g = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", CStr(38))
        b = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", CStr(42))
        r2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", CStr(38))
        g2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", CStr(38))
        b2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", CStr(42))
        r3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", CStr(38))
        g3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", CStr(38))
        b3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", CStr(42))
        ' The colors are stored on Form3's swatch controls first, and every assignment below
        ' copies from them, so both forms share a single palette.
        Form3.lineCol.BackColor = Color.FromArgb(CInt(r0), CInt(g0), CInt(b0))
        Form3.backCol1.BackColor = Color.FromArgb(CInt(r), CInt(g), CInt(b))
        Form3.backCol2.BackColor = Color.FromArgb(CInt(r2), CInt(g2), CInt(b2))
        Form3.backCol3.BackColor = Color.FromArgb(CInt(r3), CInt(g3), CInt(b3))
        Dateifenster1.BackColor = Form3.backCol1.BackColor
        Dateifenster2.BackColor = Form3.backCol1.BackColor
        ListView1.BackColor = Form3.backCol1.BackColor
        ListView2.BackColor = Form3.backCol1.BackColor
        NavContainer.BackColor = Form3.backCol1.BackColor
        networkNoticePanel.BackColor = Form3.backCol2.BackColor
        ToolStrip2.BackColor = Form3.backCol2.BackColor
        ToolStrip8.BackColor = Form3.backCol2.BackColor
        ' The "Blau", "Dunkelgrau" and "Schwarz" themes get white drive-button text; every other
        ' theme name keeps the default text color and swaps three toolbar buttons to Form3's
        ' "_inv" icons.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            NavCDrv0.ForeColor = Color.White
            NavCDrv1.ForeColor = Color.White
            NavCDrv2.ForeColor = Color.White
            NavCDrv3.ForeColor = Color.White
            NavCDrv4.ForeColor = Color.White
            NavCDrv5.ForeColor = Color.White
            NavCDrv6.ForeColor = Color.White
            NavCDrv7.ForeColor = Color.White
            NavCDrv8.ForeColor = Color.White
            NavCDrv9.ForeColor = Color.White
            NavCDrv10.ForeColor = Color.White
            NavCDrv11.ForeColor = Color.White
            NavCDrv12.ForeColor = Color.White
            NavCDrv13.ForeColor = Color.White
            NavCDrv14.ForeColor = Color.White
            NavCDrv15.ForeColor = Color.White
            NavCDrv16.ForeColor = Color.White
            NavCDrv17.ForeColor = Color.White
            NavCDrv18.ForeColor = Color.White
            NavCDrv19.ForeColor = Color.White
            NavCDrv20.ForeColor = Color.White
            NavCDrv21.ForeColor = Color.White
            NavCDrv22.ForeColor = Color.White
            NavCDrv23.ForeColor = Color.White
            NavCDrv24.ForeColor = Color.White
            NavCDrv25.ForeColor = Color.White
            NavCDrv26.ForeColor = Color.White
            NavCDrv27.ForeColor = Color.White
        Else
            ToolStripButton18.Image = Form3.icon0_inv.Image
            ToolStripButton19.Image = Form3.icon1_inv.Image
            ToolStripDropDownButton1.Image = Form3.icon2_inv.Image
        End If
        Abdeckung.BackColor = Form3.backCol2.BackColor
        ' 20, 20, 20 is the fallback for any theme name not matched below. The checks run in order
        ' and the last match wins, so "Blau" takes swatch set 3 and the light themes take a fixed
        ' grey.
        Panel3.BackColor = Color.FromArgb(20, 20, 20)
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Panel3.BackColor = Color.FromArgb(32, 32, 32)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Panel3.BackColor = Form3.backCol3.BackColor
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            Panel3.BackColor = Color.FromArgb(156, 156, 156)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then
            Panel3.BackColor = Color.FromArgb(140, 140, 140)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            Panel3.BackColor = Color.FromArgb(164, 164, 164)
        End If
        ' White list and status text is limited to the two darkest themes; "Blau" gets white drive
        ' buttons above but keeps the default text here.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            ListView1.ForeColor = Color.White
            ListView2.ForeColor = Color.White
            Status1.ForeColor = Color.White
            Status2.ForeColor = Color.White
            nav1A.ForeColor = Color.White
            nav1B.ForeColor = Color.White
            nav1C.ForeColor = Color.White
            nav1D.ForeColor = Color.White
            nav1E.ForeColor = Color.White
            nav1F.ForeColor = Color.White
            nav2F.ForeColor = Color.White
        End If
        ' Dark themes get a pale link color. "Zyan" gets a dark blue, and every other name,
        ' including unknown ones, gets plain blue.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            networkLink.ForeColor = Color.FromArgb(224, 224, 255)
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then
                networkLink.ForeColor = Color.FromArgb(0, 32, 104)
            Else
                networkLink.ForeColor = Color.FromArgb(0, 0, 192)
            End If
        End If
        Line1.BackColor = Form3.lineCol.BackColor
        Line4.BackColor = Form3.lineCol.BackColor
        ' Line1 and Line4 act as one-pixel separators, so their height is forced to 1 whatever the
        ' designer gave them.
        Line1.Height = 1
        Line4.Height = 1
        Me.BackColor = Form3.backCol3.BackColor
    End Sub

    ''' <summary>
    ''' Only five drive buttons exist, nav1A to nav1E. Drives after the fifth appear only in
    ''' laufwerksListe, which joins every drive's text with no separator.
    ''' </summary>
    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        Dim i, c, posx As Integer
        Dim n As Double
        Dim bu As String
        ' permitted is the index of the last drive button allowed to show: the drive count minus
        ' one, capped at 4. n, half of Panel14's left offset, is the gap between buttons.
        Dim gesamtW As Integer = Panel14.Width
        Dim permitted As Integer = My.Computer.FileSystem.Drives.Count - 1
        If permitted > 4 Then
            permitted = 4
        End If
        n = Fix(Panel14.Left / 2)
        posx = 0
        laufwerksListe = ""
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The first two characters of the drive name, such as "C:", become "C: [Label]" when
            ' the volume label is not empty.
            bu = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                bu = bu & " " & Chr(91) & My.Computer.FileSystem.Drives(i).VolumeLabel & Chr(93)
            End If
            laufwerksListe = laufwerksListe & bu
            ' Each button is placed n pixels to the right of the previous one; posx tracks the
            ' right edge so far. This pass also makes nav1B to nav1E visible, and the hide steps
            ' at the end undo that for buttons not kept.
            If i = 0 Then
                nav1A.Text = bu
                posx = nav1A.Left + nav1A.Width
            End If
            If i = 1 Then
                nav1B.Left = posx + n
                nav1B.Text = bu
                posx = nav1B.Left + nav1B.Width
                nav1B.Visible = True
            End If
            If i = 2 Then
                nav1C.Left = posx + n
                nav1C.Text = bu
                posx = nav1C.Left + nav1C.Width
                nav1C.Visible = True
            End If
            If i = 3 Then
                nav1D.Left = posx + n
                nav1D.Text = bu
                posx = nav1D.Left + nav1D.Width
                nav1D.Visible = True
            End If
            If i = 4 Then
                nav1E.Left = posx + n
                nav1E.Text = bu
                posx = nav1E.Left + nav1E.Width
                nav1E.Visible = True
            End If
        Next
5:      c = 0
        ' Lays out and shows buttons 0 to permitted again. The checks below jump back to label 5
        ' with a smaller permitted, so this pass repeats until the buttons fit.
        Do
            If c = 0 And permitted >= 0 Then
                posx = nav1A.Left + nav1A.Width
                nav1A.Visible = True
            End If
            If c = 1 And permitted >= 1 Then
                nav1B.Left = posx + n
                posx = nav1B.Left + nav1B.Width
                nav1B.Visible = True
            End If
            If c = 2 And permitted >= 2 Then
                nav1C.Left = posx + n
                posx = nav1C.Left + nav1C.Width
                nav1C.Visible = True
            End If
            If c = 3 And permitted >= 3 Then
                nav1D.Left = posx + n
                posx = nav1D.Left + nav1D.Width
                nav1D.Visible = True
            End If
            If c = 4 And permitted >= 4 Then
                nav1E.Left = posx + n
                posx = nav1E.Left + nav1E.Width
                nav1E.Visible = True
            End If
            c += 1
        Loop Until c > 4
        ' A button fits if its right edge plus 3n plus nav1F's width stays within Panel14.
        ' Example: Left 0, each button 60 wide, n 5, nav1F 80, panel 300. E at 260 gives 415 and D
        ' at 195 gives 350, so both are dropped; C at 130 gives 285 and stays. A, B and C remain,
        ' and nav1F goes to 195.
        If permitted >= 4 And nav1E.Left + n * 3 + nav1E.Width + nav1F.Width > gesamtW Then
            permitted = 3
            GoTo 5
        End If
        If permitted >= 3 And nav1D.Left + n * 3 + nav1D.Width + nav1F.Width > gesamtW Then
            permitted = 2
            GoTo 5
        End If
        If permitted >= 2 And nav1C.Left + n * 3 + nav1C.Width + nav1F.Width > gesamtW Then
            permitted = 1
            GoTo 5
        End If
        If permitted >= 1 And nav1B.Left + n * 3 + nav1B.Width + nav1F.Width > gesamtW Then
            permitted = 0
            GoTo 5
        End If
        ' permitted never rises, so the jumps back end within five passes. It reaches -1 only when
        ' even nav1A does not fit.
        If permitted >= 0 And nav1A.Left + n * 3 + nav1A.Width + nav1F.Width > gesamtW Then
            permitted = -1
            GoTo 5
        End If
        ' Hides buttons past the last real drive, which the first pass may have made visible.
        If My.Computer.FileSystem.Drives.Count - 1 = 0 Then
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 1 Then
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 2 Then
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If My.Computer.FileSystem.Drives.Count - 1 = 3 Then
            nav1E.Visible = False
        End If
        ' Hides buttons past the last one that fits; these checks run after the drive-count
        ' checks, so either limit can hide a button.
        If permitted = -1 Then
            nav1A.Visible = False
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If permitted = 0 Then
            nav1B.Visible = False
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If permitted = 1 Then
            nav1C.Visible = False
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If permitted = 2 Then
            nav1D.Visible = False
            nav1E.Visible = False
        End If
        If permitted = 3 Then
            nav1E.Visible = False
        End If
        ' nav1F follows the last visible button, or takes nav1A's place when every drive button is
        ' hidden.
        If permitted = -1 Then
            nav1F.Left = nav1A.Left
        Else
            nav1F.Left = posx + n
        End If
    End Sub

    ''' <summary>
    ''' f is the requested size, stored in lastFontSize uncapped. Navigation text is capped at 11
    ''' points, while the lists use the uncapped size plus 2. Example: f = 14 gives 11-point
    ''' navigation, 16-point lists and 12-point headers.
    ''' </summary>
    Public Sub setFontArt(ByVal f)
        On Error Resume Next
        lastFontSize = f
        Dim oldF, g
        oldF = f
        g = f
        If f > 11 Then
            f = 11
        End If
        If g > 9 Then
            g = 9
        End If
        ' Every NavCDrv control takes NavCDrv0's font name, and NavCDrv0 is assigned first, so
        ' they all share one family.
        NavCDrv0.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv1.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv2.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv3.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv4.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv5.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv6.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv7.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv8.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv9.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv10.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv11.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv12.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv13.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv14.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv15.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv16.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv17.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv18.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv19.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv20.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv21.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv22.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv23.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv24.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv25.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv26.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv27.Font = New Font(NavCDrv0.Font.Name, f)
        networkLink.Font = New Font(NavCDrv0.Font.Name, f)
        ListView1.Font = New Font(ListView1.Font.Name, oldF + 2)
        ListView2.Font = New Font(ListView2.Font.Name, oldF + 2)
        ' Form3.iconSizeMeasure is handed the list font, so whatever Form3 measures with it
        ' follows the list size.
        Form3.iconSizeMeasure.Font = ListView1.Font
        ' The header height is copied from Form3.HeaderTitlePre, which gets size f, not from the
        ' headers' own f + 1 fonts.
        Form3.HeaderTitlePre.Font = New Font(HeaderTitle1.Font.Name, f)
        HeaderTitle1.Font = New Font(HeaderTitle1.Font.Name, f + 1)
        HeaderTitle2.Font = New Font(HeaderTitle2.Font.Name, f + 1)
        HeaderTitle1.Height = Form3.HeaderTitlePre.Height
        HeaderTitle2.Height = Form3.HeaderTitlePre.Height
        Status1.Font = New Font(Status1.Font.Name, f)
        Status2.Font = New Font(Status2.Font.Name, f)
        nav1A.Font = New Font(nav1A.Font.Name, f)
        nav1B.Font = New Font(nav1B.Font.Name, f)
        nav1C.Font = New Font(nav1C.Font.Name, f)
        nav1D.Font = New Font(nav1D.Font.Name, f)
        nav1E.Font = New Font(nav1E.Font.Name, f)
        nav1F.Font = New Font(nav1F.Font.Name, f)
        nav2F.Font = New Font(nav2F.Font.Name, f)
        ' Panel14 and Panel15 match nav1F's height, so the strip height follows the new font size.
        ' Calling EinlesenLaufwerke afterwards updates the layout for the new widths.
        Panel14.Height = nav1F.Height
        Panel15.Height = nav1F.Height
    End Sub

    ''' <summary>
    ''' Deselects any ".." entry in the active list, ListView2 when Form3.Fenster holds "2" and
    ''' ListView1 otherwise.
    ''' </summary>
    Public Sub prepareFileOPsMini()
        On Error Resume Next
        Dim d, g As Integer
        If Form3.Fenster.Text = "2" Then
            For d = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(d).Text = ".." Then
                    ListView2.SelectedItems(d).Selected = False
                End If
            Next
        Else
            For g = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(g).Text = ".." Then
                    ListView1.SelectedItems(g).Selected = False
                End If
            Next
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling the timer first makes this tick run once.
        Timer1.Enabled = False
        ' A hidden nav1A means the drive layout has not run, or dropped every button, so it runs
        ' again and the form is repainted.
        If nav1A.Visible = False Then
            EinlesenLaufwerke()
            Me.Refresh()
        End If
        EinlesenLokal()
        ' A stored value of 9 shows a notice, English when Form3.lang is "1" and German otherwise,
        ' then ends the application. Any other value opens Form2 as a modal dialog.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under " & Chr(34) & "Extras - Options - Internet Access" & Chr(34) & ".", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter " & Chr(34) & "Extras - Optionen - Internet-Zugriff" & Chr(34) & " können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
            End If
            Application.Exit()
        Else
            Form2.ShowDialog()
        End If
    End Sub

    Public Sub startExtSignals()
        ' Stores the milliseconds elapsed between a fixed reference instant and the current UTC
        ' time, as a Double, in startExtSignalTimer.
        startExtSignalTimer = ((Date.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds)
    End Sub

End Class
