' Runs the startup of a two-pane file window. It first decides whether the program may run at all,
' then restores view, sort, folder, language, icon size and column-width preferences from the VB
' settings store under "Operation Center x64 Platform". Both panes share the same sort handlers,
' so the code selects pane 2 through Form3.Fenster and navContainerFenster, applies its sort, then
' switches to pane 1, which stays selected afterwards. Column widths are scaled for DPI once,
' written back to settings, and then read back from settings for both panes.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any failing step is skipped and loading continues. If OCx64.inf cannot be read, kdf
        ' stays Nothing, fails the string comparison, and the program exits.
        On Error Resume Next

        ' A stored Quit_all value of 1 ends the application before anything else is loaded.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If

        ' This becomes 1 when the drive holding the program folder is not a fixed drive. Drives
        ' are matched by their first two characters, such as "e:", compared case-insensitively.
        Dim oneKnownDrive As Integer = 0
        Dim myDrives As DriveInfo() = DriveInfo.GetDrives()

        For Each drive As DriveInfo In myDrives
            If LCase(Strings.Left(drive.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If drive.DriveType = DriveType.Fixed Then
                Else
                    oneKnownDrive = 1
                End If
            End If
        Next

        ' When running from a non-fixed drive, the first line of OCx64.inf in the program folder
        ' must equal the fixed string. On a match, control jumps to label 10 and skips the day
        ' check below; otherwise the program quits.
        If oneKnownDrive = 1 Then
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Input, OpenAccess.Default, OpenShare.Default)

            Dim kdf As String = LineInput(19)

            FileClose(19)

            If kdf = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                GoTo 10
            Else
                Application.Exit()
                End
            End If
        End If
        ' This check applies when Boot/$$$ is missing or still equals its default string. A Day
        ' value above 21 ends the program. With neither setting stored, Day defaults to 22, so a
        ' start from a fixed drive exits here.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                Application.Exit()
                End
            End If
        End If
10:
        ' Form3.lang set to "1" is what later selects the English texts.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            Form3.lang.Text = "1"
        End If
        Call setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        ' A stored 0 switches the pane to List view; the default of 1 keeps the designer view.
        If GetSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 1) = 0 Then
            ListView1.View = View.List
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 1) = 0 Then
            ListView2.View = View.List
        End If
        ' The sort handlers act on the pane chosen by Form3.Fenster and navContainerFenster, so
        ' pane 2 is selected before its saved sort is applied.
        Form3.Fenster.Text = "2"
        navContainerFenster = 2

        ' Sort codes are 1 for size, 2 for type, 3 for last modified and 5 for descending order.
        ' Any other value, including the default 0, leaves the sorting unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then
            GrößeToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then
            TypToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 3 Then
            ZuletztGeändertToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 5 Then
            ListView2.Sorting = Windows.Forms.SortOrder.Descending
        End If

        ' Switching back to pane 1 applies its own FTP_Sort value and leaves pane 1 as the
        ' selected pane once loading ends.
        Form3.Fenster.Text = "1"
        navContainerFenster = 1

        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
            GrößeToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
            TypToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
            ZuletztGeändertToolStripMenuItem_Click(Me, e)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 5 Then
            ListView1.Sorting = Windows.Forms.SortOrder.Descending
        End If

        loadDesign()

        ' The last folder is restored only if the stored value is non-empty and the directory
        ' still exists.
        If Len(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")) > 0 Then
            If My.Computer.FileSystem.DirectoryExists(GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")) = True Then
                Form3.locationLocal.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", "")
            End If
        End If

        EinlesenLaufwerke()

        ' One ToolTip instance serves all three buttons.
        Dim tip As New ToolTip

        ' In English mode, menu, toolbar and column texts are replaced. Otherwise only the three
        ' button tooltips are set, and every other text keeps its designer value.
        If Form3.lang.Text = "1" Then
            nav1F.Text = "Further options"
            nav2F.Text = "Further options"
            NavCDrv1.Text = "Documents"
            tip.SetToolTip(buttonUpload, "Upload")
            tip.SetToolTip(buttonDownload, "Download")
            tip.SetToolTip(buttonDelete, "Delete")
            ToolStripButton10.ToolTipText = "Up one Level"
            ToolStripButton11.ToolTipText = "Root Folder"
            ToolStripButton18.ToolTipText = "Simple List"
            ToolStripButton19.ToolTipText = "Detailed List"
            ToolStripDropDownButton1.ToolTipText = "Sort by"
            networkLink.Text = "Connect to Network Drive"
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenMitToolStripMenuItem.Text = "Open &with..."
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Open and &pass Parameters..."
            EntpackenToolStripMenuItem.Text = "E&xtract..."
            KopierenToolStripMenuItem1.Text = "&Copy"
            LöschenToolStripMenuItem2.Text = "&Delete..."
            UmbenennenToolStripMenuItem1.Text = "&Rename"
            NeuToolStripMenuItem.Text = "&New"
            OrdnerToolStripMenuItem.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem.Text = "&ZIP Archive"
            BearbeitenToolStripMenuItem1.Text = "&Edit"
            KopierenToolStripMenuItem2.Text = "&Copy"
            LöschenToolStripMenuItem3.Text = "&Delete..."
            PfadInZwischenablageKopierenToolStripMenuItem.Text = "Copy &Path to Clipboard"
            ToolStripMenuItem3.Text = "Copy &Path to Clipboard"
            ' Column 0 is not relabelled here; only columns 1 to 3 get English headers.
            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Type"
            ListView1.Columns(3).Text = "Last modified"
            ListView2.Columns(1).Text = "Size"
            ListView2.Columns(2).Text = "Type"
            ListView2.Columns(3).Text = "Last modified"
            NameToolStripMenuItem.Text = "&Name"
            GrößeToolStripMenuItem.Text = "&Size"
            TypToolStripMenuItem.Text = "&Type"
            ZuletztGeändertToolStripMenuItem.Text = "&Last modified"
        Else
            tip.SetToolTip(buttonUpload, "Hochladen")
            tip.SetToolTip(buttonDownload, "Herunterladen")
            tip.SetToolTip(buttonDelete, "Löschen")
        End If

        ' At a 100 by 100 measure the images simply scale to fit. At any other measure, each image
        ' is replaced by a resized bitmap.
        If Form3.dpiMeasure.Width = 100 And Form3.dpiMeasure.Height = 100 Then
            ToolStripButton10.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton11.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton18.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton19.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripDropDownButton1.ImageScaling = ToolStripItemImageScaling.SizeToFit
        Else

            ' Each icon gets a height of 53 percent of the toolbar height, and its width follows
            ' the image's aspect ratio. For example, a 30-pixel toolbar and a 16x16 image give
            ' ratio 1 and Fix(15.9), which is 15 by 15, because Fix truncates.
            Dim originalHeightButton As Integer = ToolStrip8.Height
            Dim imratio = (ToolStripButton10.Image.Width / ToolStripButton10.Image.Height)

            ToolStripButton10.Image = New Drawing.Bitmap(ToolStripButton10.Image, Fix(originalHeightButton * 0.53 * imratio), Fix(originalHeightButton * 0.53))

            imratio = (ToolStripButton11.Image.Width / ToolStripButton11.Image.Height)

            ToolStripButton11.Image = New Drawing.Bitmap(ToolStripButton11.Image, Fix(originalHeightButton * 0.53 * imratio), Fix(originalHeightButton * 0.53))

            imratio = (ToolStripButton18.Image.Width / ToolStripButton18.Image.Height)

            ToolStripButton18.Image = New Drawing.Bitmap(ToolStripButton18.Image, Fix(originalHeightButton * 0.53 * imratio), Fix(originalHeightButton * 0.53))

            imratio = (ToolStripButton19.Image.Width / ToolStripButton19.Image.Height)

            ToolStripButton19.Image = New Drawing.Bitmap(ToolStripButton19.Image, Fix(originalHeightButton * 0.53 * imratio), Fix(originalHeightButton * 0.53))

            ' The dropdown copies button 11's new size rather than using its own aspect ratio.
            ToolStripDropDownButton1.Image = New Drawing.Bitmap(ToolStripDropDownButton1.Image, ToolStripButton11.Image.Width, ToolStripButton11.Image.Height)

        End If

        ' Show_Status set to 0 hides both status bars.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 0 Then
            Status1.Visible = False
            Status2.Visible = False
        End If

        ' FTP_Windows_Col_DPI defaults to 1, so this block runs until the flag is set to 0 below.
        If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Windows_Col_DPI", 1) = 1 Then

            If Form3.dpiMeasure.Width > 100 Then

                Dim i As Integer

                For i = 0 To 3
                    ' Widths scale by the DPI measure over 100. For example, a 100-pixel column at
                    ' 150 becomes 150 pixels.
                    ListView1.Columns(i).Width *= (Form3.dpiMeasure.Width / 100)
                    ListView2.Columns(i).Width *= (Form3.dpiMeasure.Width / 100)
                Next

                ' The scaled widths are saved so the restore step below picks them up instead of
                ' the unscaled designer values.
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", ListView1.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", ListView1.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", ListView1.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", ListView1.Columns(3).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", ListView2.Columns(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", ListView2.Columns(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", ListView2.Columns(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", ListView2.Columns(3).Width)

            End If

            ' The flag is cleared even when no scaling was needed, so the DPI scaling is attempted
            ' only once.
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Windows_Col_DPI", 0)

        End If

        ' Stored widths default to 0 and are applied only when positive. The strings are converted
        ' to numbers for the comparison and the assignment.
        Dim col00 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", 0)
        Dim col01 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", 0)
        Dim col02 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", 0)
        Dim col03 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", 0)

        If col00 > 0 Then ListView1.Columns(0).Width = col00
        If col01 > 0 Then ListView1.Columns(1).Width = col01
        If col02 > 0 Then ListView1.Columns(2).Width = col02
        If col03 > 0 Then ListView1.Columns(3).Width = col03

        Dim col10 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", 0)
        Dim col11 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", 0)
        Dim col12 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", 0)
        Dim col13 As String = GetSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", 0)

        If col10 > 0 Then ListView2.Columns(0).Width = col10
        If col11 > 0 Then ListView2.Columns(1).Width = col11
        If col12 > 0 Then ListView2.Columns(2).Width = col12
        If col13 > 0 Then ListView2.Columns(3).Width = col13

        ' Resize runs after the widths and views are restored, so the layout reflects the final
        ' state.
        Form1_Resize(Me, e)

        ' This is set only after all restoring is done, just before Timer1 starts.
        startUpCompleted = 1

        Timer1.Enabled = True

    End Sub

End Class
