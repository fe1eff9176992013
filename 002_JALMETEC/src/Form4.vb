Imports System.Net

''' <summary>
''' Creates a folder in the active pane (Form3.Fenster): "2" on the FTP server, else in the local
''' folder. The caller has already refused read-only local drives.
''' </summary>
Public Class Form4

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        TextBox1.Text = ""
        If Form3.lang.Text = "1" Then
            Me.Text = "New Folder"
            Label1.Text = "Name of the new folder:"
            Button1.Text = "Create"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Then Exit Sub
        Err.Clear()
        If Form3.Fenster.Text = "2" Then
            Form2.ftpAnfrage(Form3.locationServer.Text & TextBox1.Text, WebRequestMethods.Ftp.MakeDirectory).GetResponse().Close()
        Else
            MkDir(Form3.locationLocal.Text & TextBox1.Text)
        End If
        ' An existing name, a forbidden character or a refusal of the server all end here.
        If Err.Number > 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The folder could not be created.", vbOKOnly + vbCritical, Me.Text)
            Else
                MsgBox("Der Ordner konnte nicht erstellt werden.", vbOKOnly + vbCritical, Me.Text)
            End If
            Exit Sub
        End If
        Me.Close()
        If Form3.Fenster.Text = "2" Then
            Form1.EinlesenServer()
        Else
            Form1.EinlesenLokal()
        End If
    End Sub
End Class
