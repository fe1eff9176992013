' Runs the two file panes of a transfer window. ListView1 shows the local folder in
' Form3.locationLocal. ListView2 shows the FTP folder in Form3.locationServer, which
' EinlesenServer fetches as a detailed listing, parses into folder rows and then file rows, and
' sums into the Status2 line. The upload and download buttons check the selection of their pane,
' refuse folders and open Form6 in mode 0 or 1. Renaming in either list stores the old name in
' labelEditOld before the edit and renames afterwards, on disk through a temporary name or on the
' server through an FTP rename request. Column clicks and width changes are saved as registry
' settings under FTP_Sort, FTP_Sort2 and FTP_Window1/2_Col0–3, and most handlers run under On
' Error Resume Next, so failures surface only where Err.Number is tested.
Imports System.Net
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Ereignisbehandlung für Timer für System.IO.FileSystemWatcher, Überwachen der Signal-Datei(en) ____________________________________________________
    Public Sub extSignalAuswertung(p) 'Event handler: FileSystemWatcher
        ' GetSetting returns the default 1 when nothing is stored, so a signal goes out unless
        ' Sound or Sound_Ext has been saved as 0, and both switches must be on.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub
        'Begrenzer, um Testmeldungen die App nicht überfrachten zu lassen
        If startExtSignalTimer + 7000 < (Date.UtcNow() - #1/1/2016#).TotalMilliseconds Then
            ' Reaching this point needs the milliseconds since a fixed UTC epoch to exceed
            ' startExtSignalTimer plus 7000, which this method reads but never updates; a stored
            ' 100000, for example, lets signals through only after 107000 ms.
            If p = 1 Then 'Treffer gefunden
                ' Shell starts the helper hidden and returns at once because Wait is False; the
                ' quotes keep an install path with spaces intact. A hit passes /msge.
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msge", vbHide, False)
            End If
            ' An error passes /msgf; any p other than 0 or 1 starts nothing.
            If p = 0 Then 'Fehler!
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msgf", vbHide, False)
            End If
        End If
    End Sub

    Private Sub buttonUpload_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonUpload.MouseDown 'Mauszeiger über Button oder nicht?
        ' With On Error Resume Next, a statement that throws is skipped and the method continues
        ' with the next line instead of stopping.
        On Error Resume Next

        ' The action fires on pressing the left button; any other button leaves at once.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' hideMenus is called before any check, so it runs even when the upload is refused
        ' afterwards.
        hideMenus()

        ' Fenster_Copy gets the active-pane value as it was at the moment of the click.
        Form3.Fenster_Copy.Text = Form3.Fenster.Text

        Dim showErrorMsg As Integer = 0
        Dim tRowA As Integer = 0

        ' Only the first ".." is deselected. Deselecting removes it from SelectedItems and shifts
        ' the later indexes, so the loop stops right after.
        For tRowA = 0 To ListView1.SelectedItems.Count - 1
            If ListView1.SelectedItems(tRowA).Text = ".." Then
                ListView1.SelectedItems(tRowA).Selected = False
                Exit For
            End If
        Next

        For tRowA = 0 To ListView1.SelectedItems.Count - 1
            ' The item name is appended to locationLocal without a separator, so the test only
            ' finds the entry when locationLocal already ends with one. A single selected
            ' directory is enough to block the whole copy.
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(tRowA).Text) Then
                showErrorMsg = 1
            End If
        Next

        ' This runs after ".." has been deselected, so a selection that held only ".." ends here
        ' without any message.
        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        If showErrorMsg = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", vbInformation, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", vbInformation, "Kopieren")
            End If
            Exit Sub
        End If

        ' Mode 0 is passed for copying from the local pane and mode 1 from the server pane;
        ' ShowDialog blocks until Form6 closes.
        Form6.initForm(0)
        Form6.ShowDialog()
    End Sub

    Private Sub buttonDownload_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonDownload.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        hideMenus()

        Form3.Fenster_Copy.Text = Form3.Fenster.Text

        Dim showErrorMsg As Integer = 0
        Dim tRowA As Integer = 0

        ' As in buttonUpload_MouseDown, only the first ".." is deselected, and the loop stops
        ' because the collection has just shifted.
        For tRowA = 0 To ListView2.SelectedItems.Count - 1
            If ListView2.SelectedItems(tRowA).Text = ".." Then
                ListView2.SelectedItems(tRowA).Selected = False
                Exit For
            End If
        Next

        ' Server entries cannot be probed on disk, so folders are told by the type column.
        For tRowA = 0 To ListView2.SelectedItems.Count - 1
            ' EinlesenServer writes "Ordner" into column 2 for folders and for the ".." row, and
            ' "Datei" for files, so this text test decides the kind.
            If ListView2.SelectedItems(tRowA).SubItems(2).Text = "Ordner" Then
                showErrorMsg = 1
            End If
        Next

        ' A selection that held only ".." ends here silently.
        If ListView2.SelectedItems.Count = 0 Then Exit Sub

        If showErrorMsg = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", vbInformation, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", vbInformation, "Kopieren")
            End If
            Exit Sub
        End If

        ' Mode 1 opens Form6 for copying from the server pane.
        Form6.initForm(1)
        Form6.ShowDialog()
    End Sub

    Private Sub buttonDelete_MouseDown(sender As Object, e As MouseEventArgs) Handles buttonDelete.MouseDown
        On Error Resume Next

        ' Only the left button deletes; other buttons are ignored.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        hideMenus()

        ' Löschen acts on the active pane (Form3.Fenster).
        Löschen()
    End Sub

    ''' <summary>
    ''' Rebuilds ListView2 from one ListDirectoryDetails request on locationServer. Folders are
    ''' added in a first pass and files in a second, then Status2 gets the count and total size, and
    ''' secPathCheck confirms that the path has not changed. The wait cursor is reset both on a
    ''' failed connection and at the end.
    ''' </summary>
    Public Sub EinlesenServer()
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        ' secPath1 records the path being listed; secPathCheck at the end compares it with
        ' locationServer again.
        secPath1 = Form3.locationServer.Text

        HeaderTitle2.Text = Form3.locationServer.Text
        HeaderTitle2.Refresh()
        Status2.Text = ""
        Status2.Refresh()

        Dim ImageLarge As New ImageList
        Dim ImageSmall As New ImageList

        Dim Icon As Icon

        Dim Gesamt_Objekte As String

        ' A fresh ImageList is built on each call. Its keys "Ordner" and "Datei" match the image
        ' key given to every row added below.
        ListView2.SmallImageList = ImageSmall

        Form3.iconSizeMeasure.Font = ListView2.Font

        ' The icon side is the measuring control's height divided by 1.2 and truncated: heights of
        ' 24 and 25 both give 20 pixels.
        ImageSmall.ImageSize = New System.Drawing.Size(CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form3.iconSizeMeasure.Height / 1.2)))

        Icon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        ImageSmall.Images.Add("Ordner", Icon)
        Icon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        ImageSmall.Images.Add("Datei", Icon)

        '_____________________________________________________________________

        Dim sizeX As Long
        Dim sizeUC As Long
        Dim sizeC As String

        Dim reader As StreamReader

        ListView2.Items.Clear()
        ListView2.Refresh()

        ' The request URL is the server text from Form2.ComboBox1 followed directly by
        ' locationServer, with no separator inserted between them.
        Dim FtpWebRequest As FtpWebRequest = CType(WebRequest.Create(Form2.ComboBox1.Text & Form3.locationServer.Text), FtpWebRequest)

        ' The serverUri parameter should use the
        ' ftp:// scheme.
        ' It contains the name of the
        ' server.

        FtpWebRequest.Credentials = New System.Net.NetworkCredential(Form2.TextBox2.Text, Form2.TextBox4.Text)

        ' The parsing below expects one line per entry in the Unix long-listing form: permissions,
        ' link count, owner, group, size, three date and time fields, then the name.
        FtpWebRequest.Method = WebRequestMethods.Ftp.ListDirectoryDetails

        ' When the checkbox is clear, UsePassive is left at the FtpWebRequest default.
        If Form2.CheckBox2.Checked = True Then 'Passives ftp
            FtpWebRequest.UsePassive = True
        End If

        ' Clearing Err first means Err.Number afterwards reflects only this request; under On
        ' Error Resume Next a failed connection shows up there instead of as an exception.
        Err.Clear()
        reader = New StreamReader(FtpWebRequest.GetResponse().GetResponseStream())


        ''Anzeige, wenn Verbindungsaufbau fehlschlägt
        If Err.Number > 0 Then
            Me.Cursor = Cursors.Arrow

            ' connectionWasHere becomes 1 only after a listing has been read. Later failures are
            ' therefore reported as an interruption, and Form2 is reopened only when no listing
            ' has ever succeeded.
            If connectionWasHere = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("The connection to the FTP server was interrupted. Check your Internet connection.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Die Verbindung zum FTP-Server wurde unterbrochen. Prüfen Sie Ihre Internetverbindung.", vbCritical + vbOKOnly, Me.Text)
                End If
            Else
                If Form3.lang.Text = "1" Then
                    MsgBox("A connection to the FTP server could not be established. Check the Internet connection and if the access detail is correct.", vbCritical + vbOKOnly, Me.Text)
                Else
                    MsgBox("Es konnte keine Verbindung zum FTP-Server hergestellt werden. Prüfen Sie, ob eine Internetverbindung besteht und die Zugangsdaten korrekt sind.", vbCritical + vbOKOnly, Me.Text)
                End If
                Form2.unsetWentThruOK()
                Form2.Show()
            End If

            Exit Sub
        End If

        Dim fileName As String
        fileName = reader.ReadLine()

        Dim fileList = New List(Of String)

        ' ReadLine returns Nothing at the end of the stream, which ends the loop; every line
        ' before that is kept, blank ones included.
        While Not fileName Is Nothing

            fileList.Add(fileName)

            fileName = reader.ReadLine()
        End While
        ' Closing hands the connection back; under Mono an open listing keeps it, and the third
        ' request then waits for ever.
        reader.Close()


        Dim MyData As Array

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'Verzeichnisse ein-/ausschließen
        If Len(Form3.locationServer.Text) > 1 Then
            ' A ".." row is added for any path longer than one character: "/" gets none and
            ' "/www/" gets one. Because it is typed "Ordner", it sorts with the folders.
            ListView2.Items.Add(New ListViewItem(New String(6) {"..", "", "Ordner", "", "", "", ""}, "Ordner"))
        End If

        Dim filesFound As Integer
        Dim foldersFound As Integer

        foldersFound = 0
        filesFound = 0
        sizeUC = 0

        Dim ordnerName As String
        Dim dateiName As String

        MyData = fileList.ToArray 'Caching, die Liste wird vollständig übernommen

        ' This flag is set as soon as a listing has arrived, before any parsing.
        connectionWasHere = 1

        Dim RowA As Integer
        Dim ColA As Integer
        Dim LE As Integer

        Dim parts As String()


        ' First pass: only lines whose permissions start with "d" become rows, so all folders come
        ' before all files.
        For RowA = 0 To MyData.Length - 1

            MyData(RowA) = MyData(RowA).ToString.Replace(vbLf, " ") 'Solte noch mal ein Linefeed vorhanden sein

            For ColA = 1 To 80
                ' Each Replace roughly halves a run of spaces, rounding up, so 9 spaces become 5,
                ' then 3, then 2, then 1. Eighty passes reduce any run that fits in a listing line
                ' to a single space.
                MyData(RowA) = MyData(RowA).ToString.Replace("  ", " ") 'Alle Leerzeichen reduzieren auf einfach Leerzeichen
            Next ColA

            ' After collapsing, field 8 is the first word of the name: "drwxr-xr-x 2 u g 4096 M D
            ' T my docs" gives parts(8) "my" and parts(9) "docs", joined as "my docs".
            parts = MyData(RowA).ToString.Split(New Char() {" "c}) 'Zeile anhand von einfachem Leerzeichen aufsplitten zwischen den Spalten

            ordnerName = parts(8).ToString 'Erster Teil der Datei-/Ordnerbezeichnung (evt. enthält diese leerzeichen > dann müssen alle weiteren Teile addiert werden.)

            For LE = 9 To parts.Length - 1 'Alle weteren Texte
                'Ab 9. Teil startet der Dateiname, können dann keine Leerzeichen nicht mehr als Trenner genutzt werden.
                If Len(parts(LE).ToString) > 0 Then 'Texte zugeben, nicht gefüllte werden übersprungen

                    ordnerName = ordnerName & " " & parts(LE).ToString 'Es wird ein einfaches Leerzeichen reingeschrieben, weil mehrere Leerzeichen vorher rausgefiltert wurden
                Else
                    ' After collapsing, an empty part comes only from a trailing space, so joining
                    ' stops there.
                    Exit For 'Nur wenn kein Bezeichnung kommt
                End If
            Next

            ' The first letter of the permissions decides the kind: "d" is listed as a folder here
            ' and "-" as a file in the second pass; other entries are skipped by both passes.
            If Microsoft.VisualBasic.Left(parts(0).ToString, 1) = "d" Then
                ' Folder rows carry no size and an empty column 4.
                ListView2.Items.Add(New ListViewItem(New String(6) {ordnerName, "", "Ordner", "", "", "", ""}, "Ordner"))
                foldersFound = foldersFound + 1
            End If
        Next


        ' Second pass: the same lines are parsed again, and only those starting with "-" become
        ' file rows.
        For RowA = 0 To MyData.Length - 1

            MyData(RowA) = MyData(RowA).ToString.Replace(vbLf, " ") 'Solte noch mal ein Linefeed vorhanden sein

            For ColA = 1 To 80
                MyData(RowA) = MyData(RowA).ToString.Replace("  ", " ") 'Alle Leerzeichen reduzieren auf einfach Leerzeichen
            Next ColA

            parts = MyData(RowA).ToString.Split(New Char() {" "c}) 'Zeile anhand von einfachem Leerzeichen aufsplitten zwischen den Spalten

            sizeC = ""

            If Microsoft.VisualBasic.Left(parts(0).ToString, 1) = "-" Then

                ' Form3.Temp serves as a scratch field and is emptied for each file, so a line
                ' without field 5 gets an empty sort key.
                Form3.Temp.Text = ""

                If Len(parts(5).ToString) > 0 Then

                    ' sizeUC adds up all file sizes for the status line. sizeC shows the size with
                    ' the current culture's group separators through "n0", for example 1234567 as
                    ' 1,234,567 in English formats.
                    sizeUC += CLng(parts(4))
                    sizeX = CLng(parts(4))

                    sizeC = sizeX.ToString("n0")

                    Form3.Temp.Text = sizeX.ToString

                    ' Left-padding to 20 characters, so that 4096 becomes sixteen zeros followed
                    ' by 4096, makes a plain text comparison of these keys agree with numeric
                    ' order.
                    For LE = 1 To 20 - Len(Form3.Temp.Text)
                        Form3.Temp.Text = "0" & Form3.Temp.Text
                    Next LE

                End If

                dateiName = parts(8).ToString 'Erster Teil des Dateinamens

                For LE = 9 To parts.Length - 1 'Alle weteren Texte
                    'Ab 9. Teil startet der Dateiname, können dann keine Leerzeichen nicht mehr als Trenner genutzt werden.
                    If Len(parts(LE).ToString) > 0 Then 'Texte zugeben, nicht gefüllte werden übersprungen

                        dateiName = dateiName & " " & parts(LE).ToString 'Es wird ein einfaches Leerzeichen reingeschrieben, weil mehrere Leerzeichen vorher rausgefiltert wurden
                    Else
                        Exit For 'Nur wenn kein Bezeichnung kommt
                    End If

                Next

                ' Row layout: name, shown size, type, empty, padded size, empty, empty. Columns 4
                ' and 5 are held at zero width by ListView2_ColumnWidthChanged.
                ListView2.Items.Add(New ListViewItem(New String(6) {dateiName, sizeC, "Datei", "", Form3.Temp.Text, "", ""}, "Datei"))
                filesFound = filesFound + 1

            End If

        Next RowA

        Dim TS As String

        TS = sizeUC.ToString("n0")


        'Meldung ________________________________________________________________________________________________________
        If Form3.lang.Text = "1" Then
            ' Str puts a leading space before positive numbers, and that space separates each
            ' count appended below; Trim removes it only for this first total.
            If foldersFound + filesFound = 1 Then
                Gesamt_Objekte = Trim(Str(foldersFound + filesFound)) & " object, including"
            Else
                Gesamt_Objekte = Trim(Str(foldersFound + filesFound)) & " objects, including"
            End If
        Else
            If foldersFound + filesFound = 1 Then
                Gesamt_Objekte = Trim(Str(foldersFound + filesFound)) & " Objekt, darunter"
            Else
                Gesamt_Objekte = Trim(Str(foldersFound + filesFound)) & " Objekte, darunter"
            End If
        End If

        Dim KB As String

        ' KB stays unassigned when the files add up to 0 bytes. For 3000000 bytes it is first
        ' "2929 KB" (3000000 / 1024, truncated). The size is then at least 1048576, so
        ' Format(2.86, "#.0") turns it into "2.9 MB".
        If sizeUC > 0 Then

            Dim sizeXC As Double
            sizeXC = Fix(sizeUC / 1024)
            KB = sizeXC.ToString & " KB"

            If sizeUC >= 1048576 Then KB = Format(sizeUC / 1048576, "#.0").ToString & " MB"
            If sizeUC >= 1073741824 Then KB = Format(sizeUC / 1073741824, "#.0").ToString & " GB"

        End If

        ' With no folders, the folder part and the joining " and" are both skipped, giving for
        ' example "3 objects, including 3 files (2.9 MB).".
        If foldersFound = 0 Then
            GoTo NUL
        End If

        If Form3.lang.Text = "1" Then
            If foldersFound = 1 Then
                Gesamt_Objekte = Gesamt_Objekte & Str(foldersFound) & " folder"
            Else
                Gesamt_Objekte = Gesamt_Objekte & Str(foldersFound) & " folders"
            End If
        Else
            ' The German word "Ordner" serves for both singular and plural, so no count test is
            ' needed.
            Gesamt_Objekte = Gesamt_Objekte & Str(foldersFound) & " Ordner"
        End If

        If foldersFound = 0 Then
            GoTo NUL
        End If

        ' With folders but no files, nothing is appended after NUL, so the text ends as "2
        ' objects, including 2 folders" with no period.
        If filesFound = 0 Then
            GoTo NUL
        Else
            If Form3.lang.Text = "1" Then
                Gesamt_Objekte = Gesamt_Objekte & " and"
            Else
                Gesamt_Objekte = Gesamt_Objekte & " und"
            End If
        End If

