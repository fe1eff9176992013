''' <summary>
''' Runs an update check in a small dialog: initForm resets the cancel flag, sets localized text and
''' starts Timer1, whose tick does all the work once after a delay. The tick either reports that
''' internet access is disabled, or fetches data through Form1 and compares the stored update stamp
''' with Form2's field. It then shows the result for one Timer2 period and may open the update page
''' in a browser. Cancel only sets a flag that the tick polls between steps, and every path through
''' the tick ends by closing the form.
''' </summary>
Public Class Form10
    ''' <summary>
    ''' Cancel flag: 0 while running, 1 after Button1 is clicked; initForm resets it so a reopened
    ''' dialog starts uncancelled.
    ''' </summary>
    Dim abbruch
    Dim retrieveDataFailed = 0

    Sub initForm()
        On Error Resume Next
        abbruch = 0
        Button1.Enabled = True
        ' On Error Resume Next lets the dialog continue without a boxshot if this image file is
        ' missing or unreadable.
        Boxshot.Image = System.Drawing.Image.FromFile(FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OCx64_Package")

        ' "1" selects English; in German only the label changes, so the title and button keep
        ' their designer text.
        If Form2.lang.Text = "1" Then
            Me.Text = "Check for Updates"
            Label1.Text = "Checking for updates..."
            Button1.Text = "Cancel"
        Else
            Label1.Text = "Auf Aktualisierungen prüfen..."
        End If

        Me.Cursor = Cursors.AppStarting
        Timer1.Interval = 3000
        ' With Longer_Timeout at 9 the tick fires after 100 ms instead of 3000 ms, since that
        ' branch only shows messages and fetches nothing.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            Timer1.Interval = 100
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Turned off first so the long-running tick fires only once per initForm.
        Timer1.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", vbInformation, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", vbInformation, Me.Text)
            End If

            Dim prompt
            If Form2.lang.Text = "1" Then
                prompt = MsgBox("Do you want to be redirected to our update page now?", vbQuestion + vbYesNo, Me.Text)
            Else
                prompt = MsgBox("Möchten Sie jetzt zu unserer Update-Seite weitergeleitet werden?", vbQuestion + vbYesNo, Me.Text)
            End If
            If prompt = vbNo Then
                ' Label 20 only closes the form.
                GoTo 20
            End If
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer.exe ""http://updates.example/091.html""", vbNormalFocus)
            Else
                Shell("explorer.exe ""http://updates.example/090.html""", vbNormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
            GoTo 20
        End If

        ' Checked both before and after the fetch, so a cancel click stops the check at the next
        ' step.
        If abbruch = 1 Then
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If

        Form1.getDataFile(1)

        If abbruch = 1 Then
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If

        Form1.pushRetrieveDataStatus()

        ' This flag is changed only through setRetrieveDataFailed and unsetRetrieveDataFailed, and
        ' initForm does not reset it; when set, the update page opens without any version
        ' comparison.
        If retrieveDataFailed = 1 Then
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer.exe ""http://updates.example/091.html""", vbNormalFocus)
            Else
                Shell("explorer.exe ""http://updates.example/090.html""", vbNormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
            Me.Close()
            Exit Sub
        End If
        ' Cancel is disabled once the outcome is known. The stored stamp defaults to "-", so with
        ' none saved an update is reported unless Form2's field also holds "-".
        Button1.Enabled = False

        ' Vergleichen der Update-Versionsnummern
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = Form2.updateDateTempField.Text Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "This is the latest version."
            Else
                Label1.Text = "Die Version ist auf dem neuesten Stand."
            End If
            ' Turning Timer2 off and on restarts it; the DoEvents loop keeps the label repainting
            ' until Timer2_Tick disables the timer, holding the result on screen for one Timer2
            ' interval.
            Timer2.Enabled = False
            Timer2.Enabled = True

            Do While True
                My.Application.DoEvents()
                If Timer2.Enabled = False Then Exit Do
            Loop
        Else
            If Form2.lang.Text = "1" Then
                Label1.Text = "An update ist available."
            Else
                Label1.Text = "Eine Aktualisierung ist verfügbar."
            End If
            Timer2.Enabled = False
            Timer2.Enabled = True
            Do While True
                My.Application.DoEvents()
                If Timer2.Enabled = False Then Exit Do
            Loop
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                Shell("explorer.exe ""http://updates.example/091.html""", vbNormalFocus)
            Else
                Shell("explorer.exe ""http://updates.example/090.html""", vbNormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        End If
20:
        Me.Close()
    End Sub

    Public Sub setRetrieveDataFailed()
        retrieveDataFailed = 1
    End Sub

    Public Sub unsetRetrieveDataFailed()
        retrieveDataFailed = 0
    End Sub

    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The tick reads this flag and closes the form at its next check.
        abbruch = 1
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
    End Sub
End Class
