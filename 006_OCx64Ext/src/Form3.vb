''' <summary>
''' Search engine, never shown. cmdSearch_Click walks dirPath and its subfolders for files whose
''' name matches txtSearchSpec. Action "8" lists them in Form36.ListView1 after Form36's filters,
''' "9" reads the Descriptions.oc files found and lists the files whose description contains
''' Form36.TextBox1, "10" writes "name|folder\" lines to file #9, which the caller has opened.
''' GoOn turns "1" when the search is done or CancelSearch is "1".
''' </summary>
Public Class Form3
    Dim descrFound As Integer

    Public Sub cmdSearch_Click(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        GoOn.Text = "0"
        descrFound = 0
        Dim p As String = dirPath.Text
        If Strings.Right(p, 1) <> "\" Then p = p & "\"
        scanFolder(p)
        ' The description column is shown only when a description was found, as in Form50.
        If Action.Text = "8" Or Action.Text = "9" Then
            If descrFound = 1 Then
                Form36.ListView1.Columns(5).Width = 300
            Else
                Form36.ListView1.Columns(5).Width = 0
            End If
        End If
        GoOn.Text = "1"
    End Sub

    Sub scanFolder(ByVal p As String)
        On Error Resume Next
        If CancelSearch.Text = "1" Then Exit Sub
        My.Application.DoEvents()
        Dim di As New IO.DirectoryInfo(p)
        For Each fi As IO.FileInfo In di.GetFiles()
            If Action.Text = "8" Then
                If nameMatches(fi.Name, "*" & txtSearchSpec.Text) AndAlso filterPassed(fi) AndAlso contentPassed(fi) Then addItem(fi, p, Form36.getDescrFromFile(p, fi.Name))
            ElseIf Action.Text = "9" Then
                If LCase(fi.Name) = LCase(txtSearchSpec.Text) Then readDescriptions(p)
            ElseIf Action.Text = "10" Then
                If LCase(fi.Name) Like LCase(txtSearchSpec.Text) Then PrintLine(9, fi.Name & "|" & p)
            End If
        Next
        For Each d As IO.DirectoryInfo In di.GetDirectories()
            If CancelSearch.Text = "1" Then Exit Sub
            scanFolder(d.FullName & "\")
        Next
    End Sub

    Function nameMatches(ByVal n As String, ByVal spec As String) As Boolean
        If Form36.CheckBox1.Checked Then Return n Like spec
        Return LCase(n) Like LCase(spec)
    End Function

    ''' <summary>
    ''' Hidden/system files (CheckBox2) and the date range (ComboBox2) apply to both searches.
    ''' </summary>
    Function filterPassed(ByVal fi As IO.FileInfo) As Boolean
        If Form36.CheckBox2.Checked = False Then
            If (fi.Attributes And (IO.FileAttributes.Hidden Or IO.FileAttributes.System)) <> 0 Then Return False
        End If
        Select Case Form36.ComboBox2.SelectedIndex
            Case 1
                Return fi.LastWriteTime.Date = Today
            Case 2
                Return fi.LastWriteTime >= Now.AddDays(-7)
            Case 3
                Return fi.LastWriteTime >= Now.AddMonths(-1)
            Case 4
                Return fi.LastWriteTime >= Now.AddYears(-1)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Size in KB (TextBox3 from, TextBox4 to) and content (TextBox2) apply to the name search only.
    ''' </summary>
    Function contentPassed(ByVal fi As IO.FileInfo) As Boolean
        If IsNumeric(Form36.TextBox3.Text) Then
            If fi.Length < CDbl(Form36.TextBox3.Text) * 1024 Then Return False
        End If
        If IsNumeric(Form36.TextBox4.Text) Then
            If fi.Length > CDbl(Form36.TextBox4.Text) * 1024 Then Return False
        End If
        If Form36.TextBox2.Text <> "" Then
            Dim inhalt As String = ""
            Try
                inhalt = IO.File.ReadAllText(fi.FullName)
            Catch
                Return False
            End Try
            If Form36.CheckBox1.Checked Then Return InStr(inhalt, Form36.TextBox2.Text, CompareMethod.Binary) > 0
            Return InStr(inhalt, Form36.TextBox2.Text, CompareMethod.Text) > 0
        End If
        Return True
    End Function

    ''' <summary>
    ''' Descriptions.oc holds line pairs: a file name, then its description.
    ''' </summary>
    Sub readDescriptions(ByVal p As String)
        On Error Resume Next
        Dim n, d As String
        FileOpen(8, p & "Descriptions.oc", OpenMode.Input)
        Do While Not EOF(8)
            n = LineInput(8)
            If EOF(8) Then Exit Do
            d = LineInput(8)
            If InStr(d, Form36.TextBox1.Text, CompareMethod.Text) > 0 AndAlso My.Computer.FileSystem.FileExists(p & n) Then
                Dim fi As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(p & n)
                If filterPassed(fi) Then addItem(fi, p, d)
            End If
        Loop
        FileClose(8)
    End Sub

    ''' <summary>
    ''' Columns: name, folder (ending in "\"), size, type, modified, description, and the sort keys
    ''' for size (D20) and date (yyyyMMddHHmmss).
    ''' </summary>
    Sub addItem(ByVal fi As IO.FileInfo, ByVal p As String, ByVal descr As String)
        Dim typ As String
        If fi.Extension = "" Then
            If Form1.lang.Text = "1" Then typ = "File" Else typ = "Datei"
        ElseIf Form1.lang.Text = "1" Then
            typ = UCase(Mid(fi.Extension, 2)) & " file"
            If typ = "TXT file" Then typ = "Text file"
            If typ = "EXE file" Then typ = "Application"
        Else
            typ = UCase(Mid(fi.Extension, 2)) & "-Datei"
            If typ = "TXT-Datei" Then typ = "Textdatei"
            If typ = "EXE-Datei" Then typ = "Anwendung"
        End If
        If Len(descr) > 0 Then descrFound = 1
        Form36.ListView1.Items.Add(New ListViewItem(New String() {fi.Name, p, fi.Length.ToString("n0"), typ, FormatDateTime(fi.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fi.LastWriteTime, DateFormat.ShortTime), descr, fi.Length.ToString("D20"), fi.LastWriteTime.ToString("yyyyMMddHHmmss"), ""}))
    End Sub

End Class
