Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' LorriBex: viewer, search, import, batch conversion, print, filter and ZIP, each started from
''' Form3's own handler; modal dialogs are answered by a timer as a user would.
''' </summary>
<Collection("UI")>
Public Class LorriBexDialogsTests
    Implements IDisposable

    Private Const App = "Operation Center x64 Platform"
    Private ReadOnly f As LorriBex.Form3 = F3()
    Private ReadOnly d As String = Ui.TempDir()
    ''' <summary>
    ''' Each entry pairs a lookup of the form a step waits for with the step to run once that form
    ''' is shown; entries are consumed strictly front to back.
    ''' </summary>
    Private ReadOnly schritte As New Queue(Of KeyValuePair(Of Func(Of Form), Action))
    ''' <summary>
    ''' A Tick-based WinForms timer ticks only while a message loop runs, so steps get their turn
    ''' inside the modal loop of whatever dialog the handler under test opens.
    ''' </summary>
    Private WithEvents takt As New Timer With {.Interval = 150}
    ''' <summary>
    ''' Holds the pending orientation answer; while it is not Nothing the thread started by Antworte
    ''' keeps supplying it, and Dispose clears it to end that thread.
    ''' </summary>
    Private antwort As String = Nothing

    ''' <summary>
    ''' xUnit builds a new instance per test, so each test gets a fresh temporary folder in d, while
    ''' the forms and registry settings touched here are shared across tests.
    ''' </summary>
    Public Sub New()
        Ui.SetReg("Settings", "No_TnCache", "0")
        ' The trailing backslash is kept because the value is used as a folder prefix.
        F4.Thumbnails.Text = Ui.TempDir() & "\"
        F4.Sammelkorb.Items.Clear()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the timer so steps left queued by a failed test cannot fire into the next one.
        takt.Stop()
        antwort = Nothing
        ' Gives the answer thread, which polls every 20 ms, time to see antwort cleared and exit,
        ' so it cannot write the setting again after the delete below.
        Threading.Thread.Sleep(100)
        If GetSetting(App, "Temporary", "Check_Orientation_res", "x") <> "x" Then DeleteSetting(App, "Temporary", "Check_Orientation_res")
        F4.Sammelkorb.Items.Clear()
    End Sub

    ''' <summary>Once the form is shown, runs the step; steps run in the order given.</summary>
    Private Sub Wenn(form As Func(Of Form), schritt As Action)
        schritte.Enqueue(New KeyValuePair(Of Func(Of Form), Action)(form, schritt))
        takt.Start()
    End Sub

    Private Sub takt_Tick(sender As Object, e As EventArgs) Handles takt.Tick
        ' Stopping on an empty queue keeps the timer idle between tests; Wenn starts it again.
        If schritte.Count = 0 Then takt.Stop() : Exit Sub
        Dim s = schritte.Peek()
        ' The form lookup is re-evaluated on every tick because the default-instance forms may be
        ' created only once the handler shows them.
        Dim g = s.Key.Invoke()
        ' A form that is missing or not yet visible leaves the step at the head of the queue, so
        ' later steps cannot overtake it.
        If g Is Nothing OrElse Not g.Visible Then Exit Sub
        schritte.Dequeue()
        ' Run outside the tick: Mono fires no tick of a timer whose handler is still running.
        g.BeginInvoke(s.Value)
    End Sub

    ''' <summary>A WinForms common dialog (print, save) open under the given title.</summary>
    Private Shared Function Dialog(titel As String) As Form
        ' Common dialogs are matched by their window title plus the host type name, so an ordinary
        ' form with the same caption is not picked up.
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Text = titel AndAlso x.GetType().Name = "DialogForm")
    End Function

    Private Shared Sub Klick(g As Form, name As String)
        ' Calls the named private handler with the form itself as sender, the way a button click
        ' would reach it.
        Ui.CallPrivate(g, name, g, EventArgs.Empty)
    End Sub

    ''' <summary>Answers the orientation question as OCx64Ext /chkorientation would.</summary>
    Private Sub Antworte(wert As String)
        ' Set before the thread starts, so the loop condition already holds on its first check.
        antwort = wert
        Dim th As New Threading.Thread(
            Sub()
                Do While antwort IsNot Nothing
                    ' Writes only while the setting is absent (read as "x"), so each time the
                    ' program consumes and deletes it, the next poll supplies the answer again.
                    If GetSetting(App, "Temporary", "Check_Orientation_res", "x") = "x" Then SaveSetting(App, "Temporary", "Check_Orientation_res", antwort)
                    Threading.Thread.Sleep(20)
                Loop
            End Sub) With {.IsBackground = True}
        th.Start()
    End Sub

    Private Shared Sub Farbe(ordner As String, name As String, w As Integer, h As Integer, c As Color)
        Using b As New Bitmap(w, h)
            Using g = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            ' The image format follows the extension: names ending in ".png" are saved as PNG and
            ' all others as JPEG.
            b.Save(Path.Combine(ordner, name), If(name.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
    End Sub

    ''' <summary>A red JPEG of w x h whose EXIF says "turn 90 degrees clockwise" (orientation 6).</summary>
    Private Shared Sub Gedreht(ordner As String, name As String, w As Integer, h As Integer)
        Farbe(ordner, name, w, h, Color.Red)
        Dim j = File.ReadAllBytes(Path.Combine(ordner, name))
        Dim app1 As Byte() = {&HFF, &HE1, 0, 34, AscW("E"c), AscW("x"c), AscW("i"c), AscW("f"c), 0, 0, AscW("I"c), AscW("I"c), &H2A, 0, 8, 0, 0, 0, 1, 0, &H12, 1, 3, 0, 1, 0, 0, 0, 6, 0, 0, 0, 0, 0, 0, 0}
        ' The prepared segment is spliced in right after the first two bytes of the encoded file,
        ' ahead of everything the encoder wrote.
        File.WriteAllBytes(Path.Combine(ordner, name), j.Take(2).Concat(app1).Concat(j.Skip(2)).ToArray())
    End Sub

    Private Shared Function Namen(l As ListBox) As String()
        ' Backslashes become slashes so GetFileName strips the folder whichever separator the list
        ' item uses; sorting makes the comparison independent of list order.
        Return l.Items.Cast(Of Object).Select(Function(x) Path.GetFileName(Replace(x.ToString, "\", "/"))).OrderBy(Function(x) x).ToArray()
    End Function

    ''' <summary>Red tiles on a sheet: runs of red across the first tile's row times down its column.</summary>
    Private Shared Function Kacheln(b As Bitmap) As Integer
        Dim rot = Function(x As Integer, y As Integer) b.GetPixel(x, y).ToArgb() = Color.Red.ToArgb()
        ' Scans a grid of every fourth pixel row by row for the first red one, then steps 4 px
        ' further in both directions so the probe point lies inside that tile; the call throws if
        ' the sheet has no red at all.
        Dim p = (From y In Enumerable.Range(0, b.Height \ 4) From x In Enumerable.Range(0, b.Width \ 4) Where rot(x * 4, y * 4) Select New Point(x * 4 + 4, y * 4 + 4)).First()
        ' Counts the points where red starts after a non-red pixel along the probe row, i.e. the
        ' number of tiles across.
        Dim quer = Enumerable.Range(1, b.Width - 1).Count(Function(x) rot(x, p.Y) AndAlso Not rot(x - 1, p.Y))
        Dim hoch = Enumerable.Range(1, b.Height - 1).Count(Function(y) rot(p.X, y) AndAlso Not rot(p.X, y - 1))
        ' For example, 5 tiles across and 5 down give 5 × 5 = 25; a single tile gives 1 × 1 = 1.
        Return quer * hoch
    End Function

    Private Shared Function Groesse(datei As String) As Size
        ' The bitmap is disposed even though Return sits inside the Using, so the file is not left
        ' locked.
        Using b As New Bitmap(datei)
            Return b.Size
        End Using
    End Function

    <Fact>
    Public Sub View_full_size_turns_by_orientation_and_steps_to_the_next_photo()
        Gedreht(d, "a.jpg", 40, 30)
        Gedreht(d, "hoch.jpg", 30, 40)
        Open(d)
        ' Selects the first photo, a.jpg in name order, so the viewer starts there.
        f.Auswaehlen(0)
        Dim f5 = LorriBex.My.MyProject.Forms.Form5
        Dim gesehen As New List(Of String)
        ' Queued before the click because the viewer is shown modally; the step runs inside that
        ' modal loop and records each image size plus the window title.
        Wenn(Function() f5, Sub()
                                gesehen.Add(f5.PictureBox1.Image.Size.ToString & " " & f5.Text)
                                Ui.CallPrivate(f5, "Form5_KeyDown", f5, New KeyEventArgs(Keys.Right))
                                gesehen.Add(f5.PictureBox1.Image.Size.ToString & " " & f5.Text)
                                Ui.CallPrivate(f5, "Form5_KeyDown", f5, New KeyEventArgs(Keys.Right))
                                ' A third Right on the last photo still shows hoch.jpg's 40×30
                                ' size, so stepping past the end stays put rather than wrapping
                                ' round.
                                gesehen.Add(f5.PictureBox1.Image.Size.ToString)
                                Ui.CallPrivate(f5, "Form5_KeyDown", f5, New KeyEventArgs(Keys.Escape))
                            End Sub)
        ' With answer 6 the viewer turns each photo: a.jpg, 40×30, is shown as 30×40 and hoch.jpg,
        ' 30×40, as 40×30.
        Antworte("6")
        Ui.CallPrivate(f, "ViewToolStripMenuItem_Click", f, EventArgs.Empty) ' F3
        ' The title carries the full path with backslashes and the file name appended to the
        ' folder.
        Dim ordner = Replace(d, "/", "\") & "\"
        Assert.Equal({"{Width=30, Height=40} " & ordner & "a.jpg", "{Width=40, Height=30} " & ordner & "hoch.jpg", "{Width=40, Height=30}"}, gesehen)
        Assert.False(f5.Visible)
    End Sub

    <Fact>
    Public Sub Search_by_size_and_colour_in_subfolders_shows_a_search_result()
        Directory.CreateDirectory(d & "/unter")
        Farbe(d, "rot_gross.png", 100, 80, Color.Red)
        Farbe(d & "/unter", "rot.png", 200, 200, Color.Red)
        Farbe(d & "/unter", "rot_klein.png", 20, 20, Color.Red)
        Farbe(d, "blau.png", 120, 120, Color.Blue)
        Open(d)
        Wenn(Function() LorriBex.My.MyProject.Forms.Form9,
             Sub()
                 Dim f9 = LorriBex.My.MyProject.Forms.Form9
                 ' The search dialog starts from the folder currently shown.
                 Assert.Equal(F4.Location.Text, f9.TextBox1.Text)
                 f9.TextBox2.Text = "50"
                 f9.TextBox3.Text = "50"
                 ' With 50 in both boxes the 20×20 red file drops out, the blue file fails the
                 ' colour test, and red files of 100×80 and 200×200 remain, one of them in a
                 ' subfolder.
                 f9.ComboBox1.SelectedIndex = 5 ' rot
                 Klick(f9, "Button1_Click")
             End Sub)
        Ui.CallPrivate(f, "ToolStripButton5_Click", f, EventArgs.Empty)
        Assert.Equal("Suchergebnis", F4.Location.Text)
        Assert.Equal({"rot.png", "rot_gross.png"}, Namen(F4.Dateien))
        Assert.StartsWith("Das Suchergebnis enthält 2 Fotos", f.Label1.Text)
    End Sub

    <Fact>
    Public Sub Search_with_empty_bounds_and_any_colour_finds_every_photo()
        Photos(d, "a.png", "b.jpg")
        Open(d)
        Wenn(Function() LorriBex.My.MyProject.Forms.Form9,
             Sub()
                 Dim f9 = LorriBex.My.MyProject.Forms.Form9
                 ' Emptying all four bound boxes and choosing the first colour entry leaves no
                 ' condition, so every photo in the folder matches.
                 For Each t In {f9.TextBox2, f9.TextBox3, f9.TextBox4, f9.TextBox5}
                     t.Text = ""
                 Next
                 f9.ComboBox1.SelectedIndex = 0
                 Klick(f9, "Button1_Click")
             End Sub)
        Ui.CallPrivate(f, "ToolStripButton5_Click", f, EventArgs.Empty)
        Assert.Equal({"a.png", "b.jpg"}, Namen(F4.Dateien))
    End Sub

    <Fact>
    Public Sub Import_from_a_card_with_prefix_and_only_today_and_from_checked_URLs()
        Dim karte = Ui.TempDir()
        Directory.CreateDirectory(karte & "/DCIM")
        Photos(karte & "/DCIM", "heute.jpg")
        Photos(karte, "alt.jpg")
        ' Dated five days back so the today-only option excludes it while DCIM/heute.jpg passes.
        File.SetLastWriteTime(karte & "/alt.jpg", Now.AddDays(-5))
        Open(d)
        Dim f1 = Function() LorriBex.My.MyProject.Forms.Form1
        ' The source choice on Form1 is answered first; only then does Form11 appear.
        Wenn(f1, Sub() Klick(f1(), "Button1_Click"))
        Wenn(Function() LorriBex.My.MyProject.Forms.Form11,
             Sub()
                 Dim f11 = LorriBex.My.MyProject.Forms.Form11
                 f11.TextBox1.Text = karte
                 f11.TextBox2.Text = "Urlaub_"
                 f11.CheckBox1.Checked = True
                 Klick(f11, "Button1_Click")
             End Sub)
        Ui.CallPrivate(f, "ToolStripButton11_Click", f, EventArgs.Empty)
        ' The prefix plus a five-digit counter starting at 1 names the single imported photo.
        Assert.Equal({"Urlaub_00001.jpg"}, Directory.GetFiles(d).Select(Function(x) Path.GetFileName(x)).ToArray())
        Assert.Equal(Replace(d, "/", "\") & "\", F4.Location.Text)
        Assert.Equal({"Urlaub_00001.jpg"}, Namen(F4.Dateien))

        Dim png = File.ReadAllBytes(Directory.GetFiles(d)(0))
        ' A random port in 20000–40000 makes a clash with a port left over from an earlier run
        ' less likely.
        Dim port = New Random().Next(20000, 40000)
        Using server As New Net.HttpListener()
            server.Prefixes.Add("http://127.0.0.1:" & port & "/")
            server.Start()
            Dim th As New Threading.Thread(
                Sub()
                    Try
                        Do
                            ' GetContext throws once the listener is disposed at the end of the
                            ' Using block; the empty Catch lets the thread end quietly then.
                            Dim c = server.GetContext()
                            ' Every path except /fehlt.jpg gets the bytes of the imported photo,
                            ' so downloads can be compared byte for byte.
                            If c.Request.Url.AbsolutePath = "/fehlt.jpg" Then c.Response.StatusCode = 404 Else c.Response.OutputStream.Write(png, 0, png.Length)
                            c.Response.Close()
                        Loop
                    Catch
                    End Try
                End Sub) With {.IsBackground = True}
            th.Start()
            Wenn(f1, Sub()
                         f1().RadioButton2.Checked = True
                         Klick(f1(), "Button1_Click")
                     End Sub)
            Wenn(Function() LorriBex.My.MyProject.Forms.Form2,
                 Sub()
                     Dim f2 = LorriBex.My.MyProject.Forms.Form2
                     ' The query string in the second URL is dropped when naming the file, so its
                     ' saved extension stays .jpeg.
                     For Each u In {"bild.jpg", "b2.jpeg?w=2", "nein.jpg", "fehlt.jpg"}
                         f2.TextBox1.Text = "http://127.0.0.1:" & port & "/" & u
                         Klick(f2, "Button3_Click")
                     Next
                     ' Unchecks the third URL, nein.jpg, so it is not downloaded; fehlt.jpg stays
                     ' checked and draws the 404.
                     f2.CheckedListBox1.SetItemChecked(2, False)
                     f2.TextBox3.Text = "Web_"
                     Klick(f2, "Button1_Click")
                 End Sub)
            Ui.CloseBoxes()
            Ui.CallPrivate(f, "ToolStripButton11_Click", f, EventArgs.Empty)
        End Using
        Assert.Equal({"Es trat ein Fehler auf."}, Ui.Seen) ' the missing photo
        Assert.Equal({"Urlaub_00001.jpg", "Web_00001.jpg", "Web_00002.jpeg"}, Directory.GetFiles(d).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
        ' Numbering continues per prefix: bild.jpg becomes Web_00001.jpg and b2.jpeg becomes
        ' Web_00002.jpeg.
        Assert.Equal(png, File.ReadAllBytes(d & "/Web_00002.jpeg"))
    End Sub

    <Fact>
    Public Sub Batch_conversion_of_the_basket_turns_scales_and_changes_the_format()
        Gedreht(d, "a.jpg", 40, 30)
        Gedreht(d, "hoch.jpg", 30, 40)
        Open(d)
        F4.Sammelkorb.Items.Add(F4.Dateien.Items(0))
        F4.Sammelkorb.Items.Add(F4.Dateien.Items(1))
        Dim aus = Ui.TempDir()
        Wenn(Function() LorriBex.My.MyProject.Forms.Form14,
             Sub()
                 Dim f14 = LorriBex.My.MyProject.Forms.Form14
                 f14.TextBox1.Text = aus
                 ' The second option is stored as "1" in Stapelumwandung_Option, as asserted
                 ' below.
                 f14.RadioButton2.Checked = True
                 f14.ComboBox2.Text = "50 %"
                 f14.ComboBox1.Text = "PNG (*.png)"
                 Klick(f14, "Button1_Click")
             End Sub)
        Antworte("6")
        Ui.CallPrivate(f, "ToolStripButton12_Click", f, EventArgs.Empty)
        ' Output keeps the full source name and appends the new extension; a.jpg, turned to 30×40
        ' and halved, becomes 15×20.
        Assert.Equal(New Size(15, 20), Groesse(aus & "/a.jpg.png"))
        Assert.Equal(New Size(20, 15), Groesse(aus & "/hoch.jpg.png"))
        Assert.Equal("1", GetSetting(App, "Settings", "Stapelumwandung_Option", ""))
        Assert.Equal("50 %", GetSetting(App, "Settings", "Stapelumwandung_Prozent", ""))
    End Sub

    <Fact>
    Public Sub Print_puts_25_photos_on_each_contact_sheet()
        ' Twenty-six photos are one more than a sheet holds, so the job needs a second sheet.
        For i = 1 To 26
            Farbe(d, "f" & i.ToString("00") & ".png", 40, 30, Color.Red)
        Next
        Open(d)
        f.Auswaehlen(0)
        Dim seiten As New List(Of Bitmap)
        Dim vorschau As New PreviewPrintController()
        f.PrintDocument1.PrintController = vorschau
        ' Copies the preview page into a new bitmap at the end of each print run, so every sheet
        ' is kept after the controller moves on; two runs must end for two entries.
        Dim nachSeite As PrintEventHandler = Sub() seiten.Add(New Bitmap(vorschau.GetPreviewPageInfo()(0).Image))
        AddHandler f.PrintDocument1.EndPrint, nachSeite
        Wenn(Function() LorriBex.My.MyProject.Forms.Form32, Sub() Klick(LorriBex.My.MyProject.Forms.Form32, "Button1_Click"))
        ' The print dialog is confirmed by setting its result directly, since it is a common
        ' dialog rather than a project form.
        Wenn(Function() Dialog("Print"), Sub() Dialog("Print").DialogResult = DialogResult.OK)
        Antworte("0")
        Try
            Ui.CallPrivate(f, "ToolStripButton16_Click", f, EventArgs.Empty)
        Finally
            RemoveHandler f.PrintDocument1.EndPrint, nachSeite
            ' Restores a normal controller so later tests do not print into this preview.
            f.PrintDocument1.PrintController = New StandardPrintController()
        End Try
        Assert.Equal(2, seiten.Count)
        ' The first sheet holds 25 tiles and the second only the 26th photo.
        Assert.Equal(25, Kacheln(seiten(0)))
        Assert.Equal(1, Kacheln(seiten(1)))
    End Sub

    <Fact>
    Public Sub Print_goes_on_when_the_helper_ends_unanswered_and_leaves_an_unreadable_photo_blank()
        Farbe(d, "a.png", 40, 30, Color.Red)
        ' Text written under a .png name gives a file that cannot be read as an image.
        File.WriteAllText(d & "/b.png", "kein Bild")
        Open(d)
        F4.Sammelkorb_work.Items.Clear()
        Dim seiten As New List(Of Bitmap)
        Dim vorschau As New PreviewPrintController()
        f.PrintDocument1.PrintController = vorschau
        Dim nachSeite As PrintEventHandler = Sub() seiten.Add(New Bitmap(vorschau.GetPreviewPageInfo()(0).Image))
        AddHandler f.PrintDocument1.EndPrint, nachSeite
        f.PageSetupDialog1.PageSettings = f.PrintDocument1.DefaultPageSettings
        f.setThumbnailPrintBeginning(0)
        ' Only a late answer, 10 s on, would end a wait that ignores the helper's end.
        Dim fertig = False, t0 = Now
        Dim spaet As New Threading.Thread(
            Sub()
                Do Until fertig
                    ' Writes the answer only after ten seconds, so a print that waited for it
                    ' would exceed the five-second bound checked below.
                    If Now > t0.AddSeconds(10) AndAlso GetSetting(App, "Temporary", "Check_Orientation_res", "x") = "x" Then SaveSetting(App, "Temporary", "Check_Orientation_res", "0")
                    Threading.Thread.Sleep(20)
                Loop
            End Sub) With {.IsBackground = True}
        spaet.Start()
        Try
            ' One /chkorientation call per photo on the sheet is expected, even though neither
            ' call is answered in time.
            Assert.Equal("/chkorientation" & vbLf & "/chkorientation", Logged("OCx64Ext.exe", Sub() f.PrintDocument1.Print()))
        Finally
            fertig = True
            RemoveHandler f.PrintDocument1.EndPrint, nachSeite
            f.PrintDocument1.PrintController = New StandardPrintController()
        End Try
        Assert.InRange((Now - t0).TotalSeconds, 0, 5)
        ' Only the readable red photo produces a tile; the unreadable one leaves its place blank.
        Assert.Equal(1, Kacheln(seiten(0)))
    End Sub

    <Fact>
    Public Sub Display_filter_by_type_and_date_and_off_again()
        Photos(d, "a.png", "b.jpg", "alt.jpg")
        File.SetLastWriteTime(d & "/alt.jpg", Now.AddDays(-5))
        Open(d)
        ' The filter form opens non-modally, so it can be driven directly without queuing a step.
        Ui.CallPrivate(f, "optionFilter_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Dim f34 = LorriBex.My.MyProject.Forms.Form34
        Assert.True(f34.Visible)
        ' Items are found by their display text, so a change to the German wording breaks this
        ' lookup.
        f34.CheckedListBox1.SetItemChecked(f34.CheckedListBox1.Items.IndexOf("PNG-Dateien (*.png)"), False)
        Klick(f34, "Button1_Click")
        Assert.Equal({"alt.jpg", "b.jpg"}, Namen(F4.Dateien))
        ' The second radio option limits the list to today's files, which drops alt.jpg.
        f34.RadioButton2.Checked = True
        Klick(f34, "Button1_Click")
        Assert.Equal({"b.jpg"}, Namen(F4.Dateien))
        ' Turning the filter off brings back all three files and disposes the form.
        Klick(f34, "Button2_Click")
        Assert.Equal({"a.png", "alt.jpg", "b.jpg"}, Namen(F4.Dateien))
        Assert.True(f34.IsDisposed)
    End Sub

    <Fact>
    Public Sub English_filter_items_are_the_texts_the_folder_reading_compares()
        Photos(d, "a.png", "b.jpg", "c.gif")
        Open(d)
        ' Switches the shared language setting to English; the Finally restores it so later tests
        ' see German texts again.
        F4.lang.Text = "1"
        Try
            Ui.CallPrivate(f, "optionFilter_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
            Dim f34 = LorriBex.My.MyProject.Forms.Form34
            f34.CheckedListBox1.SetItemChecked(f34.CheckedListBox1.Items.IndexOf("JPEG files (*.jpg, *.jpe, *.jpeg)"), False)
            Klick(f34, "Button1_Click")
            ' Unchecking the JPEG entry in English must still remove b.jpg, so the item text has
            ' to match what the folder reading checks.
            Assert.Equal({"a.png", "c.gif"}, Namen(F4.Dateien))
            Klick(f34, "Button2_Click")
        Finally
            F4.lang.Text = "0"
        End Try
    End Sub

    <Fact>
    Public Sub Zip_of_the_basket_checks_NET_then_stages_the_files_for_OCCmpr()
        Photos(d, "a.png", "b.jpg", "c.jpg")
        Open(d)
        ' Items 0 and 2 of the sorted listing are a.png and c.jpg.
        F4.Sammelkorb.Items.Add(F4.Dateien.Items(0))
        F4.Sammelkorb.Items.Add(F4.Dateien.Items(2))
        Dim archiv = Path.Combine(Ui.TempDir(), "archiv.zip")
        ' Presetting the file name means the save dialog only has to be confirmed.
        f.SaveFileDialog1.FileName = archiv
        Wenn(Function() Dialog("In ZIP-Archiv verpacken"),
             Sub() Dialog("In ZIP-Archiv verpacken").Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick())
        Assert.Equal("/zip", Logged("OCCmpr.exe", Sub() Ui.CallPrivate(f, "ToolStripButton15_Click", f, EventArgs.Empty)))
        ' The .net452 flag in Temporary is set to "1" by the check that runs before OCCmpr is
        ' started.
        Assert.Equal("1", GetSetting(App, "Temporary", ".net452", ""))
        Assert.Equal(archiv, GetSetting(App, "Settings", "ZIP_Pfad", ""))
        ' Files are staged in this folder under My Documents for OCCmpr to pack.
        Dim zip = FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/User/ZIP"
        Assert.Equal({"a.png", "c.jpg"}, Directory.GetFiles(zip).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
        ' A photo of the same name from another folder, as in a search result, does not replace it.
        Directory.CreateDirectory(d & "/unter")
        Photos(d & "/unter", "a.png")
        ' Added with a full path into a subfolder, so two basket entries share the name a.png.
        F4.Sammelkorb.Items.Add(Kept(d) & "unter\a.png")
        Wenn(Function() Dialog("In ZIP-Archiv verpacken"),
             Sub() Dialog("In ZIP-Archiv verpacken").Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick())
        Logged("OCCmpr.exe", Sub() Ui.CallPrivate(f, "ToolStripButton15_Click", f, EventArgs.Empty))
        ' The second a.png is staged as "a - Kopie.png" next to the first, so both end up in the
        ' archive.
        Assert.Equal({"a - Kopie.png", "a.png", "c.jpg"}, Directory.GetFiles(zip).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())
    End Sub
End Class
