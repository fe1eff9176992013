' Lets the user pick a drive from a panel of drive buttons, writes that drive's root path into one
' of Form2's two path fields, calls EinlesenLokal and hides the panel. navContainerFenster decides
' which field gets the path, and the choice is stored in Form2.Fenster.Text, which PrintPage also
' reads to find the file to print. navOpenedByKey splits the work between handlers: with 0 a left
' mouse press chooses the drive, and with 1 only Click does. The file also sends picture files
' into Form2.DateiOps and prints the selected file page by page, carrying unprinted text in
' printRest between PrintPage calls. It also sets and clears the form's Enter and Esc buttons for
' the search panel's links.
Imports System.Drawing.Printing
Imports System.Xml, System.Xml.XPath, System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub NavCDrv2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv2.MouseDown
        On Error Resume Next
        ' In mouse mode only the left button may choose a drive. When navOpenedByKey is anything
        ' other than 0, the press does nothing and Click chooses the drive.
        If navOpenedByKey = 0 Then
            ' Left has an empty case and falls through to the call below; right, middle and extra
            ' buttons leave at Exit Sub.
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            ' The drive is chosen on the press, so the panel is already hidden when the button is
            ' released.
            NavCDrv2cl()
        End If
    End Sub

    ''' <summary>
    ''' Turns NavCDrv2's caption into a root path and hands it to the window that opened the panel.
    ''' For example, with navContainerFenster = 2 and the caption "D: Data", Fenster becomes "2" and
    ''' Location_b becomes "D:\".
    ''' </summary>
    Sub NavCDrv2cl()
        On Error Resume Next
        ' Only the value 2 selects the second window; 0, 1, 3 or any other value selects the
        ' first.
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        ' Tests the text written just above, so this branch always follows navContainerFenster and
        ' Fenster stays set for later readers such as PrintPage.
        If Form2.Fenster.Text = "2" Then
            ' Left takes at most two characters: "C: System" gives "C:\", and a one-letter caption
            ' "C" gives "C\".
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv2.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv2.Text, 2) & "\"
        End If
        ' Called after the path field is written and before the panel is hidden. Under On Error
        ' Resume Next, a failure here still lets the panel close.
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' The value 1 is the only one that lets Click choose. With 0, MouseDown has already chosen and
    ''' hidden the panel, so the Click that follows a left press does nothing and the drive is not
    ''' read twice. With any other value, neither handler chooses.
    ''' </summary>
    Private Sub NavCDrv3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv3.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv3cl()
        End If
    End Sub
    ''' <summary>
    ''' Mouse path for NavCDrv3: a left press chooses only while navOpenedByKey is 0, so it never
    ''' overlaps the Click path above.
    ''' </summary>
    Private Sub NavCDrv3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv3.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv3cl()
        End If
    End Sub

    ''' <summary>
    ''' Same steps as NavCDrv2cl with NavCDrv3's caption; a caption "E: USB" with
    ''' navContainerFenster = 1 puts "E:\" into Form2.Location.
    ''' </summary>
    Sub NavCDrv3cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv3.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv3.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv5; see NavCDrv3_Click for how the value of navOpenedByKey divides
    ''' the work with MouseDown.
    ''' </summary>
    Private Sub NavCDrv5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv5.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv5cl()
        End If
    End Sub
    Private Sub NavCDrv5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv5.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv5cl()
        End If
    End Sub

    ''' <summary>
    ''' The path comes from NavCDrv5's own caption, so the caption must begin with the drive letter
    ''' and colon.
    ''' </summary>
    Sub NavCDrv5cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv5.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv5.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Chooses NavCDrv6 only while navOpenedByKey is 1.
    ''' </summary>
    Private Sub NavCDrv6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv6.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv6cl()
        End If
    End Sub
    Private Sub NavCDrv6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv6.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv6cl()
        End If
    End Sub

    ''' <summary>
    ''' Writes NavCDrv6's first two caption characters plus "\" into Location_b when
    ''' navContainerFenster is 2, otherwise into Location.
    ''' </summary>
    Sub NavCDrv6cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv6.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv6.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv7, active only while navOpenedByKey is 1.
    ''' </summary>
    Private Sub NavCDrv7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv7.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv7cl()
        End If
    End Sub
    Private Sub NavCDrv7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv7.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv7cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv7's caption, then EinlesenLokal, then the panel closes.
    ''' </summary>
    Sub NavCDrv7cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv7.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv7.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Chooses NavCDrv8 only while navOpenedByKey is 1.
    ''' </summary>
    Private Sub NavCDrv8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv8.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv8cl()
        End If
    End Sub
    Private Sub NavCDrv8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv8.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv8cl()
        End If
    End Sub

    ''' <summary>
    ''' A caption such as "H: Backup" gives "H:\" in whichever path field navContainerFenster
    ''' selects.
    ''' </summary>
    Sub NavCDrv8cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv8.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv8.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv9.
    ''' </summary>
    Private Sub NavCDrv9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv9.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv9cl()
        End If
    End Sub
    Private Sub NavCDrv9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv9.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv9cl()
        End If
    End Sub

    ''' <summary>
    ''' Same routine for NavCDrv9; Fenster is rewritten on every choice, so it always reflects the
    ''' latest navContainerFenster.
    ''' </summary>
    Sub NavCDrv9cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv10.
    ''' </summary>
    Private Sub NavCDrv10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv10.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv10cl()
        End If
    End Sub
    Private Sub NavCDrv10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv10.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv10cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv10's caption.
    ''' </summary>
    Sub NavCDrv10cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv10.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv10.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv11.
    ''' </summary>
    Private Sub NavCDrv11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv11.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv11cl()
        End If
    End Sub
    Private Sub NavCDrv11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv11.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv11cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv11's caption.
    ''' </summary>
    Sub NavCDrv11cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv11.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv11.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv12.
    ''' </summary>
    Private Sub NavCDrv12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv12.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv12cl()
        End If
    End Sub
    Private Sub NavCDrv12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv12.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv12cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv12's caption.
    ''' </summary>
    Sub NavCDrv12cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv12.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv12.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv13.
    ''' </summary>
    Private Sub NavCDrv13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv13.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv13cl()
        End If
    End Sub
    Private Sub NavCDrv13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv13.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv13cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv13's caption.
    ''' </summary>
    Sub NavCDrv13cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv13.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv13.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv14.
    ''' </summary>
    Private Sub NavCDrv14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv14.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv14cl()
        End If
    End Sub
    Private Sub NavCDrv14_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv14.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv14cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv14's caption.
    ''' </summary>
    Sub NavCDrv14cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv14.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv14.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub
    ''' <summary>
    ''' A left press chooses NavCDrv15 while navOpenedByKey is 0; other buttons and other values do
    ''' nothing.
    ''' </summary>
    Private Sub NavCDrv15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv15.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv15cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv15's caption, written the same way as for the other drive buttons.
    ''' </summary>
    Sub NavCDrv15cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv15.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv15.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Keyboard path for NavCDrv16.
    ''' </summary>
    Private Sub NavCDrv16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv16.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv16cl()
        End If
    End Sub
    Private Sub NavCDrv16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv16.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            Select Case e.Button
                Case Windows.Forms.MouseButtons.Left
                Case Else
                    Exit Sub
            End Select
            NavCDrv16cl()
        End If
    End Sub

    ''' <summary>
    ''' Root path from NavCDrv16's caption; like the others, it ends by hiding NavContainer.
    ''' </summary>
    Sub NavCDrv16cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
        Else
            Form2.Fenster.Text = "1"
        End If
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv16.Text, 2) & "\"
        Else
            Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv16.Text, 2) & "\"
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Adds dn to Form2.DateiOps only when its extension is one of the listed picture types. The
    ''' test ignores case, and there is no duplicate check, so the same name passed twice appears
    ''' twice.
    ''' </summary>
    Sub addToMiniaturePrint(ByVal dn As String)
        On Error Resume Next
        ' Every test below runs; a match only sets ok to 1, and later non-matches never reset it.
        Dim ok = 0
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".bmp" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".dib" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".gif" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".jpg" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".jpe" Then ok = 1
        ' ".jpeg" and ".tiff" need five characters. "A.JPEG" gives ".JPEG", lowered to ".jpeg",
        ' which matches; the four-character tests see "jpeg" without the dot and fail. Names
        ' shorter than the suffix are returned whole by Right and match nothing.
        If LCase(Microsoft.VisualBasic.Right(dn, 5)) = ".jpeg" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".png" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".tif" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 5)) = ".tiff" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".wmf" Then ok = 1
        If LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".rle" Then ok = 1

        ' Other files, for example "notes.txt", are ignored without a message.
        If ok = 1 Then Form2.DateiOps.Items.Add(dn)
    End Sub

    ''' <summary>
    ''' Prints the file that Drucken chose: a picture fitted into the margins, any other file as
    ''' text (RTF through a RichTextBox), page after page. printRest keeps the text still to print.
    ''' </summary>
    Dim printRest As String = Nothing
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error Resume Next
        Dim d As String
        ' The path is rebuilt on every page from the active window's folder field plus the first
        ' selected item in that window's list. The folder field already ends in "\", for example
        ' "D:\" & "bild.png".
        If Form2.Fenster.Text = "2" Then
            d = Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text
        Else
            d = Form2.Location.Text + ListView1.SelectedItems.Item(0).Text
        End If

        ' Nothing marks the first page of a job; later pages skip reading the file and continue
        ' from printRest.
        If printRest Is Nothing Then
            Dim img As Image = Nothing
            Dim fs As New IO.FileStream(d, IO.FileMode.Open, IO.FileAccess.Read)
            ' The whole file is copied into a MemoryStream, so the file can be closed at once
            ' while the image keeps its own open stream. For a file that is not a picture,
            ' FromStream throws; On Error Resume Next skips the assignment and img stays Nothing,
            ' which selects the text path below.
            img = Image.FromStream(New IO.MemoryStream(New IO.BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            fs.Close()
            If img IsNot Nothing Then
                ' The picture keeps its aspect ratio inside the margin bounds.
                Dim z As Double = Math.Min(e.MarginBounds.Width / img.Width, e.MarginBounds.Height / img.Height)
                e.Graphics.DrawImage(img, e.MarginBounds.Left, e.MarginBounds.Top, CInt(img.Width * z), CInt(img.Height * z))
                img.Dispose()
                e.HasMorePages = False
                Exit Sub
            End If
            ' RTF is loaded into a throwaway RichTextBox so that only its plain text is printed,
            ' not the markup; any other non-picture file is read as text.
            If LCase(Strings.Right(d, 4)) = ".rtf" Then
                Dim rtb As New RichTextBox
                rtb.LoadFile(d)
                printRest = rtb.Text
                rtb.Dispose()
            Else
                printRest = My.Computer.FileSystem.ReadAllText(d)
            End If
        End If

        Dim printFont As New Font("Courier New", 10)
        Dim chars, lines As Integer
        ' chars receives how many characters of printRest fit inside the margin rectangle in
        ' 10-point Courier New. The same GenericTypographic format is used for drawing, so the
        ' drawn text matches the measured text.
        e.Graphics.MeasureString(printRest, printFont, e.MarginBounds.Size, StringFormat.GenericTypographic, chars, lines)
        e.Graphics.DrawString(Strings.Left(printRest, chars), printFont, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        ' Mid is 1-based: with 5000 characters left and 3200 fitting, page one prints characters
        ' 1–3200 and the next page starts at 3201 with 1800 left.
        printRest = Mid(printRest, chars + 1)
        e.HasMorePages = (printRest <> "")
        ' Resetting to Nothing makes the next print job read the file afresh instead of continuing
        ' from an old remainder.
        If Not e.HasMorePages Then printRest = Nothing
    End Sub

    ''' <summary>
    ''' While LinkLabel8 has focus, Enter triggers LinkLabel7 and Esc triggers LinkLabel8; LinkLabel
    ''' implements IButtonControl, so the form accepts both.
    ''' </summary>
    Private Sub LinkLabel8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel8.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    ''' <summary>
    ''' Only a left-button click closes the search panel.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        On Error Resume Next
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
            Case Else
                Exit Sub
        End Select
        ' Clearing AcceptButton and CancelButton after hiding the panel stops Enter and Esc from
        ' still triggering its links.
        suchContainer.Visible = False
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

End Class
