''' <summary>
''' Hidden file finder: updateApps sets the folder, the pattern and Action "2", opens file #9
''' and calls cmdSearch0, which writes the full path of every match in the folder tree there.
''' </summary>
Public Class Form3

    Public Sub cmdSearch0()
        On Error Resume Next
        Dim pfad As String = dirPath.Text
        If Strings.Right(pfad, 1) <> "\" Then pfad = pfad & "\"
        searchFolder(pfad)
    End Sub

    Sub searchFolder(ByVal pfad As String)
        ' A folder that cannot be read is skipped with all below it.
        Try
            For Each d As String In IO.Directory.GetFiles(pfad, txtSearchSpec.Text)
                If Action.Text = "2" Then PrintLine(9, pfad & IO.Path.GetFileName(d))
            Next
            For Each d As String In IO.Directory.GetDirectories(pfad)
                searchFolder(pfad & IO.Path.GetFileName(d) & "\")
            Next
        Catch
        End Try
    End Sub
End Class
