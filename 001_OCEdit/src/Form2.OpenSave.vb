' Handles the editor window's file input and output and its search panel. A document lives either
' as plain or rich text in RichTextBox1 or as a semicolon-separated table in DataGridView1.
' Speichern routes a save to saveCSV or saveCSVas, or to the text box's writers, by the isCSV flag
' and the file extension; loadAtStart routes an opened file by its extension. The shared fields
' dateiName, changed, isCSV, isRichtext and isViewOnly carry the document state between these
' methods, and the title is rebuilt from dateiName after each load and successful save-as. The
' user commands call hideMenus early.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.Win32
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Going by the later assignments, Button1 and Button2 are Enter and Esc for the find tab,
    ''' Button9 and Button8 for replace, and Button6 and Button5 for go-to.
    ''' </summary>
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' dateiName changes only after saveCSV succeeds. The title shows the bare file name through
    ''' Dir, whose attribute mask also matches read-only, hidden and system files, followed by the
    ''' mode in the interface language; Form3.lang.Text "1" selects the English strings.
    ''' </summary>
    Public Sub saveCSVas()
        ' speichern unter
        On Error Resume Next
        hideMenus()

        SaveFileDialog1.Filter = "CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        ' Any result but OK leaves the name, title and changed mark untouched.
        If SaveFileDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Call saveCSV(SaveFileDialog1.FileName)
        Me.Cursor = Cursors.Arrow
        ' saveCSV resets changed only when the save worked, so a changed table that failed to save
        ' keeps its name and title.
        If changed = 1 Then Exit Sub
        dateiName = SaveFileDialog1.FileName

        If Form3.lang.Text = "1" Then
            If isViewOnly = 1 Then
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – View"
            Else
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Edit"
            End If
        Else
            If isViewOnly = 1 Then
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Betrachten"
            Else
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Bearbeiten"
            End If
        End If

        changed = 0

        Call updateStatus()
    End Sub


    ''' <summary>
    ''' Writes the whole grid, one line per row, with each cell value followed by ';', so every line
    ''' ends in ';'. For example, cells "a", "" and "c" give "a;;c;". Under On Error Resume Next a
    ''' failing step is skipped, and only Err.Number after closing tells whether anything went
    ''' wrong.
    ''' </summary>
    Public Sub saveCSV(ByVal dn As String)
        On Error Resume Next

        'Hide Menus
        hideMenus()

        ' loadCSV uses the same fixed file number 1, so the two must not have a file open at the
        ' same time. Err is cleared first so the check below reflects the save alone.
        Err.Clear()
        FileOpen(1, dn, OpenMode.Output)

        Dim line As String

        Dim Row, Column As Integer
        Dim lastRow

        For Row = 0 To DataGridView1.Rows.Count - 1
            line = ""
            ' lastRow stays 1 while every cell of this row seen so far is empty.
            lastRow = 1
            For Column = 0 To DataGridView1.Columns.Count - 1
                line = line + DataGridView1.Rows(Row).Cells(Column).Value + ";"
                If Len(DataGridView1.Rows(Row).Cells(Column).Value) > 0 Then
                    lastRow = 0
                End If
            Next Column

            ' Only an all-empty final row is dropped. Empty rows elsewhere are written as lines of
            ' bare ';', which loadCSV reads back as rows of empty cells, so row positions survive
            ' a reload.
            If (Row = DataGridView1.Rows.Count - 1) And lastRow = 1 Then
            Else
                PrintLine(1, line)
            End If

10:
        Next Row
        FileClose(1)
        ' A failed save is reported and leaves the changed mark as it was.
        If Err.Number > 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", MsgBoxStyle.Critical, "Save")
            Else
                MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", MsgBoxStyle.Critical, "Speichern")
            End If
            Exit Sub
        End If
        changed = 0
        Call updateStatus()
    End Sub


    ''' <summary>
    ''' A click on the panel closes open menus, as the commands do.
    ''' </summary>
    Private Sub Panel1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        Call hideMenus()
    End Sub

    ''' <summary>
    ''' For a CSV table the CSV routines do the whole save. For text flagged isRichtext whose name
    ''' lacks ".rtf", the user is asked first: Yes hands over to speichernUnter, No drops the flag
    ''' and saves plain text, and Cancel aborts.
    ''' </summary>
    Public Sub Speichern()
        On Error Resume Next

        Dim x As Integer

        'Hide Menus
        Call hideMenus()

        Dim positionIsNeeded As Integer
        positionIsNeeded = 0

        If isCSV = 1 Then
            If dateiName = "" Then
                Call saveCSVas()
            Else
                Call saveCSV(dateiName)
            End If

            Exit Sub
        End If

        ' An empty dateiName also fails this test, so an unnamed formatted document is asked the
        ' question before the save-as dialog.
        If LCase(Strings.Right(dateiName, 4)) <> ".rtf" Then
            If isRichtext = 1 Then
                Dim msgbRTdocument

                If Form3.lang.Text = "1" Then
                    msgbRTdocument = MsgBox("This document contains formatted text or graphics. You must save it in Richtext format to keep these elements. Save in Richtext format now?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Save")
                Else
                    msgbRTdocument = MsgBox("In diesem Dokument sind formatierter Text oder Grafiken enthalten. Sie müssen es im Richtext-Format speichern, damit diese Elemente erhalten bleiben. Jetzt im Richtext-Format speichern?", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Speichern")
                End If

                If msgbRTdocument = MsgBoxResult.Cancel Then
                    Exit Sub
                ElseIf msgbRTdocument = MsgBoxResult.No Then
                    isRichtext = 0
                    positionIsNeeded = 1
                End If

                If msgbRTdocument = MsgBoxResult.Yes Then

                    speichernUnter()
                    Exit Sub

                End If
            End If
        End If

        If dateiName = "" Then

            speichernUnter()

        Else
            x = 0

            Me.Cursor = Cursors.WaitCursor
            ' Cleared so x reflects only this write.
            Err.Clear()

            If LCase(Strings.Right(dateiName, 4)) = ".rtf" Then
                RichTextBox1.SaveFile(dateiName, RichTextBoxStreamType.RichText)
            Else

                ' Names not ending in ".rtf" get only the text, without formatting, in
                ' Encoding.Default.
                IO.File.WriteAllText(dateiName, RichTextBox1.Text, System.Text.Encoding.Default)
            End If

            If Err.Number > 0 Then
                x = 1
            End If

            ' When the user chose to drop the formatting and the save worked, the file is read back
            ' as plain text so the box shows what was actually stored. The selection is saved
            ' before LoadFile and restored afterwards.
            If positionIsNeeded = 1 And x = 0 Then
                Dim selStart As Integer
                Dim selLength As Integer

                selStart = RichTextBox1.SelectionStart
                selLength = RichTextBox1.SelectionLength

                RichTextBox1.LoadFile(dateiName, RichTextBoxStreamType.PlainText)

                RichTextBox1.SelectionStart = selStart
                RichTextBox1.SelectionLength = selLength
            End If

            ' A failed save leaves the document marked changed, so closing still asks.
            If x = 0 Then changed = 0

            Call updateStatus()
            Me.Cursor = Cursors.Arrow

            If x = 1 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", MsgBoxStyle.Critical, "Save")
                Else
                    MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", MsgBoxStyle.Critical, "Speichern")
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads "Show_Menu_always" through GetSetting, with 0 as the default. When it is 0 and
    ''' MenuStrip1 is showing, the call hides only MenuStrip1 and ViewMenu stays. In every other
    ''' case ViewMenu is hidden, so with the setting at 0 and both visible, two calls hide both.
    ''' </summary>
    Public Sub hideMenus()
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            If MenuStrip1.Visible Then
                MenuStrip1.Visible = False
                Exit Sub
            End If
        End If

        ViewMenu.Visible = False
    End Sub

    ''' <summary>
    ''' When freshWindow is 1, the chosen file loads into this window. Otherwise a new OCEdit.exe
    ''' from the program folder is started with the chosen path appended to its quoted path, and
    ''' "/v" after that in view-only mode, so the open document is never replaced.
    ''' </summary>
    Public Sub Öffnen()
        On Error Resume Next

        'Hide Menus
        Call hideMenus()

        ' Cleared so the dialog does not offer the previous file name.
        OpenFileDialog1.FileName = ""

        If Form3.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Supported formats|*.txt;*.rtf;*.csv|Text files (*.txt)|*.txt|Richtext documents (*.rtf)|*.rtf|CSV files (*.csv)|*.csv|All files (*.*)|*.*"
            OpenFileDialog1.Title = "Open"
        Else
            OpenFileDialog1.Filter = "Unterstützte Formate|*.txt;*.rtf;*.csv|Textdateien (*.txt)|*.txt|Richtext-Dokumente (*.rtf)|*.rtf|CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
            OpenFileDialog1.Title = "Öffnen"
        End If

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            If freshWindow = 1 Then
                loadAtStart(OpenFileDialog1.FileName)
            Else

                If isViewOnly = 1 Then
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & OpenFileDialog1.FileName & "/v", vbNormalFocus)
                Else
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & OpenFileDialog1.FileName, vbNormalFocus)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the loader by the last four characters of the name, ignoring case: ".csv" goes to
    ''' loadCSV, which sets dateiName and the title itself; ".rtf" loads rich text, and anything
    ''' else loads plain text, each after the matching convert call. changed is reset on every path,
    ''' including a missing file, so the window counts as unmodified.
    ''' </summary>
    Public Sub loadAtStart(ByVal dn As String)
        On Error Resume Next

        If Not My.Computer.FileSystem.FileExists(dn) Then
            If Form3.lang.Text = "1" Then
                MsgBox("The file """ & dn & """ does not exist anymore.", MsgBoxStyle.Critical, "Edit")
            Else
                MsgBox("Die Datei """ & dn & """ existiert nicht mehr.", MsgBoxStyle.Critical, "Bearbeiten")
            End If

            changed = 0
            Exit Sub
        End If

        If LCase(Strings.Right(dn, 4)) = ".csv" Then

            Call loadCSV(dn)

        Else

            If LCase(Strings.Right(dn, 4)) = ".rtf" Then
                Call convertToRichtext()

                RichTextBox1.LoadFile(dn, RichTextBoxStreamType.RichText)

            Else
                Call convertToText()

                RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
            End If

            dateiName = dn

            If Form3.lang.Text = "1" Then
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – View"
                Else
                    Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Edit"
                End If
            Else
                If isViewOnly = 1 Then
                    Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Betrachten"
                Else
                    Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Bearbeiten"
                End If
            End If

        End If

        changed = 0
    End Sub


    ''' <summary>
    ''' Reads the file twice under file number 1. The first pass only sizes the grid. A line's
    ''' column count is its number of ';' plus one if it is non-empty and does not end in ';', so
    ''' "a;b;c" gives 3 and "a;b;" gives 2. ColumnCount grows to the largest count, because the
    ''' second pass writes cells before it can add columns. Fields split at every ';', with no quote
    ''' handling.
    ''' </summary>
    Public Sub loadCSV(ByVal dn As String)

        ' CSV öffnen

        On Error Resume Next

        Dim repeat As Integer
        Dim columnnumber As Integer

        repeat = 0

        DataGridView1.Columns.Clear()

        columnnumber = 0


        Dim cellvalue, cellText As String

        cellText = ""

        FileOpen(1, dn, OpenMode.Input)

        ' Einträge zählen
        Dim i, so, j, k As Integer

        While Not EOF(1)
            columnnumber = 0

            cellvalue = LineInput(1)
            For so = 1 To Len(cellvalue)
                If Strings.Right(Strings.Left(cellvalue, so), 1) = ";" Then
                    columnnumber = columnnumber + 1
                End If
            Next so
            ' A last field without a ';' after it is a column too.
            If cellvalue <> "" And Strings.Right(cellvalue, 1) <> ";" Then columnnumber = columnnumber + 1


            If columnnumber > DataGridView1.ColumnCount Then
                DataGridView1.ColumnCount = columnnumber
            End If

            For j = 0 To columnnumber - 1
                ' Columns are named "1", "2" and so on; Str puts a leading space before positive
                ' numbers, and Trim removes it.
                DataGridView1.Columns(j).Name = Trim(Str(j + 1))
            Next j
        End While

        FileClose(1)

        Dim curRow As Integer

        curRow = 0

        FileOpen(1, dn, OpenMode.Input)

        While Not EOF(1)
            columnnumber = 0

            cellvalue = LineInput(1)

            ' A blank line adds no row and does not advance curRow, so it disappears from the
            ' table.
            If cellvalue = "" Then 'skip loop if line is blank
                GoTo 30
            End If

            DataGridView1.Rows.Add()

            For i = 1 To Len(cellvalue)
                ' Each ';' stores the text gathered since the previous one in the next column and
                ' starts a new field. For example, "x;;y" stores "x" and then "", and the tail
                ' step below stores "y".
                If Strings.Right(Strings.Left(cellvalue, i), 1) = ";" Then
                    DataGridView1.CurrentCell = DataGridView1(columnnumber, curRow)
                    DataGridView1.CurrentCell.Value = cellText
                    cellText = ""
                    columnnumber = columnnumber + 1
                Else
                    cellText = cellText + Strings.Right(Strings.Left(cellvalue, i), 1)
                End If
