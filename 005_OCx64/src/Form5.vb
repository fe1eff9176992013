Public Class Form5
    Dim abbruch As Integer
    Dim laeuft As Integer

    ''' <summary>
    ''' The caller sets the title, label and symbol first; the title chooses copy, move or ZIP.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            CheckBox1.Text = "Replace existing files without asking"
            Button1.Text = "Cancel"
        End If
        abbruch = 0
        ProgressBar1.Value = 0
        ' The operation starts with the first tick, once the dialog is shown.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ' 0 copies, 1 moves, 2 copies into User\ZIP\ for the packer.
        Dim modus As Integer = 0
        If Me.Text = "Verschieben" Or Me.Text = "Move" Then modus = 1
        If Me.Text = "In ZIP-Archiv packen" Or Me.Text = "Pack in ZIP archive" Then modus = 2
        Dim quelle, ziel As String
        Dim fehler As Integer = 0
        Dim retVal

        laeuft = 1
        Form1.startExtSignals()
        ProgressBar1.Maximum = Form2.DateiOps.Items.Count
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            If abbruch = 1 Then Exit For
            ' Folders end in "\"; the name is the text after the last backslash, e.g.
            ' "C:\Data\Photos\" gives "Photos".
            quelle = Form2.DateiOps.Items(i).ToString
            If Strings.Right(quelle, 1) = "\" Then quelle = Strings.Left(quelle, Len(quelle) - 1)
            ziel = Form2.DateiOpsZielpfad.Text & Mid(quelle, InStrRev(quelle, "\") + 1)
            Label1.Text = quelle
            Application.DoEvents()
            ' An object copied or moved onto itself is left as it is.
            If LCase(quelle) = LCase(ziel) Then GoTo 10
            If IO.File.Exists(ziel) Or IO.Directory.Exists(ziel) Then
                If CheckBox1.Checked = False Or CheckBox1.Visible = False Then
                    If Form2.lang.Text = "1" Then
                        retVal = MsgBox("A file with the name """ & ziel & """ already exists. Should it be overwritten?", vbQuestion + vbYesNoCancel, "File already exists")
                    Else
                        retVal = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & ziel & """. Soll sie überschrieben werden?", vbQuestion + vbYesNoCancel, "Datei existiert bereits")
                    End If
                    ' No skips this object; Cancel ends the whole operation.
                    If retVal = MsgBoxResult.Cancel Then abbruch = 1 : Exit For
                    If retVal = MsgBoxResult.No Then GoTo 10
                End If
                IO.File.SetAttributes(ziel, IO.FileAttributes.Normal)
            End If
            Err.Clear()
            If IO.Directory.Exists(quelle) Then
                If modus = 1 Then
                    My.Computer.FileSystem.MoveDirectory(quelle, ziel, True)
                Else
                    My.Computer.FileSystem.CopyDirectory(quelle, ziel, True)
                End If
            Else
                If modus = 1 Then
                    My.Computer.FileSystem.MoveFile(quelle, ziel, True)
                Else
                    My.Computer.FileSystem.CopyFile(quelle, ziel, True)
                End If
            End If
            If Err.Number <> 0 Then fehler = 1
10:
            ProgressBar1.Value = i + 1
        Next
        laeuft = 0

        ' The packer reads the archive path from Settings\ZIP_Pfad and the files from User\ZIP\.
        If modus = 2 And abbruch = 0 And fehler = 0 Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /zip", AppWinStyle.NormalFocus)
        End If
        If abbruch = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Information, Me.Text)
            End If
        End If
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one object could not be processed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Objekt konnte nicht verarbeitet werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        Form1.extSignalAuswertung(1 - fehler)

        ' The other pane is read again first; the pane where the action began stays active.
        If Form1.Dateifenster2.Visible Then
            If Form2.Fenster_Copy.Text = "2" Then
                Form2.Fenster.Text = "1"
            Else
                Form2.Fenster.Text = "2"
            End If
            Form1.EinlesenLokal()
        End If
        Form2.Fenster.Text = Form2.Fenster_Copy.Text
        Form1.EinlesenLokal()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        abbruch = 1
    End Sub

    Private Sub Form5_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' While the operation runs, closing only cancels it; the dialog closes when it has stopped.
        If laeuft = 1 Then
            abbruch = 1
            e.Cancel = True
        End If
    End Sub
End Class
