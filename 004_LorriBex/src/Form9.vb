''' <summary>
''' Search dialog: hands the start folder, the size bounds and the colour to Form8 and runs the
''' search through Form12, which shows the hits as "Suchergebnis".
''' </summary>
Public Class Form9
    ''' <summary>
    ''' The colour words Form8 compares, in the order of ComboBox1.
    ''' </summary>
    Dim farben() As String = {"", "weiß", "dunkler", "grün", "gelb", "rot", "blau", "orange", "cyan", "violett"}

    Sub initForm()
        On Error Resume Next
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            TextBox1.Text = Form4.Location.Text
        End If
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 0
        If Form4.lang.Text = "1" Then
            Me.Text = "Search Photos"
            Label1.Text = "Search in:"
            Label2.Text = "Minimum size (width x height):"
            Label3.Text = "Maximum size (width x height):"
            Label4.Text = "Dominant colour:"
            Dim i As Integer = ComboBox1.SelectedIndex
            ComboBox1.Items.Clear()
            ComboBox1.Items.AddRange(New Object() {"(any)", "white", "dark", "green", "yellow", "red", "blue", "orange", "cyan", "violet"})
            ComboBox1.SelectedIndex = i
            Button1.Text = "Search"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If Not System.IO.Directory.Exists(TextBox1.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The folder does not exist.", MsgBoxStyle.Exclamation, Me.Text) Else MsgBox("Der Ordner existiert nicht.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Form8 reads empty bounds as no limit only in the texts "0" and "99999".
        If TextBox2.Text = "" Then TextBox2.Text = "0"
        If TextBox3.Text = "" Then TextBox3.Text = "0"
        If TextBox4.Text = "" Then TextBox4.Text = "99999"
        If TextBox5.Text = "" Then TextBox5.Text = "99999"
        ' Form8 compares the subfolders it finds, written with "\", against dirPath.
        Form8.dirPath.Text = Replace(TextBox1.Text, "/", "\")
        Form8.MinSizeX.Text = TextBox2.Text
        Form8.MinSizeY.Text = TextBox3.Text
        Form8.MaxSizeX.Text = TextBox4.Text
        Form8.MaxSizeY.Text = TextBox5.Text
        Form8.SelColor.Text = farben(ComboBox1.SelectedIndex)
        Form8.Action.Text = "1"
        ' The old selection and basket point into the folder list the search replaces.
        Form3.unsetAuswahl()
        Me.Close()
        ' initForm sets the English search title, so the title is set after it.
        Form12.initForm()
        If Form4.lang.Text = "1" Then Form12.Text = "Search Photos" Else Form12.Text = "Fotos suchen"
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub
End Class
