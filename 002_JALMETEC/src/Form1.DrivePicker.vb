' Provides a drive and folder picker for a two-pane file window, plus selection helpers. Hovering
' over or left-pressing nav2F runs showNavRight, which fills NavContainer's drive buttons from the
' system drive list and shows the panel. Picking a button sets Form3.locationLocal to Desktop,
' Documents or a drive root, marks pane "1" active, reloads the list through einlesenlokal and
' hides the panel. State is shared through Form3 text boxes: Fenster holds the active pane ("1" or
' "2"), locationLocal holds the current folder ending in a backslash, and lang chooses English
' ("1") or German status text. objSelected turns the active pane's selection into a count-and-size
' status line.
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File
Imports System.Net.Sockets
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' If the panel was opened by mouse (navOpenedByKey = 0), only the left button navigates and
    ''' any other button returns early. If it was opened any other way, every button navigates.
    ''' </summary>
    Private Sub NavCDrv27_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv27.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then

            Else
                Return
            End If
        End If
        NavCDrv27cl()
    End Sub


    ''' <summary>
    ''' A click runs the same Desktop navigation routine as the MouseDown handler below.
    ''' </summary>
    Private Sub NavCDrv0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv0.Click
        On Error Resume Next
        NavCDrv0cl()
    End Sub

    ''' <summary>
    ''' Uses the same left-button gate as the other drive buttons; it only applies when
    ''' navOpenedByKey is 0.
    ''' </summary>
    Private Sub NavCDrv0_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv0.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then

            Else
                Return
            End If
        End If
        NavCDrv0cl()
    End Sub

    ''' <summary>
    ''' Points the local pane at the user's Desktop folder. A trailing backslash is added when
    ''' missing, because later code builds paths as locationLocal &amp; item name. For example,
    ''' "D:\Data" becomes "D:\Data\", so an item "a.txt" resolves to "D:\Data\a.txt".
    ''' </summary>
    Sub NavCDrv0cl()
        On Error Resume Next
        ' Marks the local pane as the active one before the reload.
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop
        If Microsoft.VisualBasic.Right(Form3.locationLocal.Text, 1) = "\" Then

        Else
            Form3.locationLocal.Text = Form3.locationLocal.Text & "\"
        End If
        ' The list is reloaded first and the picker is hidden only afterwards.
        einlesenlokal()
        NavContainer.Visible = False


    End Sub

    ''' <summary>
    ''' Same as the Desktop routine, but targets the My Documents folder, again ensuring a trailing
    ''' backslash.
    ''' </summary>
    Sub NavCDrv1cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyDocuments
        If Microsoft.VisualBasic.Right(Form3.locationLocal.Text, 1) = "\" Then

        Else
            Form3.locationLocal.Text = Form3.locationLocal.Text & "\"
        End If
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' Buttons NavCDrv2 to NavCDrv27 carry text written by showNavRight, such as "D: [Data]".
    ''' Left(…, 2) keeps only "D:", and appending "\" yields the drive root "D:\". Any volume label
    ''' in the text is ignored.
    ''' </summary>
    Sub NavCDrv2cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv2.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' Same drive-root navigation for the second listed drive (drive index 1).
    ''' </summary>
    Sub NavCDrv3cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv3.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv4cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv4.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv5cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv5.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv6cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv6.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv7cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv7.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv8cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv8.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv9cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv10cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv10.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv11cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv11.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv12cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv12.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv13cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv13.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv14cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv14.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv15cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv15.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv16cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv16.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv17cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv17.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv18cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv18.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv19cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv19.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv20cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv20.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv21cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv21.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv22cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv22.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv23cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv23.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv24cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv24.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv25cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv25.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    Sub NavCDrv26cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv26.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' Last drive routine; it serves drive index 25, the 26th entry that showNavRight can fill.
    ''' </summary>
    Sub NavCDrv27cl()
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv27.Text, 2) & "\"
        einlesenlokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' Clicking runs the Documents navigation; the MouseDown handler below does the same, subject
    ''' to the left-button gate.
    ''' </summary>
    Private Sub NavCDrv1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv1.Click
        On Error Resume Next
        NavCDrv1cl()
    End Sub

    Private Sub NavCDrv1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv1.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then

            Else
                Return
            End If
        End If
        NavCDrv1cl()
    End Sub

    ''' <summary>
    ''' Writes "1" to Form3.isOptical if the drive named by drv is a CD-ROM type drive, and "0"
    ''' otherwise. It also writes "0" when no system drive matches drv.
    ''' </summary>
    Sub checkIfOptical(ByVal drv As String)
        On Error Resume Next
        Dim erg As Integer = 0
        Dim drvs() As IO.DriveInfo
        Dim drv_ As IO.DriveInfo
        drvs = IO.DriveInfo.GetDrives()
        For Each drv_ In drvs
            ' Matches on the first two characters only, case-insensitively. For example, drv =
            ' "e:\folder" matches a drive named "E:\".
            If LCase(Microsoft.VisualBasic.Left(drv_.Name, 2)) = LCase(Microsoft.VisualBasic.Left(drv, 2)) Then

                ' The loop stops at the first matching optical drive. A matching non-optical drive
                ' leaves erg at 0 and the loop continues.
                If drv_.DriveType = DriveType.CDRom Then ' DriveType has others also
                    erg = 1
                    Exit For
                End If

            End If
        Next
10:
        ' The result is stored as text so other forms can read it from the shared text box.
        Form3.isOptical.Text = erg.ToString
    End Sub

    ''' <summary>
    ''' Polls the Quit_all value in the application's registry settings, which defaults to 0 when
    ''' absent. When it equals 1, the timer is disabled before closing so that the close is not
    ''' triggered again on later ticks.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Timer2.Enabled = False
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Selects every entry in the active pane: ListView2 when Fenster is "2", otherwise ListView1.
    ''' The ".." parent entry is skipped, so it never becomes part of the selection. The wait cursor
    ''' stays visible during the loop.
    ''' </summary>
    Private Sub AllesMarkierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllesMarkierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form3.Fenster.Text = "2" Then

            For i As Integer = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(i).Text = ".." Then
                Else
                    ListView2.Items.Item(i).Selected = True

                End If
            Next

        Else
            For i As Integer = 0 To ListView1.Items.Count - 1
                If ListView1.Items.Item(i).Text = ".." Then
                Else
                    ListView1.Items.Item(i).Selected = True

                End If
            Next

        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Double-clicking the left header sets Fenster to "1" first, because the select-all routine
    ''' picks its list from Fenster. It then focuses ListView1 so the selection is shown in the
    ''' focused list.
    ''' </summary>
    Private Sub HeaderTitle1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderTitle1.DoubleClick
        On Error Resume Next
        Form3.Fenster.Text = "1"
        Call AllesMarkierenToolStripMenuItem_Click(Me, e)
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' Right-pane counterpart: sets Fenster to "2" before selecting all, then focuses ListView2.
    ''' </summary>
    Private Sub HeaderTitle2_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderTitle2.DoubleClick
        On Error Resume Next
        Form3.Fenster.Text = "2"
        Call AllesMarkierenToolStripMenuItem_Click(Me, e)
        ListView2.Focus()

    End Sub

    ''' <summary>
    ''' The tick only disables the timer, so each enable produces at most one tick and the timer
    ''' acts as a one-shot delay.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
    End Sub

    ''' <summary>
    ''' Builds the status text for the active pane's selection. It reads Fenster to pick the list,
    ''' sums item sizes, and writes "N object(s) selected, size" into Status1 or Status2. An empty
    ''' selection, or a selection of only "..", restores the saved status text instead.
    ''' </summary>
    Sub objSelected()
        On Error Resume Next
        Dim objExist As Integer = 0
        ' With scrollViaKeys = 1, or for the server pane, the existence check is skipped.
        If scrollViaKeys = 1 Or Form3.Fenster.Text = "2" Then GoTo 5
        ' The check uses the first selected item of the local list and locationLocal. If
        ' that entry is neither a folder, a file nor "..", the local list is reloaded and no
        ' status is written.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems.Item(0).Text) Then objExist = 1
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems.Item(0).Text) Then objExist = 1
        If ListView1.SelectedItems.Item(0).Text = ".." Then objExist = 1
        If objExist = 0 Then
            Call EinlesenLokal()
            Exit Sub
        End If
