''' <summary>
''' Runs a cancellable integrity check of the program's own files and shows progress in Label1, in
''' English when Form2.lang.Text is "1" and in German otherwise. initForm starts Timer1, and its one
''' tick checks each listed file by comparing a value built from the file's length and checksum with
''' a value stored in the registry. Pauses come from enabling Timer2 and pumping events until its
''' tick switches it off. Any mismatch or missing file is reported through Form1.setSelfDiagError.
''' </summary>
Public Class Form46
    ''' <summary>
    ''' Cancel flag. It is 0 after initForm and 1 once Cancel or Escape is used.
    ''' </summary>
    Dim abbruch

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switched off first so the check runs once per initForm call.
        Timer1.Enabled = 0
        For ijk = 1 To 2
            Timer2.Enabled = 0
            Timer2.Enabled = 1
            ' Each of these loops waits one Timer2 interval while still handling clicks, so a
            ' cancel is noticed here.
            Do While Timer2.Enabled
                Application.DoEvents()
                If abbruch = 1 Then
                    GoTo 70
                End If
            Loop
        Next
        ' Set to 1 by any failed file and never reset, so one failure marks the whole run.
        Dim fehler As Integer = 0
        Dim daten(21) As String
        Dim vgl As Integer
        daten(0) = "OCx64.exe"
        daten(1) = "OCx64.exe.manifest"
        daten(2) = "OCx64A.exe"
        daten(3) = "OCx64A.exe.manifest"
        daten(4) = "OCx64Ext.exe"
        daten(5) = "OCx64Ext.exe.manifest"
        daten(6) = "OCCmpr.exe"
        daten(7) = "OCCmpr.exe.manifest"
        daten(8) = "OCEdit.exe"
        daten(9) = "OCEdit.exe.manifest"
        daten(10) = "OCFix.exe"
        daten(11) = "JALMETEC.exe"
        daten(12) = "JALMETEC.exe.manifest"
        daten(13) = "OCHelp.exe"
        daten(14) = "OCHelp.exe.manifest"
        daten(15) = "LorriBex.exe"
        daten(16) = "LorriBex.exe.manifest"
        daten(17) = "OCPreviewExt.exe"
        daten(18) = "OCSZ.exe"
        daten(19) = "OCSZ.exe.manifest"
        daten(20) = "zip"
        daten(21) = "OCx64.och"
        For i = 0 To 21
            If Form2.lang.Text = "1" Then
                Label1.Text = "Checking " & daten(i) & "..."
            Else
                Label1.Text = "Prüfe " & daten(i) & "..."
            End If
            Timer2.Enabled = 0
            Timer2.Enabled = 1
            Do While Timer2.Enabled
                Application.DoEvents()
                If abbruch = 1 Then
                    GoTo 70
                End If
            Loop
            ' The digest is then read from Form2.MD5.Text, so that control must hold this call's
            ' result.
            Form2.CalculateMD5(My.Application.Info.DirectoryPath & "\" & daten(i))
            ' Adds the index and the digest's character codes. For i = 2 and digest text "ab", vgl
            ' is 6 + 97 + 98 = 201, so the stored value must equal the file length plus 1407.
            vgl = i * 3
            For j = 1 To Len(Form2.MD5.Text)
                vgl = vgl + Asc(Strings.Right(Strings.Left(Form2.MD5.Text, j), 1))
            Next
            ' If no value is stored, the default 0 comes back and fails the comparison unless
            ' length plus vgl times 7 is zero.
            Dim val As String = GetSetting("Operation Center x64 Platform", "Selfdiag", "Val_" & i.ToString, 0)
            Dim val2 As String = val.ToString
            ' Cleared so that only an error raised by FileLen on the next line is seen.
            Err.Clear()
            If val2 = (FileLen(My.Application.Info.DirectoryPath & "\" & daten(i)) + (vgl * 7)).ToString Then
                ' A missing file makes FileLen fail, and Resume Next goes on here.
                If Err.Number <> 0 Then fehler = 1
            Else
                fehler = 1
            End If
        Next
        If Form2.lang.Text = "1" Then
            Label1.Text = "Finishing the self diagnosis..."
        Else
            Label1.Text = "Die Selbstdiagnose wird abgeschlossen..."
        End If
        ' These pauses ignore abbruch, so a cancel can no longer stop the run from here.
        For ijk = 1 To 2
            Timer2.Enabled = 0
            Timer2.Enabled = 1
            Do While Timer2.Enabled
                Application.DoEvents()
            Loop
        Next
        If fehler = 1 Then
            Form1.setSelfDiagError()
            If Form2.lang.Text = "1" Then
                Label1.Text = "At least one corrupted or changed file was found."
            Else
                Label1.Text = "Es wurde mindestens eine beschädigte oder veränderte Datei gefunden."
            End If
        Else
            If Form2.lang.Text = "1" Then
                Label1.Text = "No problems were found."
            Else
                Label1.Text = "Es wurden keine Probleme festgestellt."
            End If
        End If
        For ijk = 1 To 2
            Timer2.Enabled = 0
            Timer2.Enabled = 1
            Do While Timer2.Enabled
                Application.DoEvents()
            Loop
        Next
        Me.Close()
        Exit Sub
70:
        ' Reached only through GoTo 70, when abbruch became 1 during an early wait.
        If Form2.lang.Text = "1" Then
            Label1.Text = "Cancelled by user."
        Else
            Label1.Text = "Abbruch durch Nutzer."
        End If
        For ijk = 1 To 5
            Timer2.Enabled = 0
            Timer2.Enabled = 1
            Do While Timer2.Enabled
                Application.DoEvents()
            Loop
        Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Must be called to start the check. It also resets the cancel flag.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Label1.Text = "Initialising the self diagnosis..."
        Else
            Label1.Text = "Die Selbstdiagnose wird vorbereitet..."
        End If
        Label2.Text = ""
        Timer1.Enabled = 1
        abbruch = 0
    End Sub

    Private Sub Form46_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        ' Escape acts like the Cancel button. Button1_KeyDown does the same when the button has
        ' focus.
        If e.KeyCode = Keys.Escape Then
            Button1_Click(Me, e)
        End If
    End Sub

    Private Sub Form46_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' If the image file is missing or unreadable, Resume Next skips this step.
        Boxshot.Image = Image.FromFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OCx64_Package")
        If Form2.lang.Text = "1" Then
            Me.Text = "Self-Diagnosis"
            Button1.Text = "Cancel"
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Switching itself off ends the current wait loop in Timer1_Tick.
        Timer2.Enabled = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Only sets the flag, and the running check sees it at its next wait.
        abbruch = 1
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            Button1_Click(Me, e)
        End If
    End Sub
End Class
