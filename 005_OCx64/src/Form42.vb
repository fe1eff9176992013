''' <summary>
''' Renames the files selected in one of Form1's two list views. When Form2.Fenster reads "2" it
''' uses ListView2 and the folder in Form2.Location_b; otherwise it uses ListView1 and
''' Form2.Location. Three modes are chosen by radio buttons: one shared name with a running number
''' in parentheses, a uniform change of case, or editing each name by hand in Form29. Form29 is also
''' opened from the link label to set the order of the files. Call initForm before showing this
''' form, since it localizes captions, refills the case choices and restores the last mode from
''' saved settings. The abortIndv flag links this form to Form29: it is set before Form29 opens, and
''' Form1.EinlesenLokal is called afterwards only if the flag reads 0.
''' </summary>
Public Class Form42

    ''' <summary>
    ''' Untyped flag that holds 0 or 1. A value of 1 means the work was handed to Form29, and it
    ''' suppresses the call to Form1.EinlesenLokal after Form29 returns unless unsetAbortIndv clears
    ''' it first.
    ''' </summary>
    Dim abortIndv
    ''' <summary>
    ''' Public, so code outside this class can clear the flag while Form29 is shown modally. That
    ''' makes the waiting handler here reload Form1's list, and in the link-label path also close
    ''' this form.
    ''' </summary>
    Public Sub unsetAbortIndv()
        abortIndv = 0
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Reset on every run, so an earlier hand-off to Form29 cannot suppress the reload at the
        ' end of this handler.
        abortIndv = 0
        If RadioButton3.Checked = True Then
            abortIndv = 1
            ' Hides this form by opacity instead of closing it, so it stays alive while Form29 is
            ' modal. In this path it is still closed at the end of the handler.
            Me.Opacity = 0
            Form29.ListView1.Items.Clear()
            If Form2.Fenster.Text = "2" Then
                For i = 0 To (Form1.ListView2.SelectedItems.Count - 1)
                    ' Each row holds the current name in two columns. With LabelEdit on, only the
                    ' item text in the first column can be edited, so the second column keeps the
                    ' original name.
                    Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView2.SelectedItems(i).Text, Form1.ListView2.SelectedItems(i).Text}))
                Next
            Else
                For i = 0 To (Form1.ListView1.SelectedItems.Count - 1)
                    Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView1.SelectedItems(i).Text, Form1.ListView1.SelectedItems(i).Text}))
                Next
            End If
            Form29.Text = "Individuell umbenennen"
            Form29.Label1.Text = "Legen Sie für jede Datei, die Sie umbenennen möchten, einen neuen Dateinamen fest." + vbNewLine + "Klicken Sie mit der Maus auf einen Eintrag oder drücken Sie die Leertaste, um ihn zu bearbeiten:"
            Form29.ListView1.LabelEdit = True
            Form29.Button3.Visible = False
            Form29.Button4.Visible = False
            Form29.initForm()
            Form29.ShowDialog()
        Else

            Dim i As Integer
            i = 0

            Dim zwischen, temp2 As String

            ' Both branches do the same steps on a different list and folder, so any change must
            ' be made in both.
            If Form2.Fenster.Text = "2" Then
                If RadioButton1.Checked = True Then

                    ' The name check runs before any rename, so leaving here keeps the form open
                    ' with nothing renamed.
                    If TextBox1.Text = "" Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("You must fill the field ""New file name"" before you can continue.", vbOKOnly + vbInformation, Me.Text)
                        Else
                            MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", vbOKOnly + vbInformation, Me.Text)
                        End If
                        Exit Sub
                    End If

                    ' The first pass prefixes every selected file with "___". This way no original
                    ' name such as "Trip (1).jpg" still counts as taken when the Dir search below
                    ' hands out numbers.
                    For k = 0 To (Form1.ListView2.SelectedItems.Count - 1)
                        Rename(Form2.Location_b.Text + Form1.ListView2.SelectedItems(k).Text, Form2.Location_b.Text + "___" + Form1.ListView2.SelectedItems(k).Text)
                    Next

                    For k = 0 To (Form1.ListView2.SelectedItems.Count - 1)
                        ' Every file passes through the one fixed name "___RENAME___TEMP", so each
                        ' file must leave it before the next one can be renamed into it.
                        Rename(Form2.Location_b.Text + "___" + Form1.ListView2.SelectedItems(k).Text, Form2.Location_b.Text + "___RENAME___TEMP")
                        temp2 = ""
                        ' Scans backwards for the last dot to keep the extension. For "a.b.txt", p
                        ' stops at 4 and temp2 becomes ".txt". A name with no dot leaves temp2
                        ' empty, so the new name gets no extension.
                        For p = Len(Form1.ListView2.SelectedItems(k).Text) To 1 Step -1
                            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form1.ListView2.SelectedItems(k).Text, p), 1) = "." Then
                                temp2 = "." + Microsoft.VisualBasic.Right(Form1.ListView2.SelectedItems(k).Text, Len(Form1.ListView2.SelectedItems(k).Text) - p)
                                Exit For
                            End If
                        Next