NUL:
        'Objektanzahl
        If foldersFound + filesFound = 0 Then
            If Form3.lang.Text = "1" Then
                Gesamt_Objekte = "No objects found."
            Else
                Gesamt_Objekte = "Keine Objekte gefunden."
            End If
        Else
            If filesFound = 1 Then
                If Form3.lang.Text = "1" Then
                    Gesamt_Objekte = Gesamt_Objekte & Str(filesFound) & " file (" & KB & ")."
                Else
                    Gesamt_Objekte = Gesamt_Objekte & Str(filesFound) & " Datei (" & KB & ")."
                End If
            Else
                If filesFound > 0 Then
                    If Form3.lang.Text = "1" Then
                        Gesamt_Objekte = Gesamt_Objekte & Str(filesFound) & " files (" & KB & ")."
                    Else
                        Gesamt_Objekte = Gesamt_Objekte & Str(filesFound) & " Dateien (" & KB & ")."
                    End If
                End If
            End If
        End If

        Status2.Text = Gesamt_Objekte
        status2_copy = Gesamt_Objekte

        ' On an empty list Items(0) throws, and On Error Resume Next carries on with the next
        ' line.
        ListView2.FocusedItem = ListView2.Items(0)
        ListView2.Focus()

        secPathCheck()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Compares secPath0 with locationLocal and secPath1 with locationServer; if either differs, an
    ''' error is shown and Application.Exit is called. That call asks the message loops to close and
    ''' returns, so the caller's remaining lines still run.
    ''' </summary>
    Public Sub secPathCheck()
        On Error Resume Next
        Dim secPathErr As Integer
        secPathErr = 0

        If secPath0 = Form3.locationLocal.Text Then
            'Kein Fehler
        Else
            secPathErr = 1
        End If

        If secPath1 = Form3.locationServer.Text Then
            'Kein Fehler
        Else
            secPathErr = 1
        End If

        If secPathErr = 0 Then
            Exit Sub
        End If

        If Form3.lang.Text = "1" Then
            MsgBox("An error occurred. Operation Center must be closed as a precaution.", vbCritical + vbOKOnly, Me.Text)
        Else
            MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", vbCritical + vbOKOnly, Me.Text)
        End If
        Application.Exit()
    End Sub
    ' Dateisystem _________________________________________________________________________________________________________
    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit 'Nach bearbeiten eines Listenfeldes wird am Ende die Daten neu geschrieben
        On Error Resume Next
        ' e.Label is Nothing when the edit ended without any change; an unchanged name is
        ' cancelled the same way, so no rename is attempted.
        If e.Label Is Nothing OrElse labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
            Exit Sub
        End If

        Dim Ziel As Integer
        Ziel = 0
        Dim Folder As Integer
        Folder = 0

        ' Folder records the kind of the old entry, so the failure test below checks for the
        ' matching kind.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & labelEditOld) Then
            Folder = 1
        End If

        ' Ziel marks a new name already used by a file or folder. In that case no rename runs, the
        ' old entry remains, and the failure message below is shown.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & e.Label.ToString) Then
            Ziel = 1
        End If

        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & e.Label.ToString) Then
            Ziel = 1
        End If

        If Ziel = 0 Then
            ' The rename passes through the fixed name ___RENAME___TEMP in the same folder, which
            ' is why ListView1_BeforeLabelEdit refuses to start while a file of that name exists.
            Rename(Form3.locationLocal.Text & labelEditOld, Form3.locationLocal.Text & "___RENAME___TEMP")
            Rename(Form3.locationLocal.Text & "___RENAME___TEMP", Form3.locationLocal.Text & e.Label.ToString)
            ' A file or folder still under the temporary name means the second step failed, so it
            ' is moved back to its old name.
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & "___RENAME___TEMP") Or My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & "___RENAME___TEMP") Then
                Rename(Form3.locationLocal.Text & "___RENAME___TEMP", Form3.locationLocal.Text & labelEditOld)
            End If
        End If

        ' Success is judged only by the old name having gone. If it still exists, the edit is
        ' cancelled so the list keeps the old label.
        If Folder = 1 Then
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & labelEditOld) Then 'Ordner/Datei wurde nicht umbenannt
                e.CancelEdit = True
                If Form3.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", vbOKOnly + vbCritical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", vbOKOnly + vbCritical, "Umbenennen")
                End If
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & labelEditOld) Then 'Ordner/Datei wurde nicht umbenannt
                e.CancelEdit = True
                If Form3.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", vbOKOnly + vbCritical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", vbOKOnly + vbCritical, "Umbenennen")
                End If
            End If
        End If


    End Sub

    Private Sub ListView1_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.BeforeLabelEdit 'Anzeige editierung des Namens - Dieser wird temporär gespeichert
        On Error Resume Next
        ' No rename can start while Timer3 is enabled.
        If Timer3.Enabled = True Then 'JALMETEC kopiert gerade
            e.CancelEdit = True
            Exit Sub
        End If

        ' A leftover temporary file would collide with the two-step rename in
        ' ListView1_AfterLabelEdit.
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & "___RENAME___TEMP") Then
            e.CancelEdit = True
            Exit Sub
        End If

        ' labelEditOld is shared by both lists and read again by the AfterLabelEdit handler that
        ' follows.
        labelEditOld = Me.ListView1.Items(e.Item).Text
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick

        On Error Resume Next

        Form3.Fenster.Text = "1" 'Sperrung für Tasten Befehl, daß nicht während des Sortievorgang E-A-Tasten eingegeben werden

        ' Name column: a first click coming from another column restores the order in which rows
        ' were read. Later clicks alternate between Descending and a fresh unsorted read.
        If e.Column = 0 Then ' Name

            If LastColumn = 0 Then 'Abermalzig Klicken auf selbe Spalte legt Sort-Order fest
            Else
                LastColumn = 0
                ListView1.Items.Clear()
                ' Sorting is cycled and left at None before EinlesenLokal refills the cleared
                ' list, so rows appear in the order they are added.
                ListView1.Sorting = Windows.Forms.SortOrder.None
                ListView1.Sorting = Windows.Forms.SortOrder.Descending
                ListView1.Sorting = Windows.Forms.SortOrder.None
                ListView1.Sorting = Windows.Forms.SortOrder.Descending
                ListView1.Sorting = Windows.Forms.SortOrder.None

                EinlesenLokal()

                ' The saved codes are 0 for name unsorted, 5 for name descending, 1 for size, 2
                ' for type, 3 for date and 4 for column 4.
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)

                Exit Sub
            End If

            LastColumn = 0

            If ListView1.Sorting = Windows.Forms.SortOrder.Descending Then 'Abgleichen der Aktuellen Sortierung mit Festlegung
                ListView1.Sorting = Windows.Forms.SortOrder.None
                EinlesenLokal()
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)
            Else
                ListView1.Sorting = Windows.Forms.SortOrder.Descending
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 5)
            End If

            Exit Sub

        End If


        ' Another click on the already active non-name column does nothing, so those columns have
        ' no reverse order.
        If e.Column = LastColumn Then ' Abbruch, wenn 2x auf selbe Spalte gleichzeitig geklickt wurde
            Exit Sub
        End If

        If e.Column = 1 Then 'Größe
            LastColumn = 1
            ' Each shown column sorts by a different sub-item: column 1 passes index 4, column 3
            ' passes 5 and column 4 passes 3.
            ListView1.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 1)
        End If


        If e.Column = 2 Then ' Typ
            LastColumn = 2
            ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 2)
        End If


        If e.Column = 3 Then ' Datum
            LastColumn = 3
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 3)
        End If

        If e.Column = 4 Then 'Group/Betroffene DBA's
            LastColumn = 4
            ListView1.ListViewItemSorter = New ListViewItemComparer(3)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 4)
        End If

    End Sub

    Private Sub ListView1_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged 'Durch Verschiebbare Spaltengröße Festlegung in Einstellungen sichern
        On Error Resume Next
        ' Columns 4 and 5 are forced back to zero width. Setting Width raises this event again for
        ' those columns, and the Width > 0 test stops the repetition once both are zero.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Then 'Guid und Groupname dürfen unsichtbar
            If ListView1.Columns.Item(4).Width > 0 Or ListView1.Columns.Item(5).Width > 0 Then
                ListView1.Columns.Item(4).Width = 0
                ListView1.Columns.Item(5).Width = 0
            End If
        End If

        ' Nothing is saved until startUpCompleted is nonzero, so widths applied during startup are
        ' not written back.
        If startUpCompleted = 0 Then Exit Sub 'Also, sollen nicht gleich beim Start die 3 Spalten gesperrt werden

        ' Only changes to columns 0–2 cause a save, but the widths of all columns 0–3 are written
        ' each time.
        If e.ColumnIndex > 2 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col0", ListView1.Columns.Item(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col1", ListView1.Columns.Item(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col2", ListView1.Columns.Item(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window1_Col3", ListView1.Columns.Item(3).Width)
    End Sub

    ' FTP-Server _________________________________________________________________________________________________________
    Private Sub ListView2_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView2.AfterLabelEdit 'Nach bearbeiten eines Listenfeldes wird auf dem Server umbenannt
        On Error Resume Next
        ' A cancelled edit or an unchanged name sends no request to the server.
        If e.Label Is Nothing OrElse labelEditOld = e.Label.ToString Then
            e.CancelEdit = True
            Exit Sub
        End If

        ' RenameTo names the target within the folder of the old entry.
        Dim anfrage As FtpWebRequest = Form2.ftpAnfrage(Form3.locationServer.Text & labelEditOld, WebRequestMethods.Ftp.Rename)
        anfrage.RenameTo = e.Label.ToString

        Err.Clear()
        ' The response is closed at once. A failure appears only in Err.Number, because On Error
        ' Resume Next swallows the exception.
        anfrage.GetResponse().Close()

        If Err.Number > 0 Then 'Ordner/Datei wurde nicht umbenannt
            e.CancelEdit = True
            ' Column 2 text decides whether the message speaks of a folder or a file.
            If ListView2.Items(e.Item).SubItems(2).Text = "Ordner" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", vbOKOnly + vbCritical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", vbOKOnly + vbCritical, "Umbenennen")
                End If
            Else
                If Form3.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", vbOKOnly + vbCritical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", vbOKOnly + vbCritical, "Umbenennen")
                End If
            End If
        End If

    End Sub

    Private Sub ListView2_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView2.BeforeLabelEdit 'Anzeige editierung des Namens - Dieser wird temporär gespeichert
        On Error Resume Next
        ' There is no temporary-name check here, because the server rename is a single request.
        If Timer3.Enabled = True Then 'JALMETEC kopiert gerade
            e.CancelEdit = True
            Exit Sub
        End If

        labelEditOld = Me.ListView2.Items(e.Item).Text
    End Sub

    Private Sub ListView2_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView2.ColumnClick

        On Error Resume Next

        ' Marks pane 2 as the active one.
        Form3.Fenster.Text = "2"

        ' Returning to name order here means a new FTP listing request through EinlesenServer, not
        ' just a re-sort.
        If e.Column = 0 Then ' Name

            If LastColumn2 = 0 Then 'Abermalzig Klicken auf selbe Spalte legt Sort-Order fest
            Else
                LastColumn2 = 0
                ListView2.Items.Clear()
                ListView2.Sorting = Windows.Forms.SortOrder.None
                ListView2.Sorting = Windows.Forms.SortOrder.Descending
                ListView2.Sorting = Windows.Forms.SortOrder.None
                ListView2.Sorting = Windows.Forms.SortOrder.Descending
                ListView2.Sorting = Windows.Forms.SortOrder.None

                EinlesenServer()

                ' Same codes as FTP_Sort: 0 for unsorted, 5 for descending name, 1 for size, 2 for
                ' type.
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)

                Exit Sub
            End If

            LastColumn2 = 0

            If ListView2.Sorting = Windows.Forms.SortOrder.Descending Then
                ListView2.Sorting = Windows.Forms.SortOrder.None
                EinlesenServer()
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
            Else
                ListView2.Sorting = Windows.Forms.SortOrder.Descending
                SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 5)
            End If

            Exit Sub

        End If

        If e.Column = LastColumn2 Then
            Exit Sub
        End If

        If e.Column = 1 Then 'Größe
            LastColumn2 = 1
            ' Column 4 of ListView2 holds the zero-padded size written by EinlesenServer, so the
            ' keys line up in numeric size order.
            ListView2.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 1)
        End If

        ' The server list carries no date, so as in the sort menu there is no date sort here.
        If e.Column = 2 Then ' Typ
            LastColumn2 = 2
            ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 2)
        End If

    End Sub

    Private Sub ListView2_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged
        On Error Resume Next
        ' Same zero-width rule and repetition guard as ListView1, with the widths saved under
        ' FTP_Window2_Col0 to Col3.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Then
            If ListView2.Columns.Item(4).Width > 0 Or ListView2.Columns.Item(5).Width > 0 Then
                ListView2.Columns.Item(4).Width = 0
                ListView2.Columns.Item(5).Width = 0
            End If
        End If

        If startUpCompleted = 0 Then Exit Sub

        If e.ColumnIndex > 2 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col0", ListView2.Columns.Item(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col1", ListView2.Columns.Item(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col2", ListView2.Columns.Item(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Window2_Col3", ListView2.Columns.Item(3).Width)
    End Sub


    '___________________________________________________________________________________________
End Class
