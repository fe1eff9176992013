' Handles clicks on the four navigation labels and on the drag-and-drop menu, then runs copy, move
' or ZIP jobs between the two file panes. Form2's controls serve as shared state: Fenster names
' the active pane ("1" or "2"), Location and Location_b hold each pane's path, DateiOps holds the
' items and DateiOpsZielpfad holds the target. A nav label sets the pane and its drive, then calls
' EinlesenLokal. The copy, move and ZIP routines record the pane, hide the menu, call
' prepareFileOPs, choose a target and open Form5 modally. Every routine uses On Error Resume Next,
' so a failing step is skipped rather than raised.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first two characters of the label text become the pane's path: a label reading "C:
    ''' System" gives "C:" &amp; "\" = "C:\".
    ''' </summary>
    Private Sub Label5_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1A.MouseDown
        On Error Resume Next
        ' The Then branch is empty, so only a left click continues and any other button leaves at
        ' once.
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If
        ' The menus are hidden and the form repainted before Fenster and the path are set, and
        ' EinlesenLokal runs only once both hold their new values.
        hideMenus()
        Refresh()
        Form2.Fenster.Text = "1"

        Form2.Location.Text = Microsoft.VisualBasic.Left(Me.nav1A.Text, 2) & "\"

        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Same as nav1A: the pane is "1" and the path comes from nav1B's text.
    ''' </summary>
    Private Sub Label6_MouseDown(sender As Object, e As MouseEventArgs) Handles nav1B.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If

        hideMenus()
        Refresh()
        Form2.Fenster.Text = "1"

        Form2.Location.Text = Microsoft.VisualBasic.Left(Me.nav1B.Text, 2) & "\"

        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' A second-pane label, so it sets Fenster to "2" and writes Location_b instead of Location.
    ''' </summary>
    Private Sub Label7_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2A.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If

        hideMenus()
        Refresh()
        Form2.Fenster.Text = "2"

        Form2.Location_b.Text = Microsoft.VisualBasic.Left(Me.nav2A.Text, 2) & "\"

        EinlesenLokal()
    End Sub

    Private Sub Label2_MouseDown(sender As Object, e As MouseEventArgs) Handles nav2B.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If

        hideMenus()
        Refresh()
        Form2.Fenster.Text = "2"

        Form2.Location_b.Text = Microsoft.VisualBasic.Left(Me.nav2B.Text, 2) & "\"

        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Timer25 is stopped before the menu closes.
    ''' </summary>
    Private Sub ToolStripButton7_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton7.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If

        Timer25.Enabled = False
        closeDropDownMenu()
    End Sub

    ''' <summary>
    ''' Focus goes back to the list view the drag started from: ddStartFenster "2" gives ListView2,
    ''' and any other value gives ListView1.
    ''' </summary>
    Sub closeDropDownMenu()
        On Error Resume Next
        If ddStartFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        DragDropMenu.Visible = False
    End Sub

    Private Sub ToolStripButton5_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton5.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If

        ' The copy runs only while the active pane still equals the drag's start pane, and
        ' otherwise the menu is simply hidden.
        If Form2.Fenster.Text = ddStartFenster Then

        Else
            DragDropMenu.Visible = False
            Exit Sub
        End If

        Timer25.Enabled = False
        copyToOtherWindow()
    End Sub

    Sub copyToOtherWindow()
        On Error Resume Next
        ' The active pane is copied to Fenster_Copy before any further work.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text

        DragDropMenu.Visible = False

        If Form2.Fenster_Copy.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        ' Lets the hidden menu and the focus change be processed before prepareFileOPs runs.
        Application.DoEvents()

        Form2.Temp.Text = ""

        prepareFileOPs()

        ' If prepareFileOPs leaves DateiOps empty, nothing further happens.
        If Form2.DateiOps.Items.Count = 0 Then

        Else

            ' With the second file window visible, the target is the opposite pane's path: pane
            ' "2" copies to Location and pane "1" to Location_b. If it is hidden, DateiOpsZielpfad
            ' keeps its earlier value.
            If Me.Dateifenster2.Visible Then
                If Form2.Fenster.Text = "2" Then
                    Form2.DateiOpsZielpfad.Text = Form2.Location.Text
                Else
                    Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
                End If
            End If

            ' Adds a trailing backslash where missing: "D:\Data" becomes "D:\Data\", while "D:\"
            ' is left as is.
            If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then

            Else
                Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
            End If

            ' Only the drive part is checked, so "D:\Data\" passes "D:". checkIfOptical leaves its
            ' answer in Form2.isOptical, and "1" stops the job with a message in English (lang
            ' "1") or German.
            checkIfOptical(Microsoft.VisualBasic.Left(Form2.DateiOpsZielpfad.Text, 2))
            If Form2.isOptical.Text = "1" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Copy")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Kopieren")
                End If
            Else
                ' Form5 runs the job modally with the copy icon. CheckBox1 is shown only in this
                ' copy path.
                Form5.PictureBox1.Image = Form2.copySym.Image
                If Form2.lang.Text = "1" Then
                    Form5.Text = "Copy"
                    Form5.Label1.Text = "Copying is being prepared..."
                Else
                    Form5.Text = "Kopieren"
                    Form5.Label1.Text = "Kopieren wird vorbereitet..."
                End If
                Form5.initForm()
                Form5.CheckBox1.Visible = True
                Form5.ShowDialog()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Like copyToOtherWindow, but the target is always a fixed ZIP folder under the user's
    ''' Documents, with no pane or optical check.
    ''' </summary>
    Sub addToZIP()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text

        DragDropMenu.Visible = False

        If Form2.Fenster_Copy.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        Application.DoEvents()

        Form2.Temp.Text = ""

        prepareFileOPs()

        If Form2.DateiOps.Items.Count = 0 Then

        Else

            Form2.DateiOpsZielpfad.Text = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\"

            ' Err is cleared so the check below reflects only the delete and MkDir. If the folder
            ' cannot be rebuilt, the routine stops before Form5 opens.
            Err.Clear()
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") Then
                ' The folder and all its contents are deleted each time, so every packing run
                ' starts from an empty folder.
                My.Computer.FileSystem.DeleteDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            MkDir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
            If Err.Number <> 0 Then
                Exit Sub
            End If

            Form5.PictureBox1.Image = Form2.copySym.Image
            If Form2.lang.Text = "1" Then
                Form5.Text = "Pack in ZIP archive"
                Form5.Label1.Text = "Packing is being prepared..."
            Else
                Form5.Text = "In ZIP-Archiv packen"
                Form5.Label1.Text = "Packen wird vorbereitet..."
            End If
            Form5.initForm()
            Form5.CheckBox1.Visible = False
            Form5.ShowDialog()

        End If
    End Sub

    Private Sub ToolStripButton6_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton6.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If

        If Form2.Fenster.Text = ddStartFenster Then

        Else
            DragDropMenu.Visible = False
            Exit Sub
        End If

        Timer25.Enabled = False
        moveToOtherWindow()
    End Sub

    ''' <summary>
    ''' Follows copyToOtherWindow step for step, but shows the move icon and titles and keeps
    ''' CheckBox1 hidden.
    ''' </summary>
    Sub moveToOtherWindow()
        On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text

        DragDropMenu.Visible = False

        If Form2.Fenster_Copy.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        Application.DoEvents()

        Form2.Temp.Text = ""

        prepareFileOPs()

        If Form2.DateiOps.Items.Count = 0 Then

        Else

            If Me.Dateifenster2.Visible Then
                If Form2.Fenster.Text = "2" Then
                    Form2.DateiOpsZielpfad.Text = Form2.Location.Text
                Else
                    Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
                End If
            End If

            If Microsoft.VisualBasic.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then

            Else
                Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
            End If

            checkIfOptical(Microsoft.VisualBasic.Left(Form2.DateiOpsZielpfad.Text, 2))
            If Form2.isOptical.Text = "1" Then
                If Form2.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Move")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Verschieben")
                End If
            Else

                Form5.PictureBox1.Image = Form2.moveSym.Image
                If Form2.lang.Text = "1" Then
                    Form5.Text = "Move"
                    Form5.Label1.Text = "Moving is being prepared..."
                Else
                    Form5.Text = "Verschieben"
                    Form5.Label1.Text = "Verschieben wird vorbereitet..."
                End If
                Form5.initForm()
                Form5.CheckBox1.Visible = False
                Form5.ShowDialog()


            End If
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer, disabled first so it cannot fire again while the dialog is open. Timer1_Tick
    ''' runs once directly before ShowDialog, and Timer1 runs only while the dialog is showing, then
    ''' it is stopped and Form35 closed.
    ''' </summary>
    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        Form35.initForm()
        Form35.Timer1_Tick(Me, e)
        Form35.Timer1.Enabled = True
        Form35.ShowDialog()
        Form35.Timer1.Enabled = False
        Form35.Close()
    End Sub

    ''' <summary>
    ''' Clicking the panel beside the first list hides any open menu and focuses ListView1.
    ''' </summary>
    Private Sub Panel14_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel14.MouseDown
        On Error Resume Next
        hideMenus()
        Me.ListView1.Focus()
    End Sub

    Private Sub Panel14_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel14.MouseMove
        On Error Resume Next
        ' Holding the left button moves focus to ListView1 even when NavContainer is hidden.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ListView1.Focus()
        End If
        ' The rest runs only while the navigation menu is open.
        If Me.NavContainer.Visible = False Then
            Exit Sub
        End If
        Dim t As String
        ' Fenster is saved before hideMenus and the Focus calls and restored after, so whatever
        ' value they leave in it is replaced by the saved one.
        t = Form2.Fenster.Text
        hideMenus()
        If t = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        Form2.Fenster.Text = t
    End Sub

    Private Sub Panel15_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel15.MouseDown
        On Error Resume Next
        hideMenus()
        Me.ListView2.Focus()
    End Sub

    ''' <summary>
    ''' Mirrors Panel14_MouseMove for the second list: a held left button focuses ListView2, and
    ''' Fenster is saved and restored around hideMenus.
    ''' </summary>
    Private Sub Panel15_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.ListView2.Focus()
        End If
        If Me.NavContainer.Visible = False Then
            Exit Sub
        End If
        Dim t As String
        t = Form2.Fenster.Text
        hideMenus()
        If t = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        Form2.Fenster.Text = t
    End Sub

End Class