10:
                        ' i is not reset per file, so numbers keep rising across the whole
                        ' selection, skipping any number already in use. For example, with name
                        ' "Trip" and an existing "Trip (1).png", the first file becomes "Trip (2)"
                        ' plus its extension, and the next file starts testing at 3.
                        i = i + 1
                        zwischen = ""
                        ' The attribute flags widen the Dir search, so hidden, system and
                        ' read-only entries and folders also count as taken.
                        zwischen = Dir(Form2.Location_b.Text + TextBox1.Text + " (" + i.ToString + ").*", FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.System + FileAttribute.Hidden)
                        If zwischen <> "" Then
                            GoTo 10
                        End If
                        Rename(Form2.Location_b.Text + "___RENAME___TEMP", Form2.Location_b.Text + TextBox1.Text + " (" + i.ToString + ")" + temp2)

                    Next
                    ' Saves the mode so initForm preselects it next time.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0)
                Else

                    For k = 0 To (Form1.ListView2.SelectedItems.Count - 1)
                        ' Going through the temporary name turns a change of case alone into a
                        ' rename between two different names. A case-insensitive file system would
                        ' otherwise see the old and new names as the same.
                        Rename(Form2.Location_b.Text + Form1.ListView2.SelectedItems(k).Text, Form2.Location_b.Text + "___RENAME___TEMP")
                        ' ComboBox1.Text is compared with the exact German item texts, which
                        ' initForm adds whatever the language.
                        If ComboBox1.Text = "Dateinamen komplett großschreiben" Then
                            Rename(Form2.Location_b.Text + "___RENAME___TEMP", Form2.Location_b.Text + UCase(Form1.ListView2.SelectedItems(k).Text))
                        End If
                        If ComboBox1.Text = "Dateinamen komplett kleinschreiben" Then
                            Rename(Form2.Location_b.Text + "___RENAME___TEMP", Form2.Location_b.Text + LCase(Form1.ListView2.SelectedItems(k).Text))
                        End If
                        If ComboBox1.Text = "Nur den ersten Buchstaben großschreiben" Then
                            ' For example, "my FILE.TXT" becomes "My file.txt"; the extension is
                            ' lowered along with the rest of the name.
                            Rename(Form2.Location_b.Text + "___RENAME___TEMP", Form2.Location_b.Text + UCase(Microsoft.VisualBasic.Left(Form1.ListView2.SelectedItems(k).Text, 1)) + LCase(Microsoft.VisualBasic.Right(Form1.ListView2.SelectedItems(k).Text, Len(Form1.ListView2.SelectedItems(k).Text) - 1)))
                        End If

                    Next
                    ' Saves both the chosen case rule and the mode, so the next initForm restores
                    ' them together.
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 1)
                End If
            Else
                If RadioButton1.Checked = True Then

                    If TextBox1.Text = "" Then
                        If Form2.lang.Text = "1" Then
                            MsgBox("You must fill the field ""New file name"" before you can continue.", vbOKOnly + vbInformation, Me.Text)
                        Else
                            MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", vbOKOnly + vbInformation, Me.Text)
                        End If
                        Exit Sub
                    End If

                    For k = 0 To (Form1.ListView1.SelectedItems.Count - 1)
                        Rename(Form2.Location.Text + Form1.ListView1.SelectedItems(k).Text, Form2.Location.Text + "___" + Form1.ListView1.SelectedItems(k).Text)
                    Next

                    For k = 0 To (Form1.ListView1.SelectedItems.Count - 1)
                        Rename(Form2.Location.Text + "___" + Form1.ListView1.SelectedItems(k).Text, Form2.Location.Text + "___RENAME___TEMP")
                        temp2 = ""
                        For p = Len(Form1.ListView1.SelectedItems(k).Text) To 1 Step -1
                            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form1.ListView1.SelectedItems(k).Text, p), 1) = "." Then
                                temp2 = "." + Microsoft.VisualBasic.Right(Form1.ListView1.SelectedItems(k).Text, Len(Form1.ListView1.SelectedItems(k).Text) - p)
                                Exit For
                            End If
                        Next