5:
        ' A Long accumulator, so totals above 2 GB do not overflow an Integer.
        Dim summe As Long = 0
        Dim rest As String = ""


        If Form3.Fenster.Text = "2" Then


            ' With no selection, or a lone "..", the saved status2_copy text is restored and the
            ' summary is skipped.
            If ListView2.SelectedItems.Count = 0 Then
                Status2.Text = status2_copy
                GoTo 10
            Else
                If ListView2.SelectedItems.Count = 1 Then
                    If ListView2.SelectedItems.Item(0).Text = ".." Then
                        Status2.Text = status2_copy
                        GoTo 10
                    End If
                End If
            End If
            ' Column 4 holds the byte count of server files and is empty for folders. On Error
            ' Resume Next skips a failed addition, so only file sizes count.
            For i As Integer = 0 To ListView2.SelectedItems.Count - 1
                summe = summe + CLng(ListView2.SelectedItems.Item(i).SubItems(4).Text)
            Next
            Dim der_status As String
            Dim anz_ As Integer

            ' Picks singular or plural wording, and uses English when lang is "1" and German
            ' otherwise.
            If ListView2.SelectedItems.Count = 1 Then
                If Form3.lang.Text = "1" Then
                    anz_ = ListView2.SelectedItems.Count
                    der_status = anz_.ToString & " object selected"
                Else
                    anz_ = ListView2.SelectedItems.Count
                    der_status = anz_.ToString & " Objekt ausgewählt"
                End If
            Else
                If Form3.lang.Text = "1" Then
                    anz_ = ListView2.SelectedItems.Count
                    der_status = anz_.ToString & " objects selected"
                Else
                    anz_ = ListView2.SelectedItems.Count
                    der_status = anz_.ToString & " Objekte ausgewählt"
                End If
            End If
            Dim num_Kilo As Double
            ' Size labels are tried from smallest to largest, and each larger match overwrites the
            ' smaller one. For example, summe = 5,000,000 first gives "4882 KB." (Fix of 4882.8).
            ' It then passes the MB threshold and becomes "4.8 MB.", and it stays below the GB
            ' threshold. A zero total adds no size part at all.
            If summe > 0 Then
                num_Kilo = Fix(summe / 1024)
                rest = num_Kilo.ToString & " KB."

                If summe >= 1048576 Then
                    rest = Format(summe / 1048576, "#.0").ToString & " MB."
                End If

                If summe >= 1073741824 Then
                    rest = Format(summe / 1073741824, "#.0").ToString & " GB."
                End If
                der_status = der_status & ", " & rest
            End If


            Status2.Text = der_status
        Else


            ' Local-pane counterpart of the empty or ".."-only check, restoring status1_copy.
            If ListView1.SelectedItems.Count = 0 Then
                Status1.Text = status1_copy
                GoTo 10
            Else
                If ListView1.SelectedItems.Count = 1 Then
                    If ListView1.SelectedItems.Item(0).Text = ".." Then
                        Status1.Text = status1_copy
                        GoTo 10
                    End If
                End If
            End If
            ' FileLen is called on locationLocal & name, so locationLocal must end in a backslash.
            ' For a folder or "..", FileLen raises an error and On Error Resume Next skips the
            ' addition, so only file lengths are summed.
            For i As Integer = 0 To ListView1.SelectedItems.Count - 1
                summe = summe + FileSystem.FileLen(Form3.locationLocal.Text & ListView1.SelectedItems.Item(i).Text)
            Next
            Dim der_status As String
            Dim anz_ As Integer

            If ListView1.SelectedItems.Count = 1 Then
                If Form3.lang.Text = "1" Then
                    anz_ = ListView1.SelectedItems.Count
                    der_status = anz_.ToString & " object selected"
                Else
                    anz_ = ListView1.SelectedItems.Count
                    der_status = anz_.ToString & " Objekt ausgewählt"
                End If
            Else
                If Form3.lang.Text = "1" Then
                    anz_ = ListView1.SelectedItems.Count
                    der_status = anz_.ToString & " objects selected"
                Else
                    anz_ = ListView1.SelectedItems.Count
                    der_status = anz_.ToString & " Objekte ausgewählt"
                End If
            End If
            Dim num_Kilo As Double
            If summe > 0 Then
                num_Kilo = Fix(summe / 1024)
                rest = num_Kilo.ToString & " KB."

                If summe >= 1048576 Then
                    rest = Format(summe / 1048576, "#.0").ToString & " MB."
                End If

                If summe >= 1073741824 Then
                    rest = Format(summe / 1073741824, "#.0").ToString & " GB."
                End If
                der_status = der_status & ", " & rest
            End If


            Status1.Text = der_status
        End If