20:
            Next i

            ' The last field of a line without a ';' after it.
            If cellText <> "" Then
                DataGridView1(columnnumber, curRow).Value = cellText
                cellText = ""
                columnnumber = columnnumber + 1
            End If

            If columnnumber > DataGridView1.ColumnCount Then
                DataGridView1.ColumnCount = columnnumber
            End If

            For k = 0 To columnnumber - 1
                DataGridView1.Columns(k).Name = Trim(Str(k + 1))
            Next k
            curRow = curRow + 1
30:
        End While

        FileClose(1)

        ' If there were no non-blank lines, cell (0,0) does not exist, and On Error Resume Next
        ' skips the failure.
        DataGridView1.CurrentCell = DataGridView1(0, 0)

        DataGridView1.Visible = True

        dateiName = dn

        If Form3.lang.Text = "1" Then
            If isViewOnly = 1 Then
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – View"
            Else
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Edit"
            End If
        Else
            If isViewOnly = 1 Then
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Betrachten"
            Else
                Me.Text = Dir(dateiName, vbReadOnly + vbHidden + vbSystem) & " – Bearbeiten"
            End If
        End If

        ' convertToCSV runs only after the grid is filled and the title is set.
        Call convertToCSV()

        ' In table mode the Delete key is bound to this menu item.
        LöschenToolStripMenuItem1.ShortcutKeys = Keys.Delete

    End Sub

    ''' <summary>
    ''' Shows the search panel on tab 0 with Button1 as the Enter button and Button2 as the Esc
    ''' button. Turning Timer1 off and on restarts its interval from zero.
    ''' </summary>
    Public Sub Suchen()

        'Hide Menus

        On Error Resume Next

        Call hideMenus()

        Panel2.Visible = True
        Abstand_unten.Visible = False


        TabControl1.SelectedTab = TabControl1.TabPages(0)

        Me.CancelButton = Button2
        Me.AcceptButton = Button1

        TextBox1.Focus()
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Does nothing in view-only mode; otherwise opens tab 1 with Button9 and Button8 as Enter and
    ''' Esc.
    ''' </summary>
    Public Sub Ersetzen()
        On Error Resume Next

        If isViewOnly = 1 Then
            Exit Sub
        End If

        'Hide Menus

        Call hideMenus()

        Panel2.Visible = True
        Abstand_unten.Visible = False


        TabControl1.SelectedTab = TabControl1.TabPages(1)
        Me.CancelButton = Button8
        Me.AcceptButton = Button9

        TextBox2.Focus()
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    Public Sub GeheZu()
        On Error Resume Next

        'Hide Menus

        Call hideMenus()

        Panel2.Visible = True
        Abstand_unten.Visible = False

        ' In view-only mode tab index 1 is chosen instead of 2; Ersetzen, which uses index 1
        ' otherwise, refuses to run in that mode.
        If isViewOnly = 1 Then
            TabControl1.SelectedTab = TabControl1.TabPages(1)
        Else
            TabControl1.SelectedTab = TabControl1.TabPages(2)
        End If

        Me.CancelButton = Button5
        Me.AcceptButton = Button6

        TextBox4.Focus()
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub
End Class
