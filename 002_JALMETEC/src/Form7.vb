Imports System.IO
Imports System.Net

''' <summary>
''' Deletes the confirmed selection with progress: initForm(0) the ListView1 selection in the local
''' folder, initForm(1) the ListView2 selection on the server, folders with their contents.
''' </summary>
Public Class Form7

    Dim modus As Integer

    Public Sub initForm(ByVal m As Integer)
        On Error Resume Next
        Me.Icon = Form1.Icon
        modus = m
        Label1.Text = ""
        ProgressBar1.Value = 0
        If Form3.lang.Text = "1" Then
            Me.Text = "Delete"
        End If
    End Sub

    ''' <summary>
    ''' The work runs each time ShowDialog shows the form; Shown comes only the first time.
    ''' </summary>
    Private Sub Form7_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        On Error Resume Next
        If Me.Visible = False Then Exit Sub
        Dim fehler As Integer = 0
        Dim namen As New List(Of String)
        Dim typen As New List(Of String)
        If modus = 1 Then
            For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                namen.Add(Form1.ListView2.SelectedItems(i).Text)
                typen.Add(Form1.ListView2.SelectedItems(i).SubItems(2).Text)
            Next
        Else
            For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                namen.Add(Form1.ListView1.SelectedItems(i).Text)
            Next
        End If
        Form1.startExtSignals()
        ProgressBar1.Maximum = namen.Count
        For i = 0 To namen.Count - 1
            Label1.Text = namen(i)
            Label1.Refresh()
            Err.Clear()
            If modus = 1 Then
                If typen(i) = "Ordner" Then
                    ordnerLöschen(Form3.locationServer.Text & namen(i) & "/")
                Else
                    Form2.ftpAnfrage(Form3.locationServer.Text & namen(i), WebRequestMethods.Ftp.DeleteFile).GetResponse().Close()
                End If
            Else
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & namen(i)) Then
                    My.Computer.FileSystem.DeleteDirectory(Form3.locationLocal.Text & namen(i), FileIO.DeleteDirectoryOption.DeleteAllContents)
                Else
                    My.Computer.FileSystem.DeleteFile(Form3.locationLocal.Text & namen(i))
                End If
            End If
            If Err.Number <> 0 Then fehler = 1
            ProgressBar1.Value += 1
            Application.DoEvents()
        Next
        If fehler = 1 Then
            Form1.extSignalAuswertung(0)
            If Form3.lang.Text = "1" Then
                MsgBox("At least one object could not be deleted.", vbOKOnly + vbCritical, Me.Text)
            Else
                MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden.", vbOKOnly + vbCritical, Me.Text)
            End If
        Else
            Form1.extSignalAuswertung(1)
        End If
        Me.Close()
        If modus = 1 Then
            Form1.EinlesenServer()
        Else
            Form1.EinlesenLokal()
        End If
    End Sub

    ''' <summary>
    ''' Deletes a server folder (path ending in "/") with everything in it. An error ends it and
    ''' is counted by the caller.
    ''' </summary>
    Sub ordnerLöschen(ByVal pfad As String)
        Dim reader As New StreamReader(Form2.ftpAnfrage(pfad, WebRequestMethods.Ftp.ListDirectoryDetails).GetResponse().GetResponseStream())
        Dim zeilen() As String = reader.ReadToEnd().Split(New Char() {vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        reader.Close()
        For Each zeile As String In zeilen
            ' As in EinlesenServer the name starts at the ninth field; a leading "d" marks a folder.
            Dim name As String = zeile.Split(New Char() {" "c}, 9, StringSplitOptions.RemoveEmptyEntries)(8).Trim()
            If name = "." Or name = ".." Then Continue For
            If Strings.Left(zeile, 1) = "d" Then
                ordnerLöschen(pfad & name & "/")
            Else
                Form2.ftpAnfrage(pfad & name, WebRequestMethods.Ftp.DeleteFile).GetResponse().Close()
            End If
        Next
        Form2.ftpAnfrage(pfad, WebRequestMethods.Ftp.RemoveDirectory).GetResponse().Close()
    End Sub
End Class