10:
    End Sub

    ''' <summary>
    ''' Left-press on nav1D jumps straight to the drive root taken from the first two characters of
    ''' its text. Unlike the picker buttons, it does not touch NavContainer.
    ''' </summary>
    Private Sub nav1D_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1D.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Return
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1D.Text, 2) & "\"
        einlesenlokal()
    End Sub

    Private Sub nav1E_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nav1E.Click


    End Sub

    ''' <summary>
    ''' Same direct drive-root jump for nav1E, left button only.
    ''' </summary>
    Private Sub nav1E_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1E.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Return
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1E.Text, 2) & "\"
        einlesenlokal()
    End Sub

    ''' <summary>
    ''' A left press reuses the hover handler, so pressing nav1F opens the left picker just like
    ''' hovering does.
    ''' </summary>
    Private Sub nav1F_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1F.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Return
        End If

        Call nav1F_MouseMove(Me, e)
    End Sub

    ''' <summary>
    ''' A left press reuses the hover handler for the right picker.
    ''' </summary>
    Private Sub nav2F_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2F.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Return
        End If
        Call nav2F_MouseMove(Me, e)

    End Sub

    ''' <summary>
    ''' Returns early when the picker is already open for the right pane, so repeated MouseMove
    ''' events do not rebuild it. Otherwise it resets navOpenedByKey to 0, which makes the drive
    ''' buttons react only to the left mouse button.
    ''' </summary>
    Private Sub nav2F_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2F.MouseMove
        On Error Resume Next
        If NavContainer.Visible And navContainerFenster = 2 Then Exit Sub

        navOpenedByKey = 0
        showNavRight()
    End Sub
    ''' <summary>
    ''' Records navContainerFenster = 2 for the hover guard, rebuilds the drive buttons, then places
    ''' and shows NavContainer over the right pane.
    ''' </summary>
    Sub showNavRight()
        On Error Resume Next
        navContainerFenster = 2
        ' Every drive button is hidden first, so drives that have disappeared since the last
        ' opening do not stay visible with old text.
        NavCDrv2.Visible = False
        NavCDrv3.Visible = False
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False

        ' Drive index i goes to button NavCDrv(i + 2): for example, index 0 goes to NavCDrv2 and
        ' index 25 to NavCDrv27. Drives beyond the 26th get no button.
        For i As Integer = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The drive's text starts with its root, such as "C:\", so the first two characters
            ' give "C:". The drive routines later cut the text back to exactly these two
            ' characters.
            Dim Htxt As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).ToString, 2)

            ' A non-empty volume label is appended in brackets, for example "D: [Backup]"; drives
            ' without a label show only the letter.
            If My.Computer.FileSystem.Drives.Item(i).VolumeLabel = "" Then
            Else
                Htxt = Htxt & " [" & My.Computer.FileSystem.Drives.Item(i).VolumeLabel & "]"
            End If
            If i = 0 Then NavCDrv2.Text = Htxt : NavCDrv2.Visible = True
            If i = 1 Then NavCDrv3.Text = Htxt : NavCDrv3.Visible = True
            If i = 2 Then NavCDrv4.Text = Htxt : NavCDrv4.Visible = True
            If i = 3 Then NavCDrv5.Text = Htxt : NavCDrv5.Visible = True
            If i = 4 Then NavCDrv6.Text = Htxt : NavCDrv6.Visible = True
            If i = 5 Then NavCDrv7.Text = Htxt : NavCDrv7.Visible = True
            If i = 6 Then NavCDrv8.Text = Htxt : NavCDrv8.Visible = True
            If i = 7 Then NavCDrv9.Text = Htxt : NavCDrv9.Visible = True
            If i = 8 Then NavCDrv10.Text = Htxt : NavCDrv10.Visible = True
            If i = 9 Then NavCDrv11.Text = Htxt : NavCDrv11.Visible = True
            If i = 10 Then NavCDrv12.Text = Htxt : NavCDrv12.Visible = True
            If i = 11 Then NavCDrv13.Text = Htxt : NavCDrv13.Visible = True
            If i = 12 Then NavCDrv14.Text = Htxt : NavCDrv14.Visible = True
            If i = 13 Then NavCDrv15.Text = Htxt : NavCDrv15.Visible = True
            If i = 14 Then NavCDrv16.Text = Htxt : NavCDrv16.Visible = True
            If i = 15 Then NavCDrv17.Text = Htxt : NavCDrv17.Visible = True
            If i = 16 Then NavCDrv18.Text = Htxt : NavCDrv18.Visible = True
            If i = 17 Then NavCDrv19.Text = Htxt : NavCDrv19.Visible = True
            If i = 18 Then NavCDrv20.Text = Htxt : NavCDrv20.Visible = True
            If i = 19 Then NavCDrv21.Text = Htxt : NavCDrv21.Visible = True
            If i = 20 Then NavCDrv22.Text = Htxt : NavCDrv22.Visible = True
            If i = 21 Then NavCDrv23.Text = Htxt : NavCDrv23.Visible = True
            If i = 22 Then NavCDrv24.Text = Htxt : NavCDrv24.Visible = True
            If i = 23 Then NavCDrv25.Text = Htxt : NavCDrv25.Visible = True
            If i = 24 Then NavCDrv26.Text = Htxt : NavCDrv26.Visible = True
            If i = 25 Then NavCDrv27.Text = Htxt : NavCDrv27.Visible = True

        Next
        ' Aligns the panel horizontally with nav2F inside Panel15 of Dateifenster2, and vertically
        ' with the right header, raised by Line1's height.
        NavContainer.Left = Dateifenster2.Left + Panel15.Left + nav2F.Left
        ' ToolStrip2 and networkNoticePanel are disabled while the picker is open.
        ToolStrip2.Enabled = False
        NavContainer.Top = Dateifenster2.Top + HeaderTitle2.Top - Line1.Height
        NavContainer.BringToFront()
        networkNoticePanel.Enabled = False
        NavContainer.Visible = True
        ' The height runs from the top down to the bottom of ToolStrip2, minus navSpacer's height
        ' and vertical margins, plus the height of networkNoticePanel.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
    End Sub

    ''' <summary>
    ''' Left-pane hover: returns if the picker is already open for pane 1; otherwise it resets
    ''' navOpenedByKey to 0 and opens the left picker through showNavLeft.
    ''' </summary>
    Private Sub nav1F_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1F.MouseMove
        On Error Resume Next
        If NavContainer.Visible And navContainerFenster = 1 Then Exit Sub

        navOpenedByKey = 0

        showNavLeft()
    End Sub
End Class
