''' <summary>
''' Preview helper of OCx64. /xmldoc_preview: the text of the .docx or .odt named in
''' Temporary\xmldoc_preview goes to ~preview.tmp in the working folder, then the value is cleared;
''' "no" tells OCx64 that the document could not be read.
''' </summary>
Public Module Module1
    Const App = "Operation Center x64 Platform"
    Const W = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
    Const T = "urn:oasis:names:tc:opendocument:xmlns:text:1.0"

    Sub Main()
        If LCase(Trim(Command())) <> "/xmldoc_preview" Then Exit Sub
        Try
            Dim inhalt As String = dokumentText(GetSetting(App, "Temporary", "xmldoc_preview", ""))
            Dim workDir As String = GetSetting(App, "Boot", "WorkDir", My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\")
            File.WriteAllText((workDir & "~preview.tmp").Replace("\"c, Path.DirectorySeparatorChar), inhalt, Text.Encoding.Default)
            SaveSetting(App, "Temporary", "xmldoc_preview", "")
        Catch
            SaveSetting(App, "Temporary", "xmldoc_preview", "no")
        End Try
    End Sub

    ''' <summary>
    ''' The paragraphs of word/document.xml (Word) or content.xml (OpenDocument), one a line, with
    ''' their tabs, line breaks and ODF space runs.
    ''' </summary>
    Public Function dokumentText(ByVal datei As String) As String
        Dim sb As New Text.StringBuilder
        Using z As ZipArchive = ZipFile.OpenRead(datei.Replace("\"c, Path.DirectorySeparatorChar))
            Dim teil As ZipArchiveEntry = z.GetEntry("word/document.xml")
            If teil Is Nothing Then teil = z.GetEntry("content.xml")
            Using r As XmlReader = XmlReader.Create(teil.Open())
                Dim inText As Boolean = False
                Dim absatz As Integer = 0
                Do While r.Read()
                    Dim ns As String = r.NamespaceURI
                    Dim name As String = r.LocalName
                    If r.NodeType = XmlNodeType.Element Then
                        If ns = W And name = "t" And Not r.IsEmptyElement Then inText = True
                        If (ns = T And (name = "p" Or name = "h")) And Not r.IsEmptyElement Then absatz += 1
                        ' A Word tab stop (w:tabs/w:tab) carries w:pos; a tab in the text does not.
                        If (ns = W And name = "tab" And r.GetAttribute("pos", W) Is Nothing) Or (ns = T And name = "tab") Then sb.Append(vbTab)
                        If (ns = W And (name = "br" Or name = "cr")) Or (ns = T And name = "line-break") Then sb.AppendLine()
                        If ns = T And name = "s" Then sb.Append(" "c, CInt(If(r.GetAttribute("c", T), "1")))
                        If ns = W And name = "p" And r.IsEmptyElement Then sb.AppendLine()
                        If ns = T And (name = "p" Or name = "h") And r.IsEmptyElement Then sb.AppendLine()
                    ElseIf r.NodeType = XmlNodeType.EndElement Then
                        If ns = W And name = "t" Then inText = False
                        If ns = T And (name = "p" Or name = "h") Then absatz -= 1
                        If (ns = W And name = "p") Or (ns = T And (name = "p" Or name = "h") And absatz = 0) Then sb.AppendLine()
                    ElseIf r.NodeType = XmlNodeType.Text Or r.NodeType = XmlNodeType.SignificantWhitespace Or r.NodeType = XmlNodeType.Whitespace Then
                        If inText Or absatz > 0 Then sb.Append(r.Value)
                    End If
                Loop
            End Using
        End Using
        Return sb.ToString()
    End Function
End Module
