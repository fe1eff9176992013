''' <summary>
''' Hidden holder, never shown. Form1 and the other forms keep the shared state in its labels
''' and lists, and take images, colours and measures from its controls.
''' </summary>
Public Class Form2

    Public Sub initRes()
        On Error Resume Next
        WorkDir.Text = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        My.Computer.FileSystem.CreateDirectory(WorkDir.Text)
    End Sub

    Public Sub CalculateMD5(ByVal path As String)
        On Error Resume Next
        MD5.Text = ""
        Using md As Global.System.Security.Cryptography.MD5 = Global.System.Security.Cryptography.MD5.Create(), fs As IO.FileStream = IO.File.OpenRead(path)
            MD5.Text = BitConverter.ToString(md.ComputeHash(fs)).Replace("-", "").ToLower
        End Using
    End Sub
End Class