20:
                        i = i + 1
                        zwischen = ""
                        zwischen = Dir(Form2.Location.Text + TextBox1.Text + " (" + i.ToString + ").*", FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.System + FileAttribute.Hidden)
                        If zwischen <> "" Then
                            GoTo 20
                        End If
                        Rename(Form2.Location.Text + "___RENAME___TEMP", Form2.Location.Text + TextBox1.Text + " (" + i.ToString + ")" + temp2)

                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0)
                Else

                    For k = 0 To (Form1.ListView1.SelectedItems.Count - 1)
                        Rename(Form2.Location.Text + Form1.ListView1.SelectedItems(k).Text, Form2.Location.Text + "___RENAME___TEMP")
                        If ComboBox1.Text = "Dateinamen komplett großschreiben" Then
                            Rename(Form2.Location.Text + "___RENAME___TEMP", Form2.Location.Text + UCase(Form1.ListView1.SelectedItems(k).Text))
                        End If
                        If ComboBox1.Text = "Dateinamen komplett kleinschreiben" Then
                            Rename(Form2.Location.Text + "___RENAME___TEMP", Form2.Location.Text + LCase(Form1.ListView1.SelectedItems(k).Text))
                        End If
                        If ComboBox1.Text = "Nur den ersten Buchstaben großschreiben" Then
                            Rename(Form2.Location.Text + "___RENAME___TEMP", Form2.Location.Text + UCase(Microsoft.VisualBasic.Left(Form1.ListView1.SelectedItems(k).Text, 1)) + LCase(Microsoft.VisualBasic.Right(Form1.ListView1.SelectedItems(k).Text, Len(Form1.ListView1.SelectedItems(k).Text) - 1)))
                        End If

                    Next
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", ComboBox1.Text)
                    SaveSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 1)
                End If
            End If
            ' Resume Next keeps a failed rename's error in Err, so one message covers all files.
            If Err.Number <> 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("At least one file could not be renamed.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Mindestens eine Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        End If
30:
        ' All three modes reach this point. The reload is skipped only when the flag is still 1
        ' after Form29 returns.
        If abortIndv = 0 Then
            Form1.EinlesenLokal()
        End If
        Me.Close()
    End Sub

    Public Sub initForm()
        On Error Resume Next
        ' Only lang "1" switches the captions to English; any other value keeps the designer
        ' texts.
        If Form2.lang.Text = "1" Then
            Me.Text = "Rename"
            Button2.Text = "Cancel"
            Label1.Text = "New file name (without extension):"
            LinkLabel1.Text = "Individual order"
            RadioButton1.Text = "&Uniform name and numbering"
            RadioButton2.Text = "&Unify upper and lower case"
            RadioButton3.Text = "&Individual rename"
        End If
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add("Dateinamen komplett großschreiben")
        ComboBox1.Items.Add("Dateinamen komplett kleinschreiben")
        ComboBox1.Items.Add("Nur den ersten Buchstaben großschreiben")
        ' Restoring the saved text may raise SelectedIndexChanged, which checks RadioButton2. The
        ' option checks below run afterwards and override that.
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename", "Dateinamen komplett großschreiben")
        ' Saved options 0, 1 and 2 map to RadioButton1, 2 and 3. When nothing is stored, the
        ' default of 0 selects uniform naming.
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 0 Then
            RadioButton1.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 1 Then
            RadioButton2.Checked = True
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option", 0) = 2 Then
            RadioButton3.Checked = True
        End If
        ' Focus is set by Timer1_Tick one tick later, once the form is shown and can take it.
        Timer1.Enabled = True
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the help program from the application folder, quoted so paths with spaces work,
        ' and passes 32 as its argument. Shell does not wait for the program, so the wait cursor
        ' covers only its start.
        Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 32", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click goes on; any other button returns at once.
        Select Case e.Button
            Case Is = MouseButtons.Left
            Case Else
                Exit Sub
        End Select
        ' Setting the order applies to uniform naming, so that mode is selected and a new name is
        ' required before Form29 opens.
        RadioButton1.Checked = True
        If TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("You must fill the field ""New file name"" before you can continue.", vbOKOnly + vbInformation, Me.Text)
            Else
                MsgBox("Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können.", vbOKOnly + vbInformation, Me.Text)
            End If
            Exit Sub
        End If
        abortIndv = 1
        Me.Opacity = 0
        Form29.ListView1.Items.Clear()
        If Form2.Fenster.Text = "2" Then
            For i = 0 To (Form1.ListView2.SelectedItems.Count - 1)
                Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView2.SelectedItems(i).Text, Form1.ListView2.SelectedItems(i).Text}))
            Next
        Else
            For i = 0 To (Form1.ListView1.SelectedItems.Count - 1)
                Form29.ListView1.Items.Add(New ListViewItem(New String() {Form1.ListView1.SelectedItems(i).Text, Form1.ListView1.SelectedItems(i).Text}))
            Next
        End If
        ' This order path calls updateEntries, turns label editing off and shows Button3 and
        ' Button4, while the individual-rename path does the opposite.
        Form29.updateEntries()
        Form29.Text = "Individuelle Reihenfolge festlegen"
        Form29.Label1.Text = "Hier können Sie die Dateien einheitlich benennen und durchnummerieren." + vbNewLine + "Wählen Sie eine Datei aus und verschieben Sie sie nach oben oder unten, um die Reihenfolge anzupassen:"
        Form29.ListView1.LabelEdit = False
        Form29.Button3.Visible = True
        Form29.Button4.Visible = True
        Form29.initForm()
        Form29.ShowDialog()
        ' The flag was set to 1 before the dialog. It reads 0 here only if unsetAbortIndv ran
        ' while Form29 was open; then the list is reloaded and this form closes, and otherwise
        ' this form becomes visible again.
        If abortIndv = 0 Then
            Form1.EinlesenLokal()
            Me.Close()
        Else
            Me.Opacity = 1
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        ' Typing a name switches the mode to uniform naming.
        RadioButton1.Checked = True
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' Choosing a case rule switches the mode to case change.
        RadioButton2.Checked = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disables itself first so it fires once per initForm call. It then focuses whichever mode
        ' is checked, falling back to RadioButton1.
        Timer1.Enabled = False
        If RadioButton2.Checked = True Then
            RadioButton2.Focus()
        ElseIf RadioButton3.Checked = True Then
            RadioButton3.Focus()
        Else
            RadioButton1.Focus()
        End If
    End Sub

    Private Sub Form42_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
