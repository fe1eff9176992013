Imports System.IO

''' <summary>
''' Full-size viewer. Form3.DoubleClick hands in the first photo already turned; the arrow keys
''' step through Form4.Dateien, F4 edits the photo on show, Esc, Enter or a click closes.
''' </summary>
Public Class Form5
    Dim bildPos As Integer
    Dim bildPfad As String

    Sub initForm(ByVal path As String)
        On Error Resume Next
        bildPfad = path
        Me.Text = path
    End Sub

    ''' <summary>
    ''' pos counts from 1 in Form4.Dateien.
    ''' </summary>
    Sub setBildPos(ByVal pos As Integer)
        bildPos = pos
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' Fade-in from the Opacity 0 the caller sets.
        If Me.Opacity >= 1 Then
            Timer5.Enabled = False
            Exit Sub
        End If
        Me.Opacity = Me.Opacity + 0.1
    End Sub

    Private Sub Form5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter Then Me.Close()
        If e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.Space Then zeigeBild(bildPos + 1)
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.Back Then zeigeBild(bildPos - 1)
        If e.KeyCode = Keys.F4 Then
            ' Form3.Timer8 runs Bearbeiten once this dialog has closed.
            Form3.setFileToEdit(bildPfad)
            Form3.Timer8.Enabled = True
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the photo at pos (from 1), turned by its EXIF orientation as Form3.DoubleClick does;
    ''' a pos outside the list keeps the photo on show.
    ''' </summary>
    Private Sub zeigeBild(ByVal pos As Integer)
        On Error Resume Next
        If pos < 1 Or pos > Form4.Dateien.Items.Count Then Exit Sub
        Dim pfad As String = Form4.Dateien.Items(pos - 1).ToString
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", pfad)
        Dim helperStart As Date = Now
        Dim helperId As Integer = Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide)
        Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 AndAlso Not Form3.helperExited(helperId, helperStart)
        Loop
        Dim rotateresult As String = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
        Dim fs As New FileStream(pfad, FileMode.Open, FileAccess.Read)
        Dim bild As New Bitmap(System.Drawing.Image.FromStream(fs))
        fs.Close()
        If rotateresult = 3 Then bild.RotateFlip(RotateFlipType.Rotate180FlipNone)
        If rotateresult = 6 Then bild.RotateFlip(RotateFlipType.Rotate90FlipNone)
        If rotateresult = 8 Or rotateresult = 9 Then bild.RotateFlip(RotateFlipType.Rotate270FlipNone)
        PictureBox1.Image = bild
        bildPos = pos
        initForm(pfad)
    End Sub

    Private Sub Form5_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer5.Enabled = False
    End Sub
End Class
