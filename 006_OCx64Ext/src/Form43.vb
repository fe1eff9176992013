''' <summary>
''' Hidden holder of the slide show: the picture paths (DateiOps), the picture being prepared
''' (TempField) and a blank picture (Clear). initForm reads ~slideshow.tmp, one path a line.
''' </summary>
Public Class Form43
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Public Sub initForm()
        On Error Resume Next
        DateiOps.Items.Clear()
        FileOpen(7, WorkDir & "~slideshow.tmp", OpenMode.Input)
        Do While Not EOF(7)
            Dim z As String = LineInput(7)
            If z <> "" Then DateiOps.Items.Add(z)
        Loop
        FileClose(7)
    End Sub

End Class
