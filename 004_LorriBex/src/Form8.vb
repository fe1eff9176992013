''' <summary>
''' Finds files under a chosen folder and either lists them or imports numbered copies of them,
''' depending on whether Action holds "1" or "2". cmdSearch resets state, waits one Timer1 interval,
''' then walks the tree breadth-first. ListBox1 acts as a queue of folder paths: ScanDir extends it
''' through AddAndScan while cmdSearch advances an index through it. SecondB then visits each queued
''' folder once per semicolon-separated pattern in txtSearchSpec, filtering by hidden attributes,
''' image size and average colour for listing, or copying with numbered names for importing. Status
''' text goes to Form12 in English or German depending on Form4.lang, and a "1" in CancelSearch
''' stops either phase at its next check.
''' </summary>
Public Class Form8

    Dim DirCnt
    ''' <summary>
    ''' Number of consecutive failed copies; any successful copy sets it back to zero, and seven or
    ''' more in a row trigger Form12.setFehler2.
    ''' </summary>
    Dim failCnt
    Dim DelCntV
    ''' <summary>
    ''' Counter used in imported file names. It is raised before each copy, so it holds the number
    ''' of the last copy made, and cmdSearch reloads it from the files already in the target folder.
    ''' </summary>
    Dim ImportCnt = 0

    ''' <summary>
    ''' Appends a folder path to the ListBox1 queue, but only when it starts with dirPath.Text,
    ''' compared without regard to case, so nothing outside the chosen root is queued.
    ''' ConversionField is used as a text box whose selection cuts out the prefix and the last
    ''' character.
    ''' </summary>
    Public Sub AddAndScan(ByVal tempvar As String)

        On Error Resume Next

        ConversionField.Text = tempvar
        ConversionField.SelectionStart = 0
        ConversionField.SelectionLength = Len(dirPath.Text)
        If LCase(ConversionField.SelectedText) = LCase(dirPath.Text) Then
        Else
            Exit Sub
        End If
        ConversionField.Text = tempvar
        ' Ensures the queued path ends in a backslash, because SecondB later builds file paths by
        ' appending the bare file name to it.
        ConversionField.SelectionStart = Len(ConversionField.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            tempvar = tempvar & "\"
        End If
        ListBox1.Items.Add(tempvar)
    End Sub

    ''' <summary>
    ''' Queues every direct subfolder of p. It does not recurse itself; cmdSearch calls it again for
    ''' each queued entry, which yields a breadth-first walk. Errors are ignored, so an unreadable
    ''' folder just adds nothing.
    ''' </summary>
    Sub ScanDir(ByVal p As String)

        On Error Resume Next

        Dim TempVar As String

        If p = "" Then
        Else

            ' Progress text is shown only in import mode.
            If Action.Text = "2" Then

                If LorriBex.Form4.lang.Text = "1" Then

                    LorriBex.Form12.Label1.Text = "Scanning " & p & "..."

                Else

                    LorriBex.Form12.Label1.Text = "Durchsuche " & p & "..."

                End If

            End If

            ConversionField.Text = p
            ' Adds a trailing backslash to p when missing, so "Data" becomes "Data\" before the
            ' folder is opened.
            ConversionField.SelectionStart = Len(ConversionField.Text) - 1
            ConversionField.SelectionLength = 1
            If ConversionField.SelectedText = "\" Then
            Else
                p = p & "\"
            End If
            ConversionField.Text = p
            ConversionField.SelectionStart = 0
            ConversionField.SelectionLength = 2
            Dim di As New IO.DirectoryInfo(p)
            ' Only the top level is read; deeper levels are reached when cmdSearch calls this
            ' method on each queued child.
            Dim aryDi2 As IO.DirectoryInfo() = di.GetDirectories("*", IO.SearchOption.TopDirectoryOnly)
            Dim dra As IO.DirectoryInfo

            For Each dra In aryDi2

                TempVar = Replace(dra.FullName, "/", "\")

                If Strings.Right(TempVar, 1) = "\" Then
                Else
                    TempVar = TempVar & "\"
                End If

                ' Folders whose normalized path ends in "\$recycle.bin\" (14 characters, matched
                ' in lower case) are never queued, so the recycle bin is not searched.
                If Strings.Right(LCase(TempVar), 14) = "\$recycle.bin\" Then
                Else

                    If My.Computer.FileSystem.DirectoryExists(TempVar) = True Then
                    Else
                        ' Label 20 sits just before Next, so a folder that is not found is skipped
                        ' and the loop moves on.
                        GoTo 20
                    End If

                    If My.Computer.FileSystem.DirectoryExists(TempVar) = True Then

                        AddAndScan(TempVar)
                        My.Application.DoEvents()
10:
                    End If

                End If
20:
            Next

        End If

    End Sub

    ''' <summary>
    ''' Second phase: for each folder in ListBox1 it takes the patterns from txtSearchSpec one at a
    ''' time, enumerates matching files, and either adds them to Form4.Dateien (Action "1") or
    ''' copies them to the TempField location (Action "2"). The labels form the loops: 5 takes the
    ''' next pattern, 10 uses it, 20 and 21 finish the folder, 15 and 16 finish a file, and handlers
    ''' 900 and 910 resume at 20 and 15.
    ''' </summary>
    Sub SecondB()

        On Error Resume Next

        Dim selectedfile As String
        Dim ErrAdresse As String
        Dim i, c
        Dim Zahl As Double
        Dim PreMarker, ColMark
        Dim ShowHidden As Integer
        Dim DoEvCnt
        Dim DirInfo As IO.DirectoryInfo
        Dim Ausgabe As IO.FileInfo

        Zahl = 100 / (ListBox1.Items.Count - 1)

        ShowHidden = 0

        ' Hidden and system files are left out unless the stored Show_Hidden setting is 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then

            ShowHidden = 1

        End If

        DoEvCnt = 0

        For i = 0 To ListBox1.Items.Count - 1

            On Error Resume Next

            ' TextBox1 holds the patterns still to be processed for the current folder and is
            ' refilled from txtSearchSpec for each folder.
            TextBox1.Text = txtSearchSpec.Text

5:
            On Error Resume Next

            If TextBox1.Text = "" Then
                GoTo 20
            End If

            '"Containing;"

            For c = 1 To Len(TextBox1.Text)

                ConversionField.Text = TextBox1.Text
                ConversionField.SelectionStart = c - 1
                ConversionField.SelectionLength = 1

                ' At the first semicolon, the text before it becomes the current pattern, and that
                ' text plus the semicolon is cut from TextBox1. Example: "*.jpg;*.png" gives
                ' "*.jpg" and leaves "*.png". The next pass finds no semicolon, takes "*.png" and
                ' empties TextBox1, and the pass after that goes to 20.
                If ConversionField.SelectedText = ";" Then
                    TextBox1.SelectionStart = 0
                    TextBox1.SelectionLength = c - 1
                    selectedfile = TextBox1.SelectedText
                    TextBox1.SelectionLength = TextBox1.SelectionLength + 1
                    TextBox1.SelectedText = ""
                    GoTo 10
                End If

            Next

            selectedfile = TextBox1.Text

            TextBox1.Text = ""

10:
            ' An empty pattern, as between the two semicolons in "a;;b", ends work on this folder,
            ' so patterns after it are not used there.
            If selectedfile = "" Then
                GoTo 20
            End If

            PreMarker = 0
            ColMark = 0

            ' PreMarker turns on the size filter as soon as any bound differs from its default of
            ' 0 or 99999; ColMark turns on the colour filter when any colour is selected.
            If MinSizeX.Text = "0" Then
            Else
                PreMarker = 1
            End If

            If MinSizeY.Text = "0" Then
            Else
                PreMarker = 1
            End If

            If MaxSizeX.Text = "99999" Then
            Else
                PreMarker = 1
            End If

            If MaxSizeY.Text = "99999" Then
            Else
                PreMarker = 1
            End If

            If SelColor.Text = "" Then
            Else
                ColMark = 1
            End If

            ' A failure to list the folder, such as denied access, jumps to 900, which resumes at
            ' 20 and moves on to the next folder.
            On Error GoTo 900

            DirInfo = New IO.DirectoryInfo(ListBox1.Items(i).ToString)
            For Each Ausgabe In DirInfo.GetFiles(selectedfile)

                ErrAdresse = Ausgabe.Name

                ' From here on, a failure on a single file jumps to 910, which resumes at 15, so
                ' one unreadable file only skips that file.
                On Error GoTo 910

                'Adding Files to Main Table

                If Action.Text = "1" Then

                    '"Formularfeld Änderung"

                    If LorriBex.Form4.lang.Text = "1" Then

                        LorriBex.Form12.Label1.Text = "Scanning " & ListBox1.Items(i).ToString

                    Else

                        LorriBex.Form12.Label1.Text = "Durchsuche " & ListBox1.Items(i).ToString

                    End If

                    Dim Pic As Bitmap
                    Dim Merk As Integer
                    Dim kalr As Integer
                    Dim ColHit As Integer
                    Dim ColCheck As Integer
                    Dim PicPoint
                    Dim red, green, blue As Integer
                    Dim xx, xy As Integer
                    Dim k As Integer
                    Dim eins As Integer

                    kalr = 0
                    Merk = 0

                    ' Size filter: the image must lie within the min and max bounds in both width
                    ' and height. A file that passes is added at once when no colour is chosen;
                    ' otherwise Merk records the pass so the colour check below can add it. kalr
                    ' marks a file already added so it is not added twice.
                    If PreMarker = 1 Then

                        PreChecker.Image = New Bitmap(Replace(ListBox1.Items(i).ToString & Ausgabe.Name, "\", IO.Path.DirectorySeparatorChar))

                        If PreChecker.Image.Width >= Int(MinSizeX.Text) And PreChecker.Image.Height >= Int(MinSizeY.Text) Then

                            If PreChecker.Image.Width <= Int(MaxSizeX.Text) And PreChecker.Image.Height <= Int(MaxSizeY.Text) Then

                                If ShowHidden = 1 Then

                                    If ColMark = 1 Then

                                        Merk = 1

                                    Else

                                        LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)
                                        kalr = 1

                                    End If

                                Else

                                    ' A file is left out when it carries either the Hidden or the
                                    ' System attribute.
                                    If (System.IO.File.GetAttributes(ListBox1.Items(i).ToString & Ausgabe.Name) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Or (System.IO.File.GetAttributes(ListBox1.Items(i).ToString & Ausgabe.Name) And IO.FileAttributes.System) = IO.FileAttributes.System Then
                                    Else

                                        If ColMark = 1 Then

                                            Merk = 1

                                        Else

                                            LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)
                                            kalr = 1

                                        End If

                                    End If

                                End If

                            End If

                        End If

                    End If

                    If ColMark = 1 Then

                        red = 0
                        green = 0
                        blue = 0
                        ColCheck = 0

                        ' The image is scaled to 100 by 100 and the loops sum the channels over x
                        ' and y from 1 to 99, so ColCheck ends at 99 * 99 = 9801. Dividing the
                        ' sums by it gives the average red, green and blue; row and column 0 are
                        ' not counted.
                        Pic = New Bitmap(System.Drawing.Image.FromFile(Replace(ListBox1.Items(i).ToString & Ausgabe.Name, "\", IO.Path.DirectorySeparatorChar)), 100, 100)

                        Using G As Graphics = Graphics.FromImage(Pic)

                            For xy = 1 To 99

                                For xx = 1 To 99

                                    ColCheck = ColCheck + 1

                                    PicPoint = Pic.GetPixel(xx, xy)

                                    red = red + PicPoint.R

                                    green = green + PicPoint.G

                                    blue = blue + PicPoint.B

                                Next

                            Next

                        End Using

                        Dim ColList As String
                        Dim ColList2 As String
                        Dim ColList3 As String

                        ColList = ""
                        ColList2 = ""
                        ColList3 = ""
                        eins = 0

                        ' Ranks the channels whose whole-number average is at least 100. Counting
                        ' k down from 255, each channel whose average equals k goes into the next
                        ' free slot of ColList, ColList2 and ColList3, so they come out brightest
                        ' first, with ties in the order red, green, blue. Example: averages 200,
                        ' 150 and 50 give "rot", "grün" and an empty third slot, which the tests
                        ' below accept for "gelb" and "orange".
                        For k = 255 To 100 Step -1

                            If k = Fix(red / ColCheck) Then

                                If eins = 0 Then

                                    ColList = "rot"

                                End If

                                If eins = 1 Then

                                    ColList2 = "rot"

                                End If

                                If eins = 2 Then

                                    ColList3 = "rot"

                                End If

                                eins = eins + 1

                            End If

                            If k = Fix(green / ColCheck) Then

                                If eins = 0 Then

                                    ColList = "grün"

                                End If

                                If eins = 1 Then

                                    ColList2 = "grün"

                                End If

                                If eins = 2 Then

                                    ColList3 = "grün"

                                End If

                                eins = eins + 1

                            End If

                            If k = Fix(blue / ColCheck) Then

                                If eins = 0 Then

                                    ColList = "blau"

                                End If

                                If eins = 1 Then

                                    ColList2 = "blau"

                                End If

                                If eins = 2 Then

                                    ColList3 = "blau"

                                End If

                                eins = eins + 1

                            End If

                        Next

                        ' ColHit starts as a match, and each test for the chosen colour clears it
                        ' on a mismatch; a SelColor value with no test here stays a match.
                        ColHit = 1

                        '"White"

                        If SelColor.Text = "weiß" Then

                            ' White needs all three averages above 184, whatever the ranking.
                            If red / ColCheck > 184 And green / ColCheck > 184 And blue / ColCheck > 184 Then
                            Else
                                ColHit = 0
                            End If

                        End If

                        '"Dark colors Code"

                        If SelColor.Text = "dunkler" Then

                            ' Dark needs all three averages under 72, whatever the ranking.
                            If red / ColCheck < 72 And green / ColCheck < 72 And blue / ColCheck < 72 Then
                            Else
                                ColHit = 0
                            End If

                        End If

                        If SelColor.Text = "grün" Then

                            ' Green is accepted when green is the only channel at 100 or more, or
                            ' when it leads with exactly one of blue or red after it.
                            If ColList = "grün" And ColList2 = "" And ColList3 = "" Then
                            Else
                                If ColList = "grün" And ColList2 = "blau" And ColList3 = "" Then
                                Else
                                    If ColList = "grün" And ColList2 = "rot" And ColList3 = "" Then
                                    Else
                                        ColHit = 0
                                    End If
                                End If
                            End If

200:
                        End If

                        '"Yellow"

                        If SelColor.Text = "gelb" Then

                            If ColList = "rot" And ColList2 = "grün" And ColList3 = "" Then
                            Else
                                If ColList = "grün" And ColList2 = "rot" And ColList3 = "" Then
                                Else
                                    ColHit = 0
                                End If
                            End If

210:
                        End If

                        '"rot"

                        If SelColor.Text = "rot" Then

                            If ColList = "rot" And ColList2 = "" And ColList3 = "" Then
                            Else
                                If ColList = "rot" And ColList2 = "blau" And ColList3 = "" Then
                                Else
                                    If ColList = "blau" And ColList2 = "rot" And ColList3 = "" Then
                                    Else
                                        ColHit = 0
                                    End If
                                End If
                            End If

220:
                        End If

                        '"blau"

                        If SelColor.Text = "blau" Then

                            If ColList = "blau" And ColList2 = "" And ColList3 = "" Then
                            Else
                                If ColList = "blau" And ColList2 = "grün" And ColList3 = "" Then
                                Else
                                    If ColList = "grün" And ColList2 = "blau" And ColList3 = "" Then
                                    Else
                                        ColHit = 0
                                    End If
                                End If
                            End If

230:
                        End If

                        'Gelb und rot

                        If SelColor.Text = "orange" Then

                            If ColList = "rot" And ColList2 = "grün" And ColList3 = "" Then
                            Else
                                If ColList = "grün" And ColList2 = "rot" And ColList3 = "" Then
                                Else
                                    ColHit = 0
                                End If
                            End If

240:
                        End If

                        '"blau und grün"

                        If SelColor.Text = "cyan" Then

                            If ColList = "blau" And ColList2 = "grün" And ColList3 = "" Then
                            Else
                                If ColList = "grün" And ColList2 = "blau" And ColList3 = "" Then
                                Else
                                    ColHit = 0
                                End If
                            End If

250:
                        End If

                        '"red and blue"

                        If SelColor.Text = "violett" Then

                            If ColList = "rot" And ColList2 = "blau" And ColList3 = "" Then
                            Else
                                If ColList = "blau" And ColList2 = "rot" And ColList3 = "" Then
                                Else
                                    ColHit = 0
                                End If
                            End If

260:
                        End If

                        ' Adds a colour match not already added. When a size filter is also on,
                        ' the file must have passed it (Merk), which already covered the hidden
                        ' check.
                        If ColHit = 1 And kalr = 0 Then

                            If PreMarker = 1 Then

                                If Merk = 1 Then

                                    LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)
                                    kalr = 1

                                End If

                            Else

                                If ShowHidden = 1 Then

                                    LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)
                                    kalr = 1

                                Else

                                    If (System.IO.File.GetAttributes(ListBox1.Items(i).ToString & Ausgabe.Name) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Or (System.IO.File.GetAttributes(ListBox1.Items(i).ToString & Ausgabe.Name) And IO.FileAttributes.System) = IO.FileAttributes.System Then
                                    Else

                                        LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)
                                        kalr = 1

                                    End If

                                End If

                            End If

                        End If

                    End If

                    ' Without any size or colour filter, every matching file is added, subject
                    ' only to the hidden and system check.
                    If PreMarker = 1 Or ColMark = 1 Then

                    Else

                        If kalr = 1 Then
                            GoTo 18
                        End If

                        If ShowHidden = 1 Then

                            LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)

                        Else

                            If (System.IO.File.GetAttributes(ListBox1.Items(i).ToString & Ausgabe.Name) And IO.FileAttributes.Hidden) = IO.FileAttributes.Hidden Or (System.IO.File.GetAttributes(ListBox1.Items(i).ToString & Ausgabe.Name) And IO.FileAttributes.System) = IO.FileAttributes.System Then
                            Else

                                LorriBex.Form4.Dateien.Items.Add(ListBox1.Items(i).ToString & Ausgabe.Name)

                            End If

                        End If

                    End If

18:
                End If

                If Action.Text = "2" Then

                    If Form11.CheckBox1.Checked = True Then

                        ' With Form11.CheckBox1 ticked, only files whose FileDateTime falls on
                        ' today's date are announced and copied; the date is compared by day,
                        ' month and year.
                        If FileDateTime(ListBox1.Items(i).ToString & Ausgabe.Name).Day = Today.Day And FileDateTime(ListBox1.Items(i).ToString & Ausgabe.Name).Month = Today.Month And FileDateTime(ListBox1.Items(i).ToString & Ausgabe.Name).Year = Today.Year Then

                            If LorriBex.Form4.lang.Text = "1" Then

                                LorriBex.Form12.Label1.Text = "Importing " & ListBox1.Items(i).ToString & Ausgabe.Name & "..."

                            Else

                                LorriBex.Form12.Label1.Text = "Importiere " & ListBox1.Items(i).ToString & Ausgabe.Name & "..."

                            End If

                            LorriBex.Form12.Refresh()

                        End If

                    Else

                        If LorriBex.Form4.lang.Text = "1" Then

                            LorriBex.Form12.Label1.Text = "Importing " & ListBox1.Items(i).ToString & Ausgabe.Name & "..."

                        Else

                            LorriBex.Form12.Label1.Text = "Importiere " & ListBox1.Items(i).ToString & Ausgabe.Name & "..."

                        End If

                        LorriBex.Form12.Refresh()

                    End If

                    Dim [Name] As String

                    [Name] = ""

                    ' Takes the extension as the text after the last dot, scanning from the end:
                    ' "a.b.jpg" gives "jpg". A name with no dot leaves it empty, so the copy ends
                    ' in a bare dot.
                    For pos As Integer = Len(Ausgabe.Name) To 1 Step -1
                        If Strings.Right(Strings.Left(Ausgabe.Name, pos), 1) = "." Then
                            [Name] = Strings.Right(Ausgabe.Name, Len(Ausgabe.Name) - pos)
                            Exit For
                        End If
                    Next

                    ' Errors are ignored during the copy, so a failure is caught by the existence
                    ' check that follows rather than by the 910 handler.
                    On Error Resume Next

                    If Form11.CheckBox1.Checked = True Then

                        If FileDateTime(ListBox1.Items(i).ToString & Ausgabe.Name).Day = Today.Day And FileDateTime(ListBox1.Items(i).ToString & Ausgabe.Name).Month = Today.Month And FileDateTime(ListBox1.Items(i).ToString & Ausgabe.Name).Year = Today.Year Then

                            ImportCnt = ImportCnt + 1

                            ' The copy target is TempField.Text, then the Form11.TextBox2 prefix,
                            ' then the counter padded to five digits, then the original extension.
                            ' With ImportCnt at 41, the copy of x.png ends in "00042.png". An
                            ' existing file of that name is overwritten.
                            FileIO.FileSystem.CopyFile(ListBox1.Items(i).ToString & Ausgabe.Name, TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & [Name], True)

                            If System.IO.File.Exists(TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & [Name]) = False Then

                                ' A missing copy is reported to Form12. failCnt counts failures in
                                ' a row, since every success sets it back to 0.
                                failCnt = failCnt + 1

                                LorriBex.Form12.setFehler()

                            Else

                                failCnt = 0

                            End If

                        End If

                    Else

                        ImportCnt = ImportCnt + 1

                        FileIO.FileSystem.CopyFile(ListBox1.Items(i).ToString & Ausgabe.Name, TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & [Name], True)

                        If System.IO.File.Exists(TempField.Text & Form11.TextBox2.Text & Format(ImportCnt, "00000") & "." & [Name]) = False Then

                            failCnt = failCnt + 1

                            LorriBex.Form12.setFehler()

                        Else

                            failCnt = 0

                        End If

                    End If

                    ' Seven consecutive failures trigger the second error routine in Form12.
                    If failCnt >= 7 Then

                        LorriBex.Form12.setFehler2()

                    End If

                    On Error GoTo 910

                End If

15:
                ' Cancel check after every file: GoOn is set and Form3 is told crawling is done
                ' before leaving.
                If CancelSearch.Text = "1" Then
                    GoOn.Text = "1"
                    LorriBex.Form3.SetCrawlingDone()
                    Exit Sub
                End If

                GoTo 16

910:
                '"No Access Error Code"

                'This is the error handler
                'It will allow scanning to continue even if someone is not authorized to access an individual file

                Resume 15

16:
                ' DoEvCnt cycles 1, 2, 0, so the UI is pumped once every third file.
                DoEvCnt = DoEvCnt + 1

                If DoEvCnt = 3 Then

                    DoEvCnt = 0

                End If

                If DoEvCnt = 0 Then

                    My.Application.DoEvents()

                End If

            Next

            ' After all files for this pattern, control goes back to 5 for the next pattern of the
            ' same folder.
            GoTo 5

20:
            ' Reached when the folder's patterns are used up or listing failed; checks for cancel
            ' before the next folder.
            If CancelSearch.Text = "1" Then
                GoOn.Text = "1"
                LorriBex.Form3.SetCrawlingDone()
                Exit Sub
            End If

            GoTo 21

900:
            Resume 20

21:
            My.Application.DoEvents()

        Next

        ' Normal completion also sets CancelSearch to "1", but unlike a cancel it leaves GoOn
        ' unchanged.
        CancelSearch.Text = "1"
        LorriBex.Form3.SetCrawlingDone()

    End Sub

    ''' <summary>
    ''' Entry point of a search: prepares counters and inputs, builds the folder queue in ListBox1,
    ''' then hands off to SecondB.
    ''' </summary>
    Sub cmdSearch()

        On Error Resume Next

        CancelSearch.Text = "0"

        If Action.Text = "2" Then

            Dim nr As Integer
            Dim TempVara As String
            Dim TempVar3 As String

            ' In import mode, if any file with the target prefix exists, every number from 0 to
            ' 99999 is probed and the highest one found becomes ImportCnt, so new copies continue
            ' after it. Files prefix00003.jpg and prefix00010.png give 10, and the next copy gets
            ' 00011. Read-only, hidden and system files count as well.
            TempVar3 = Dir(TempField.Text & Form11.TextBox2.Text & "*.*", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)

            If Len(TempVar3) > 0 Then

                For nr = 0 To 99999

                    TempVara = ""
                    TempVara = Dir(TempField.Text & Form11.TextBox2.Text & Format(nr, "00000") & "*.*", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)

                    If Len(TempVara) > 0 Then

                        ImportCnt = nr

                    End If

                Next

            End If

        End If

        LorriBex.Form4.Dateien.Items.Clear()

        DirCnt = 0

        DelCntV = 0
        DelCnt.Text = "0"

        failCnt = 0

        ' If any of the three lists still holds entries, Form3 is closed and no search runs; the
        ' lists must be empty on entry.
        If ListBox1.Items.Count > 0 Then

            LorriBex.Form3.Close()

            Exit Sub

        End If

        If ListBox2.Items.Count > 0 Then

            LorriBex.Form3.Close()

            Exit Sub

        End If

        If lstFoundFiles.Items.Count > 0 Then

            LorriBex.Form3.Close()

            Exit Sub

        End If

        ' Blocks for one Timer1 interval while keeping the UI responsive: Timer1_Tick turns the
        ' timer off, which ends the loop.
        Timer1.Enabled = True

        Do

            My.Application.DoEvents()

            If Timer1.Enabled = False Then

                Exit Do

            End If

        Loop

        ConversionField.Text = dirPath.Text
        ConversionField.SelectionStart = Len(dirPath.Text) - 1
        ConversionField.SelectionLength = 1
        If ConversionField.SelectedText = "\" Then
        Else
            dirPath.Text = dirPath.Text & "\"
        End If
        ' A single leading semicolon is removed, because it would give an empty first pattern and
        ' stop SecondB from searching any folder.
        txtSearchSpec.SelectionStart = 0
        txtSearchSpec.SelectionLength = 1
        If txtSearchSpec.SelectedText = ";" Then
            txtSearchSpec.SelectedText = ""
        End If
        txtSearchSpec.SelectionLength = 0
        ListBox1.Items.Clear()
        ' The root itself is the queue's first entry, so its own files are searched too; ScanDir
        ' on it queues its direct subfolders.
        ListBox1.Items.Add(dirPath.Text)
        Dim startDirectory As String = dirPath.Text
        ScanDir(startDirectory)
        Dim i
        i = 0

10:
        ' Walks the queue from index 1, scanning each entry while ScanDir keeps appending, until
        ' the index reaches the last entry. If the root has no subfolders, Items(1) fails, the
        ' call is skipped by Resume Next, and the test then ends the walk.
        i = i + 1

        ScanDir(ListBox1.Items(i).ToString)

        My.Application.DoEvents()

        If CancelSearch.Text = "1" Then
            GoOn.Text = "1"
            LorriBex.Form3.SetCrawlingDone()
            Exit Sub
        End If

        If i >= ListBox1.Items.Count - 1 Then

            GoTo 20

        End If

        GoTo 10

20:
        SecondB()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        ' Switching the timer off is what releases the wait loop in cmdSearch.
        Timer1.Enabled = False

    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
