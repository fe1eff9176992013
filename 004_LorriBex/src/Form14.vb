''' <summary>
''' Batch conversion of Form4.Sammelkorb_work: stores the size option, the percentage and the
''' JPEG quality in the settings Form12 reads, and runs Form12 "Stapelumwandlung", which also reads
''' TextBox1 (target folder), TextBox2/TextBox3 (box) and ComboBox1 (format) from here.
''' </summary>
Public Class Form14

    Sub initForm()
        On Error Resume Next
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            TextBox1.Text = Form4.Location.Text
        End If
        ' 0 keeps the size, 1 scales by ComboBox2, 2 fits into TextBox2 x TextBox3.
        Dim o As Integer = GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0)
        RadioButton1.Checked = (o = 0)
        RadioButton2.Checked = (o = 1)
        RadioButton3.Checked = (o = 2)
        ComboBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "50 %")
        ComboBox3.Text = GetSetting("Operation Center x64 Platform", "Settings", "JPEG_Quality", "90")
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 1
        If Form4.lang.Text = "1" Then
            Me.Text = "Batch Conversion"
            Label1.Text = "Target folder:"
            RadioButton1.Text = "Keep the size"
            RadioButton2.Text = "Change the size to:"
            RadioButton3.Text = "Fit into (width x height):"
            Label3.Text = "JPEG quality:"
            Button1.Text = "Convert"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Only the fields of the chosen option and format can be edited.
        ComboBox2.Enabled = RadioButton2.Checked
        TextBox2.Enabled = RadioButton3.Checked
        TextBox3.Enabled = RadioButton3.Checked
        ComboBox3.Enabled = (ComboBox1.Text = "JPEG (*.jpg)")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If Not System.IO.Directory.Exists(TextBox1.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The folder does not exist.", MsgBoxStyle.Exclamation, Me.Text) Else MsgBox("Der Ordner existiert nicht.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Form12 appends the file name directly to the folder.
        If Strings.Right(TextBox1.Text, 1) = "\" Then
        Else
            TextBox1.Text = TextBox1.Text & "\"
        End If
        Dim o As Integer = 0
        If RadioButton2.Checked Then o = 1
        If RadioButton3.Checked Then o = 2
        SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", o)
        SaveSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", ComboBox2.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "JPEG_Quality", ComboBox3.Text)
        Timer1.Enabled = False
        Me.Close()
        Form12.initForm()
        If Form4.lang.Text = "1" Then Form12.Text = "Batch Conversion" Else Form12.Text = "Stapelumwandlung"
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub

    Private Sub Form14_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
    End Sub
End Class
