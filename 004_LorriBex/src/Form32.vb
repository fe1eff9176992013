''' <summary>
''' Prints contact sheets of 5 x 5 photos through Form3.PrintDocument1: the basket when it holds
''' more than one photo, else the whole folder; one print job per sheet.
''' </summary>
Public Class Form32
    Dim dateiname As String

    Sub pushFilename(ByVal path As String)
        dateiname = path
    End Sub

    Sub initForm()
        On Error Resume Next
        Label2.Text = System.IO.Path.GetFileName(dateiname)
        If Form4.lang.Text = "1" Then
            Me.Text = "Print"
            Label1.Text = "Print a contact sheet of 25 photos per page."
            Button1.Text = "Print"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' PrintPage takes Sammelkorb_work when it holds more than one photo, else Dateien.
        Form3.finishSammelkorb()
        Dim anzahl As Integer = Form4.Dateien.Items.Count
        If Form4.Sammelkorb_work.Items.Count > 1 Then anzahl = Form4.Sammelkorb_work.Items.Count
        Form3.PrintDialog1.Document = Form3.PrintDocument1
        If Form3.PrintDialog1.ShowDialog() = DialogResult.OK Then
        Else
            Exit Sub
        End If
        ' PrintPage sizes the sheet from PageSetupDialog1.PageSettings.
        Form3.PageSetupDialog1.PageSettings = Form3.PrintDocument1.DefaultPageSettings
        Form3.PrintDocument1.DocumentName = dateiname
        For n As Integer = 0 To anzahl - 1 Step 25
            Form3.setThumbnailPrintBeginning(n)
            Form3.PrintDocument1.Print()
        Next
        Me.Close()
    End Sub
End Class
