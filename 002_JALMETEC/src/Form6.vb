Imports System.IO
Imports System.Net

''' <summary>
''' Copies files between the panes with progress: initForm(0) uploads the ListView1 selection from
''' the local folder into the server folder, initForm(1) downloads the ListView2 selection into
''' the local folder. The callers have already removed ".." and refused folders.
''' </summary>
Public Class Form6

    Dim modus As Integer

    Public Sub initForm(ByVal m As Integer)
        On Error Resume Next
        Me.Icon = Form1.Icon
        modus = m
        Label1.Text = ""
        ProgressBar1.Value = 0
        If Form3.lang.Text = "1" Then
            Me.Text = "Copy"
        End If
    End Sub

    ''' <summary>
    ''' The work runs each time ShowDialog shows the form; Shown comes only the first time.
    ''' </summary>
    Private Sub Form6_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        On Error Resume Next
        If Me.Visible = False Then Exit Sub
        Dim fehler As Integer = 0
        Dim namen As New List(Of String)
        If modus = 1 Then
            For i = 0 To Form1.ListView2.SelectedItems.Count - 1
                namen.Add(Form1.ListView2.SelectedItems(i).Text)
            Next
        Else
            For i = 0 To Form1.ListView1.SelectedItems.Count - 1
                namen.Add(Form1.ListView1.SelectedItems(i).Text)
            Next
        End If
        Form1.startExtSignals()
        ProgressBar1.Maximum = namen.Count
        For Each name As String In namen
            Label1.Text = name
            Label1.Refresh()
            Err.Clear()
            übertragen(name)
            If Err.Number <> 0 Then fehler = 1
            ProgressBar1.Value += 1
        Next
        If fehler = 1 Then
            Form1.extSignalAuswertung(0)
            If Form3.lang.Text = "1" Then
                MsgBox("At least one file could not be copied.", vbOKOnly + vbCritical, Me.Text)
            Else
                MsgBox("Mindestens eine Datei konnte nicht kopiert werden.", vbOKOnly + vbCritical, Me.Text)
            End If
        Else
            Form1.extSignalAuswertung(1)
        End If
        Me.Close()
        If modus = 1 Then
            Form1.EinlesenLokal()
        Else
            Form1.EinlesenServer()
        End If
    End Sub

    ''' <summary>
    ''' Copies one file. An error ends it and is counted by the caller.
    ''' </summary>
    Sub übertragen(ByVal name As String)
        Dim anfrage As FtpWebRequest
        Dim quelle, ziel As Stream
        If modus = 1 Then
            anfrage = Form2.ftpAnfrage(Form3.locationServer.Text & name, WebRequestMethods.Ftp.DownloadFile)
            quelle = anfrage.GetResponse().GetResponseStream()
            ziel = New FileStream(Form3.locationLocal.Text & name, FileMode.Create)
        Else
            anfrage = Form2.ftpAnfrage(Form3.locationServer.Text & name, WebRequestMethods.Ftp.UploadFile)
            quelle = New FileStream(Form3.locationLocal.Text & name, FileMode.Open, FileAccess.Read)
            ziel = anfrage.GetRequestStream()
        End If
        Dim puffer(65535) As Byte
        Dim n As Integer = quelle.Read(puffer, 0, puffer.Length)
        While n > 0
            ziel.Write(puffer, 0, n)
            ' Form1 reads an enabled Timer3 as "JALMETEC kopiert gerade"; it turns itself off 1 s
            ' after the last block.
            Form1.Timer3.Enabled = True
            Application.DoEvents()
            n = quelle.Read(puffer, 0, puffer.Length)
        End While
        quelle.Close()
        ziel.Close()
        If modus = 0 Then anfrage.GetResponse().Close()
    End Sub
End Class
