''' <summary>
''' Duplicates the selected objects of one pane in the same folder: initForm resets the cancel flag
''' and the progress bar and starts Timer1, whose first tick does the whole job. Fenster_Copy picks
''' the pane and its path, each selected name except ".." gets a copy under a free name, and Button2
''' sets abbruch, which the loop checks before each object.
''' </summary>
Public Class Form45
    Dim abbruch As Integer

    ''' <summary>
    ''' Form1 sets the texts and symbol first; the copies are made from the first tick on.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        abbruch = 0
        ProgressBar1.Value = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Switched off first, so one initForm leads to exactly one run.
        Timer1.Enabled = False
        Dim lv As ListView = Form1.ListView1
        Dim pfad As String = Form2.Location.Text
        If Form2.Fenster_Copy.Text = "2" Then
            lv = Form1.ListView2
            pfad = Form2.Location_b.Text
        End If
        Dim zusatz As String = " - Kopie"
        If Form2.lang.Text = "1" Then zusatz = " - Copy"
        Dim namen As New List(Of String)
        ' Names are collected first, so the progress range is known before copying; ".." is left
        ' out.
        For i As Integer = 0 To lv.SelectedItems.Count - 1
            If lv.SelectedItems(i).Text <> ".." Then namen.Add(lv.SelectedItems(i).Text)
        Next
        ProgressBar1.Maximum = namen.Count
        Dim fehler As Integer = 0
        Dim quelle, basis, ext, ziel As String
        Dim n As Integer
        For i As Integer = 0 To namen.Count - 1
            If abbruch = 1 Then Exit For
            quelle = pfad & namen(i)
            Label1.Text = quelle
            ' Lets the label repaint and a click on Button2 arrive between objects.
            Application.DoEvents()
            ' "Report.txt" becomes "Report - Kopie.txt", then "Report - Kopie (2).txt" and so on;
            ' folders keep their whole name as the base.
            basis = namen(i)
            ext = ""
            ' Only a file with a dot after its first character is split, so ".profile" keeps its
            ' whole name and becomes ".profile - Copy".
            If My.Computer.FileSystem.FileExists(quelle) And InStrRev(basis, ".") > 1 Then
                ext = Mid(basis, InStrRev(basis, "."))
                basis = Strings.Left(basis, InStrRev(basis, ".") - 1)
            End If
            ziel = pfad & basis & zusatz & ext
            n = 1
            Do While My.Computer.FileSystem.FileExists(ziel) Or My.Computer.FileSystem.DirectoryExists(ziel)
                n = n + 1
                ziel = pfad & basis & zusatz & " (" & n & ")" & ext
            Loop
            ' Cleared before each copy, so fehler marks a failure of this object while the loop
            ' goes on with the next one.
            Err.Clear()
            If My.Computer.FileSystem.DirectoryExists(quelle) Then
                My.Computer.FileSystem.CopyDirectory(quelle, ziel)
            Else
                My.Computer.FileSystem.CopyFile(quelle, ziel)
            End If
            If Err.Number <> 0 Then fehler = 1
            ProgressBar1.Value = i + 1
        Next
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one object could not be duplicated.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Objekt konnte nicht dupliziert werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        ' The active pane becomes the one that was copied in, so EinlesenLokal reads that pane
        ' again.
        Form2.Fenster.Text = Form2.Fenster_Copy.Text
        Form1.EinlesenLokal()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        abbruch = 1
    End Sub
End Class
