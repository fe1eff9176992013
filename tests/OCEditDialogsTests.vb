''' <summary>OCEdit: each dialog, opened from its menu in a running editor, changes the document; Cancel leaves it.</summary>
<Collection("UI")>
Public Class OCEditDialogsTests
    ''' <summary>
    ''' Forms is a short alias for the editor's My.Forms, so the dialogs are reached by their
    ''' default instances.
    ''' </summary>
    Private Shared ReadOnly Forms As OCEdit.My.MyProject.MyForms = OCEdit.My.MyProject.Forms

    ''' <summary>
    ''' The private handler is invoked by reflection, with the form as its sender, just as a click
    ''' on the menu item would call it.
    ''' </summary>
    Private Shared Sub Menu(f As OCEdit.Form2, handler As String)
        Ui.CallPrivate(f, handler, f, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Anomalies_are_corrected()
        ' Closing boxes first means that Ui.Seen below holds only the report of this correction.
        Ui.CloseBoxes()
        ' The input differs from the expected result in four places: the double spaces, the space
        ' before the comma, the spaces before "!" and the trailing spaces. That matches the count
        ' in the report.
        Dim f = Editor(TempFile("a.txt", "Hallo  du , Welt  !   " & vbLf & "Zwei"))
        ' Button2 closes Form1 without correcting, so the changed flag stays 0.
        InDialog(Function() Forms.Form1, Sub() Forms.Form1.Button2.PerformClick(), Sub() Menu(f, "AnomalienKorrigierenToolStripMenuItem_Click"))
        Assert.Equal(0, GetField(f, "changed"))
        InDialog(Function() Forms.Form1, Sub() Forms.Form1.Button1.PerformClick(), Sub() Menu(f, "AnomalienKorrigierenToolStripMenuItem_Click"))
        Assert.Equal("Hallo du, Welt!" & vbLf & "Zwei", f.RichTextBox1.Text)
        Assert.Equal(1, GetField(f, "changed"))
        ' The pump lets the report box appear before Ui.Seen is read.
        Ui.Pump(300)
        Assert.Equal({"Es wurden 4 Anomalien korrigiert."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Spelling_mistakes_are_offered_replaced_or_ignored()
        Dim f = Editor(TempFile("a.txt", "Das ist Standart und seperat."))
        Dim seen As New List(Of String)
        Dim d = Forms.Form4
        ' The pump gives the dialog time to find the first mistake. Button1 replaces the current
        ' mistake with the suggestion and moves on, and Button2 skips "seperat". Label1 then
        ' reports that none are left, and Button3 closes the dialog.
        InDialog(Function() d, Sub()
                        Ui.Pump(300)
                        seen.Add(d.Label2.Text)
                        d.Button1.PerformClick()
                        seen.Add(d.Label2.Text)
                        d.Button2.PerformClick()
                        seen.Add(d.Label1.Text)
                        d.Button3.PerformClick()
                    End Sub, Sub() Menu(f, "HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem_Click"))
        Assert.Equal({"Vorschlag: Standard", "Vorschlag: separat", "Es wurden keine (weiteren) Fehler gefunden."}, seen)
        Assert.Equal("Das ist Standard und seperat.", f.RichTextBox1.Text)
        Assert.Equal(1, GetField(f, "changed"))

        ' Resetting the flag shows that the next run, closed at once with Button3, neither edits
        ' the text nor marks it as changed.
        SetField(f, "changed", 0)
        InDialog(Function() d, Sub()
                        Ui.Pump(300)
                        d.Button3.PerformClick()
                    End Sub, Sub() Menu(f, "HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem_Click"))
        Assert.Equal("Das ist Standard und seperat.", f.RichTextBox1.Text)
        Assert.Equal(0, GetField(f, "changed"))
    End Sub

    <Fact>
    Public Sub Date_and_time_is_inserted_at_the_cursor()
        Dim f = Editor(TempFile("a.txt", "Heute: "))
        ' Position 7 is the end of "Heute: ", so the date is appended there.
        f.RichTextBox1.Select(7, 0)
        InDialog(Function() Forms.Form5, Sub() Forms.Form5.Button2.PerformClick(), Sub() Menu(f, "DatumUhrzeitToolStripMenuItem_Click"))
        Assert.Equal("Heute: ", f.RichTextBox1.Text)
        InDialog(Function() Forms.Form5, Sub()
                                  ' Entry 3 of the list is the year-month-day format, as the
                                  ' assert below shows.
                                  Forms.Form5.ListBox1.SelectedIndex = 3
                                  Forms.Form5.Button1.PerformClick()
                              End Sub, Sub() Menu(f, "DatumUhrzeitToolStripMenuItem_Click"))
        Assert.Equal("Heute: " & Format(Now, "yyyy-MM-dd"), f.RichTextBox1.Text)
        Assert.Equal(1, GetField(f, "changed"))
    End Sub

    <Fact>
    Public Sub Special_characters_are_inserted_at_the_cursor()
        Dim f = Editor(TempFile("a.txt", "Preis: "))
        f.RichTextBox1.Select(7, 0)
        Dim d = Forms.Form6
        InDialog(Function() d, Sub() d.Button2.PerformClick(), Sub() Menu(f, "ZeichenToolStripMenuItem_Click"))
        Assert.Equal("Preis: ", f.RichTextBox1.Text)
        ' Each Button1 inserts at the cursor and leaves the dialog open, so "€" and "©" land in
        ' the order chosen. Only Button2 closes it.
        InDialog(Function() d, Sub()
                        d.ListBox1.SelectedItem = "€"
                        d.Button1.PerformClick()
                        d.ListBox1.SelectedItem = "©"
                        d.Button1.PerformClick()
                        d.Button2.PerformClick()
                    End Sub, Sub() Menu(f, "ZeichenToolStripMenuItem_Click"))
        Assert.Equal("Preis: €©", f.RichTextBox1.Text)
        Assert.Equal(1, GetField(f, "changed"))
    End Sub

    <Fact>
    Public Sub Paragraph_indents_and_offset_are_applied()
        Dim f = Editor(TempFile("a.rtf", "{\rtf1\ansi Absatz\par}"))
        ' Selecting "Absatz" gives the paragraph settings a range to apply to.
        f.RichTextBox1.Select(0, 6)
        InDialog(Function() Forms.Form7, Sub()
                        Forms.Form7.DomainUpDown1.Text = "3"
                        Forms.Form7.Button2.PerformClick()
                    End Sub, Sub() Menu(f, "AbsatzToolStripMenuItem_Click"))
        Assert.Equal(0, GetField(f, "changed"))
        InDialog(Function() Forms.Form7, Sub()
                        Forms.Form7.DomainUpDown1.Text = "1"
                        Forms.Form7.DomainUpDown3.Text = "2"
                        Forms.Form7.Button1.PerformClick()
                    End Sub, Sub() Menu(f, "AbsatzToolStripMenuItem_Click"))
        ' Label5 shows the unit in which the values were entered.
        Assert.Equal("cm", Forms.Form7.Label5.Text)
        Assert.Equal(1, GetField(f, "changed"))
        ' Mono's RichTextBox keeps no indents or offset, so they can be read back only on Windows.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            ' The 1 entered in centimetres reads back as an indent of 38 in the units that
            ' SelectionIndent uses.
            Assert.Equal(38, f.RichTextBox1.SelectionIndent)
            Assert.Equal(2, f.RichTextBox1.SelectionCharOffset)
        End If
    End Sub

    <Fact>
    Public Sub Lines_are_sorted()
        Dim f = Editor(TempFile("a.txt", "b" & vbLf & "c" & vbLf & "a"))
        Dim d = Forms.Form9
        f.RichTextBox1.Select(0, 0)
        ' Answering clicks OK on the message box that the sort menu raises when nothing is
        ' selected. Button2 then cancels the sort.
        InDialog(Function() d, Sub() d.Button2.PerformClick(), Sub() Answering(Sub() Menu(f, "SortierenToolStripMenuItem_Click"), "OK"))
        Assert.Equal("b" & vbLf & "c" & vbLf & "a", f.RichTextBox1.Text)
        InDialog(Function() d, Sub()
                        ' RadioButton2 sorts in descending order, as the result "c, b, a" shows.
                        ' The toolbar button opens the same dialog as the menu.
                        d.RadioButton2.Checked = True
                        d.Button1.PerformClick()
                    End Sub, Sub() Answering(Sub() Menu(f, "ToolStripButton5_Click"), "OK"))
        Assert.Equal("c" & vbLf & "b" & vbLf & "a", f.RichTextBox1.Text)
        Assert.Equal(1, GetField(f, "changed"))
    End Sub

    <Fact>
    Public Sub Csv_cell_is_edited()
        ' The cells are separated by ";", so row 0 holds "a" in column 0 and "b" in column 1.
        Dim f = Editor(TempFile("a.csv", "a;b;" & vbLf))
        Dim d = Forms.Form10
        f.DataGridView1.CurrentCell = f.DataGridView1(1, 0)
        ' The double click is given cell (1, 0), the same cell that CurrentCell points at, and the
        ' dialog edits that cell.
        Dim open = Sub() Ui.CallPrivate(f, "DataGridView1_CellDoubleClick", f, New DataGridViewCellEventArgs(1, 0))
        InDialog(Function() d, Sub()
                        d.TextBox1.Text = "x"
                        ' Button2 discards the typed "x", so the cell and the flag stay as they
                        ' were.
                        d.Button2.PerformClick()
                    End Sub, open)
        Assert.Equal("b", f.DataGridView1(1, 0).Value)
        Assert.Equal(0, GetField(f, "changed"))
        InDialog(Function() d, Sub()
                        d.TextBox1.Text = "neu"
                        d.Button1.PerformClick()
                    End Sub, open)
        Assert.Equal("neu", f.DataGridView1(1, 0).Value)
        Assert.Equal(1, GetField(f, "changed"))
    End Sub
End Class
