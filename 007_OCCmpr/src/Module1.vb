''' <summary>
''' The suite's ZIP packer. /zip packs User\ZIP\ (filled by OCx64 and LorriBex) into the archive
''' named in Settings\ZIP_Pfad; /unzip extracts Temporary\ZIP_Source into ZIP_Destination (OCx64,
''' JALMETEC), where files already there are not replaced, as their question says.
''' </summary>
Public Module Module1
    Const App = "Operation Center x64 Platform"

    Sub Main()
        Dim s As String = LCase(Trim(Command()))
        Try
            If s = "/zip" Then
                packen(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\", GetSetting(App, "Settings", "ZIP_Pfad", ""))
            ElseIf s = "/unzip" Then
                entpacken(GetSetting(App, "Temporary", "ZIP_Source", ""), GetSetting(App, "Temporary", "ZIP_Destination", ""))
            End If
        Catch ex As Exception
            If GetSetting(App, "Boot", "Language", "") = "EN" Then
                MsgBox("The ZIP archive could not be processed." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ZIP")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht verarbeitet werden." & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ZIP")
            End If
        End Try
    End Sub

    ''' <summary>Windows paths with "\" are read as they are on Linux too.</summary>
    Function pfad(ByVal p As String) As String
        Return p.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

    ''' <summary>The folder with its subfolders becomes the archive; an older archive is replaced.</summary>
    Public Sub packen(ByVal ordner As String, ByVal archiv As String)
        archiv = pfad(archiv)
        If File.Exists(archiv) Then File.Delete(archiv)
        ZipFile.CreateFromDirectory(pfad(ordner), archiv, CompressionLevel.Optimal, False)
    End Sub

    ''' <summary>Every entry lands under the folder; a file that is already there stays.</summary>
    Public Sub entpacken(ByVal archiv As String, ByVal ziel As String)
        Using z As ZipArchive = ZipFile.OpenRead(pfad(archiv))
            For Each eintrag As ZipArchiveEntry In z.Entries
                Dim datei As String = Path.Combine(pfad(ziel), pfad(eintrag.FullName.Replace("/"c, "\"c)))
                If eintrag.Name = "" Then
                    Directory.CreateDirectory(datei)
                ElseIf Not File.Exists(datei) Then
                    Directory.CreateDirectory(Path.GetDirectoryName(datei))
                    eintrag.ExtractToFile(datei)
                End If
            Next
        End Using
    End Sub
End Module
