''' <summary>
''' MD5 check of /md5: the checksum of the chosen file, compared with the one the user expects.
''' </summary>
Public Class Form58

    ''' <summary>
    ''' Only the value "1" in Form1.lang switches the captions to English; any other value keeps the
    ''' texts set in the designer.
    ''' </summary>
    Private Sub Form58_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "MD5 checksum"
            Label1.Text = "File:"
            Label2.Text = "MD5 checksum of the file:"
            Label3.Text = "Expected checksum:"
            Button1.Text = "File..."
            Button2.Text = "Check"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
            ' A chosen file is checked at once, so the checksum shows without a second click; a
            ' cancelled dialog leaves path and results as they were.
            Button2_Click(Me, e)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both results are cleared first, so a failed read leaves no checksum or verdict from an
        ' earlier file.
        TextBox2.Text = ""
        Label4.Text = ""
        Try
            Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create(), fs As New IO.FileStream(TextBox1.Text, IO.FileMode.Open, IO.FileAccess.Read)
                ' ComputeHash gives 16 bytes; BitConverter writes them as "AB-CD-…", which becomes
                ' 32 lowercase hex digits such as "abcd…".
                TextBox2.Text = BitConverter.ToString(md5.ComputeHash(fs)).Replace("-", "").ToLower()
            End Using
        Catch
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be read.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Datei konnte nicht gelesen werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End Try
        ' With no expected value only the checksum is shown.
        If Trim(TextBox3.Text) = "" Then Exit Sub
        ' Trim and LCase make the comparison ignore surrounding spaces and letter case, so " ABCD
        ' " matches "abcd".
        If LCase(Trim(TextBox3.Text)) = TextBox2.Text Then
            If Form1.lang.Text = "1" Then Label4.Text = "The checksums match." Else Label4.Text = "Die Prüfsummen stimmen überein."
        Else
            If Form1.lang.Text = "1" Then Label4.Text = "The checksums do not match." Else Label4.Text = "Die Prüfsummen stimmen nicht überein."
        End If
    End Sub

End Class
