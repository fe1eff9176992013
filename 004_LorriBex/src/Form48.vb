''' <summary>
''' Deletes every path in Form4.Sammelkorb_work one after another with a progress bar. initForm
''' resets the cancel flag and arms Timer1, and the single tick runs the whole loop, then reports
''' any failure once at the end.
''' </summary>
Public Class Form48
    ''' <summary>
    ''' Set to 1 by Button1 and polled before each file. A cancel therefore takes effect between
    ''' files, and files already deleted stay deleted.
    ''' </summary>
    Dim abbruch As Integer

    ''' <summary>
    ''' Form3 has already asked; the deletion of Form4.Sammelkorb_work starts with the first tick,
    ''' once the dialog is shown.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Delete"
            Button1.Text = "Cancel"
        End If
        abbruch = 0
        ProgressBar1.Value = 0
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' One-shot: the loop runs inside the first tick only.
        Timer1.Enabled = False
        Dim fehler As Integer = 0
        ProgressBar1.Maximum = Form4.Sammelkorb_work.Items.Count
        For i As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
            If abbruch = 1 Then Exit For
            Label1.Text = Form4.Sammelkorb_work.Items(i).ToString
            ' Without this pump the Cancel click and the label text would not be handled until the
            ' loop ends.
            Application.DoEvents()
            ' Under On Error Resume Next, clearing first makes Err.Number reflect only this
            ' DeleteFile.
            Err.Clear()
            ' Deleted for good, not into the Recycle Bin, as Form3 warned.
            My.Computer.FileSystem.DeleteFile(Form4.Sammelkorb_work.Items(i).ToString)
            If Err.Number <> 0 Then fehler = 1
            ProgressBar1.Value = i + 1
        Next
        If fehler = 1 Then
            If Form4.lang.Text = "1" Then
                MsgBox("At least one photo could not be deleted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Foto konnte nicht gelöscht werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        ' Reached after a finished or a cancelled loop alike.
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        abbruch = 1
    End Sub

End Class
