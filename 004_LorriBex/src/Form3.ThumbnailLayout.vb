' Lays out a grid of up to 200 equally sized thumbnail tiles (P0 to P199) inside Panel9 and sizes
' the toolbar and list fonts. Form3_Resize does no layout itself; it only restarts Timer1, so the
' placement pass in Timer1_Tick runs once after a burst of resize events has settled. Timer1_Tick
' places the tiles, records how many fit per row (ImagesPerLine) and the last fully visible index
' (ImagesVisibleUntil), then sizes VScrollBar1 from the item count of Form4.Dateien. Results also
' travel back to Form4 as text (font size, optical-drive flag). Every method here runs under On
' Error Resume Next, so a failing statement is skipped and execution continues with the next one.
Imports System.Drawing.Imaging

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' f is untyped, so the comparisons below are late-bound. Three font tiers come from one
    ''' request: the original value goes to Form4, buttons 7, 8 and 19 are capped at 9, and
    ''' everything else is capped at 11. Example: f = 14 gives lastFontArt = 1, Form4.fmaxCopy "14",
    ''' size 9 for the three small buttons and 11 for the rest; f = 8 leaves all sizes at 8.
    ''' </summary>
    Sub setFontArt(ByVal f)
        On Error Resume Next
        ' The flag is set from the uncapped request, before any clamping.
        If f >= 9 Then lastFontArt = 1 Else lastFontArt = 0
        ' The copies are needed because f is overwritten by its cap on the next line, while f2
        ' must keep the requested size and f1 needs its own lower cap.
        Dim f1 = f, f2 = f
        If f > 11 Then f = 11
        If f1 > 9 Then f1 = 9
        ' Form4 receives the uncapped value, so it can differ from every font size actually
        ' applied here.
        Form4.fmaxCopy.Text = f2.ToString
        ' Only the size changes; each control keeps its current font family, but its style is not
        ' carried over into the new Font.
        ToolStripButton7.Font = New Font(ToolStripButton7.Font.Name, f1)   'copy,
        ToolStripButton8.Font = New Font(ToolStripButton8.Font.Name, f1)   'paste,
        ToolStripButton19.Font = New Font(ToolStripButton19.Font.Name, f1) 'maximieren

        ToolStripLabel1.Font = New Font(ToolStripLabel1.Font.Name, f)

        ToolStripButton1.Font = New Font(ToolStripButton1.Font.Name, f)
        ToolStripButton2.Font = New Font(ToolStripButton2.Font.Name, f)
        ToolStripButton3.Font = New Font(ToolStripButton3.Font.Name, f)
        ToolStripButton4.Font = New Font(ToolStripButton4.Font.Name, f)
        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, f)

        ToolStripButton9.Font = New Font(ToolStripButton9.Font.Name, f)
        ToolStripButton10.Font = New Font(ToolStripButton10.Font.Name, f)
        ToolStripButton11.Font = New Font(ToolStripButton11.Font.Name, f)
        ToolStripButton12.Font = New Font(ToolStripButton12.Font.Name, f)
        ToolStripButton13.Font = New Font(ToolStripButton13.Font.Name, f)
        ToolStripButton14.Font = New Font(ToolStripButton14.Font.Name, f)
        ToolStripButton15.Font = New Font(ToolStripButton15.Font.Name, f)
        ToolStripButton16.Font = New Font(ToolStripButton16.Font.Name, f)

        ToolStripButton17.Font = New Font(ToolStripButton17.Font.Name, f)
        ToolStripButton18.Font = New Font(ToolStripButton18.Font.Name, f)

        ToolStripButton30.Font = New Font(ToolStripButton30.Font.Name, f)
        ToolStripButton31.Font = New Font(ToolStripButton31.Font.Name, f)

        ToolStripButton34.Font = New Font(ToolStripButton34.Font.Name, f)
        ToolStripButton35.Font = New Font(ToolStripButton35.Font.Name, f)
        ToolStripButton36.Font = New Font(ToolStripButton36.Font.Name, f)

        ' The list view follows the same cap of 11 as the main toolbar buttons.
        ListView1.Font = New Font(ListView1.Font.Name, f)

    End Sub

    ''' <summary>
    ''' Only the first two characters are compared, case-insensitively, so "d:\photos" matches the
    ''' drive "D:\". The result goes to Form4.isOptical as "1" for a CD-ROM type drive and "0"
    ''' otherwise, including when no drive matches.
    ''' </summary>
    Sub checkIfOptical(ByVal drv As String)
        On Error Resume Next
        Dim cd As Integer = 0, ds As System.IO.DriveInfo()
        ds = System.IO.DriveInfo.GetDrives()
        Dim di As System.IO.DriveInfo
        For Each di In ds
            If LCase(Strings.Left(di.Name, 2)) = LCase(Strings.Left(drv, 2)) Then
                ' A drive that matches but is not optical keeps the loop going; only a matching
                ' CDRom drive ends it early.
                If di.DriveType = IO.DriveType.CDRom Then
                    cd = 1
                    Exit For
                End If
            End If
        Next di
10:     Form4.isOptical.Text = cd.ToString
    End Sub

    ''' <summary>
    ''' One-shot: the timer is switched off first, so the layout below runs once per restart from
    ''' Form3_Resize.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False 'hier wird der nachbearbeitet, was sonst bei jedem resize passiert.
        ' Layout against a minimized window would yield zero-sized rows, so nothing is
        ' recalculated.
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' Restoring from minimized raises Resize again and restarts the timer; this check spends
        ' that tick and clears the flag without relaying out.
        If lastMinimized = 1 Then lastMinimized = 0 : Exit Sub
        ListView1.Visible = False
        ' Panel13 is made exactly as tall as the stacked buttons listed here, each counted with
        ' its top margin, height and bottom margin.
        Panel13.Height = ToolStripButton10.Margin.Top + ToolStripButton10.Height + ToolStripButton10.Margin.Bottom + ToolStripButton5.Margin.Top + ToolStripButton5.Height + ToolStripButton5.Margin.Bottom + ToolStripButton11.Margin.Top + ToolStripButton11.Height + ToolStripButton11.Margin.Bottom + ToolStripButton12.Margin.Top + ToolStripButton12.Height + ToolStripButton12.Margin.Bottom + ToolStripButton15.Margin.Top + ToolStripButton15.Height + ToolStripButton15.Margin.Bottom + ToolStripButton16.Margin.Top + ToolStripButton16.Height + ToolStripButton16.Margin.Bottom + ToolStripButton4.Margin.Top + ToolStripButton4.Height + ToolStripButton4.Margin.Bottom + ToolStripButton3.Margin.Top + ToolStripButton3.Height + ToolStripButton3.Margin.Bottom + ToolStripButton1.Margin.Top + ToolStripButton1.Height + ToolStripButton1.Margin.Bottom + ToolStripButton2.Margin.Top + ToolStripButton2.Height + ToolStripButton2.Margin.Bottom + ToolStripButton13.Margin.Top + ToolStripButton13.Height + ToolStripButton13.Margin.Bottom + ToolStripButton9.Margin.Top + ToolStripButton9.Height + ToolStripButton9.Margin.Bottom + ToolStripButton15.Margin.Top + ToolStripButton15.Height
        ' The first column fills the list view minus the width of Form4.ListBox1.
        ListView1.Columns(0).Width = ListView1.Width - Form4.ListBox1.Width
        ' The grid starts 24 pixels from the top; px is set to the left margin of 24 on the first
        ' pass.
        Dim px As Integer = 0, py As Integer = 24
        Dim notified As Integer = 0
        For i As Integer = 0 To (199)
            ' Each tile advances by P0.Width plus a 10 pixel gap; all tiles are positioned as if
            ' they had P0's size.
            px = px + P0.Width + 10
            If i = 0 Then px = 24
            ' A row wraps when the tile's right edge would pass the panel width minus the
            ' scrollbar and a 12 pixel margin. Example: width 560, scrollbar 17, tile 100 gives a
            ' limit of 531; tiles start at 24, 134, 244 and 354, and the fifth (464 + 100 = 564)
            ' wraps, so ImagesPerLine = 4. If the panel is narrower than one tile, the wrap fires
            ' at i = 0, ImagesPerLine becomes 0 and every tile gets its own row.
            If (px + P0.Width) > Panel9.Width - VScrollBar1.Width - 12 Then
                px = 24
                ' Only the first wrap sets this; if all 200 tiles fit on one row, ImagesPerLine
                ' keeps its earlier value.
                If py = 24 Then ImagesPerLine = i
                py = py + P0.Height + 10
                ' The first row whose bottom passes the panel height minus 12 sets the last fully
                ' visible index once. Example: tile height 100, panel height 300 (limit 288), four
                ' per row: the third row starts at i = 8 with py = 244, bottom 344, so
                ' ImagesVisibleUntil = 7.
                If py + P0.Height > Panel9.Height - 12 And notified = 0 Then ImagesVisibleUntil = i - 1 : notified = 1
            End If
            ' If no row ever overflowed, all 200 tiles count as visible.
            If i = 199 Then If notified = 0 Then ImagesVisibleUntil = 199 : notified = 1
            ' Each index moves only its own tile; the index checks tie loop position i to control
            ' Pi.
            If i = 0 Then P0.Left = px : P0.Top = py
            If i = 1 Then P1.Left = px : P1.Top = py
            If i = 2 Then P2.Left = px : P2.Top = py
            If i = 3 Then P3.Left = px : P3.Top = py
            If i = 4 Then P4.Left = px : P4.Top = py
            If i = 5 Then P5.Left = px : P5.Top = py
            If i = 6 Then P6.Left = px : P6.Top = py
            If i = 7 Then P7.Left = px : P7.Top = py
            If i = 8 Then P8.Left = px : P8.Top = py
            If i = 9 Then P9.Left = px : P9.Top = py
            If i = 10 Then P10.Left = px : P10.Top = py
            If i = 11 Then P11.Left = px : P11.Top = py
            If i = 12 Then P12.Left = px : P12.Top = py
            If i = 13 Then P13.Left = px : P13.Top = py
            If i = 14 Then P14.Left = px : P14.Top = py
            If i = 15 Then P15.Left = px : P15.Top = py
            If i = 16 Then P16.Left = px : P16.Top = py
            If i = 17 Then P17.Left = px : P17.Top = py
            If i = 18 Then P18.Left = px : P18.Top = py
            If i = 19 Then P19.Left = px : P19.Top = py
            If i = 20 Then P20.Left = px : P20.Top = py
            If i = 21 Then P21.Left = px : P21.Top = py
            If i = 22 Then P22.Left = px : P22.Top = py
            If i = 23 Then P23.Left = px : P23.Top = py
            If i = 24 Then P24.Left = px : P24.Top = py
            If i = 25 Then P25.Left = px : P25.Top = py
            If i = 26 Then P26.Left = px : P26.Top = py
            If i = 27 Then P27.Left = px : P27.Top = py
            If i = 28 Then P28.Left = px : P28.Top = py
            If i = 29 Then P29.Left = px : P29.Top = py
            If i = 30 Then P30.Left = px : P30.Top = py
            If i = 31 Then P31.Left = px : P31.Top = py
            If i = 32 Then P32.Left = px : P32.Top = py
            If i = 33 Then P33.Left = px : P33.Top = py
            If i = 34 Then P34.Left = px : P34.Top = py
            If i = 35 Then P35.Left = px : P35.Top = py
            If i = 36 Then P36.Left = px : P36.Top = py
            If i = 37 Then P37.Left = px : P37.Top = py
            If i = 38 Then P38.Left = px : P38.Top = py
            If i = 39 Then P39.Left = px : P39.Top = py
            If i = 40 Then P40.Left = px : P40.Top = py
            If i = 41 Then P41.Left = px : P41.Top = py
            If i = 42 Then P42.Left = px : P42.Top = py
            If i = 43 Then P43.Left = px : P43.Top = py
            If i = 44 Then P44.Left = px : P44.Top = py
            If i = 45 Then P45.Left = px : P45.Top = py
            If i = 46 Then P46.Left = px : P46.Top = py
            If i = 47 Then P47.Left = px : P47.Top = py
            If i = 48 Then P48.Left = px : P48.Top = py
            If i = 49 Then P49.Left = px : P49.Top = py
            If i = 50 Then P50.Left = px : P50.Top = py
            If i = 51 Then P51.Left = px : P51.Top = py
            If i = 52 Then P52.Left = px : P52.Top = py
            If i = 53 Then P53.Left = px : P53.Top = py
            If i = 54 Then P54.Left = px : P54.Top = py
            If i = 55 Then P55.Left = px : P55.Top = py
            If i = 56 Then P56.Left = px : P56.Top = py
            If i = 57 Then P57.Left = px : P57.Top = py
            If i = 58 Then P58.Left = px : P58.Top = py
            If i = 59 Then P59.Left = px : P59.Top = py
            If i = 60 Then P60.Left = px : P60.Top = py
            If i = 61 Then P61.Left = px : P61.Top = py
            If i = 62 Then P62.Left = px : P62.Top = py
            If i = 63 Then P63.Left = px : P63.Top = py
            If i = 64 Then P64.Left = px : P64.Top = py
            If i = 65 Then P65.Left = px : P65.Top = py
            If i = 66 Then P66.Left = px : P66.Top = py
            If i = 67 Then P67.Left = px : P67.Top = py
            If i = 68 Then P68.Left = px : P68.Top = py
            If i = 69 Then P69.Left = px : P69.Top = py
            If i = 70 Then P70.Left = px : P70.Top = py
            If i = 71 Then P71.Left = px : P71.Top = py
            If i = 72 Then P72.Left = px : P72.Top = py
            If i = 73 Then P73.Left = px : P73.Top = py
            If i = 74 Then P74.Left = px : P74.Top = py
            If i = 75 Then P75.Left = px : P75.Top = py
            If i = 76 Then P76.Left = px : P76.Top = py
            If i = 77 Then P77.Left = px : P77.Top = py
            If i = 78 Then P78.Left = px : P78.Top = py
            If i = 79 Then P79.Left = px : P79.Top = py
            If i = 80 Then P80.Left = px : P80.Top = py
            If i = 81 Then P81.Left = px : P81.Top = py
            If i = 82 Then P82.Left = px : P82.Top = py
            If i = 83 Then P83.Left = px : P83.Top = py
            If i = 84 Then P84.Left = px : P84.Top = py
            If i = 85 Then P85.Left = px : P85.Top = py
            If i = 86 Then P86.Left = px : P86.Top = py
            If i = 87 Then P87.Left = px : P87.Top = py
            If i = 88 Then P88.Left = px : P88.Top = py
            If i = 89 Then P89.Left = px : P89.Top = py
            If i = 90 Then P90.Left = px : P90.Top = py
            If i = 91 Then P91.Left = px : P91.Top = py
            If i = 92 Then P92.Left = px : P92.Top = py
            If i = 93 Then P93.Left = px : P93.Top = py
            If i = 94 Then P94.Left = px : P94.Top = py
            If i = 95 Then P95.Left = px : P95.Top = py
            If i = 96 Then P96.Left = px : P96.Top = py
            If i = 97 Then P97.Left = px : P97.Top = py
            If i = 98 Then P98.Left = px : P98.Top = py
            If i = 99 Then P99.Left = px : P99.Top = py
            If i = 100 Then P100.Left = px : P100.Top = py
            If i = 101 Then P101.Left = px : P101.Top = py
            If i = 102 Then P102.Left = px : P102.Top = py
            If i = 103 Then P103.Left = px : P103.Top = py
            If i = 104 Then P104.Left = px : P104.Top = py
            If i = 105 Then P105.Left = px : P105.Top = py
            If i = 106 Then P106.Left = px : P106.Top = py
            If i = 107 Then P107.Left = px : P107.Top = py
            If i = 108 Then P108.Left = px : P108.Top = py
            If i = 109 Then P109.Left = px : P109.Top = py
            If i = 110 Then P110.Left = px : P110.Top = py
            If i = 111 Then P111.Left = px : P111.Top = py
            If i = 112 Then P112.Left = px : P112.Top = py
            If i = 113 Then P113.Left = px : P113.Top = py
            If i = 114 Then P114.Left = px : P114.Top = py
            If i = 115 Then P115.Left = px : P115.Top = py
            If i = 116 Then P116.Left = px : P116.Top = py
            If i = 117 Then P117.Left = px : P117.Top = py
            If i = 118 Then P118.Left = px : P118.Top = py
            If i = 119 Then P119.Left = px : P119.Top = py
            If i = 120 Then P120.Left = px : P120.Top = py
            If i = 121 Then P121.Left = px : P121.Top = py
            If i = 122 Then P122.Left = px : P122.Top = py
            If i = 123 Then P123.Left = px : P123.Top = py
            If i = 124 Then P124.Left = px : P124.Top = py
            If i = 125 Then P125.Left = px : P125.Top = py
            If i = 126 Then P126.Left = px : P126.Top = py
            If i = 127 Then P127.Left = px : P127.Top = py
            If i = 128 Then P128.Left = px : P128.Top = py
            If i = 129 Then P129.Left = px : P129.Top = py
            If i = 130 Then P130.Left = px : P130.Top = py
            If i = 131 Then P131.Left = px : P131.Top = py
            If i = 132 Then P132.Left = px : P132.Top = py
            If i = 133 Then P133.Left = px : P133.Top = py
            If i = 134 Then P134.Left = px : P134.Top = py
            If i = 135 Then P135.Left = px : P135.Top = py
            If i = 136 Then P136.Left = px : P136.Top = py
            If i = 137 Then P137.Left = px : P137.Top = py
            If i = 138 Then P138.Left = px : P138.Top = py
            If i = 139 Then P139.Left = px : P139.Top = py
            If i = 140 Then P140.Left = px : P140.Top = py
            If i = 141 Then P141.Left = px : P141.Top = py
            If i = 142 Then P142.Left = px : P142.Top = py
            If i = 143 Then P143.Left = px : P143.Top = py
            If i = 144 Then P144.Left = px : P144.Top = py
            If i = 145 Then P145.Left = px : P145.Top = py
            If i = 146 Then P146.Left = px : P146.Top = py
            If i = 147 Then P147.Left = px : P147.Top = py
            If i = 148 Then P148.Left = px : P148.Top = py
            If i = 149 Then P149.Left = px : P149.Top = py
            If i = 150 Then P150.Left = px : P150.Top = py
            If i = 151 Then P151.Left = px : P151.Top = py
            If i = 152 Then P152.Left = px : P152.Top = py
            If i = 153 Then P153.Left = px : P153.Top = py
            If i = 154 Then P154.Left = px : P154.Top = py
            If i = 155 Then P155.Left = px : P155.Top = py
            If i = 156 Then P156.Left = px : P156.Top = py
            If i = 157 Then P157.Left = px : P157.Top = py
            If i = 158 Then P158.Left = px : P158.Top = py
            If i = 159 Then P159.Left = px : P159.Top = py
            If i = 160 Then P160.Left = px : P160.Top = py
            If i = 161 Then P161.Left = px : P161.Top = py
            If i = 162 Then P162.Left = px : P162.Top = py
            If i = 163 Then P163.Left = px : P163.Top = py
            If i = 164 Then P164.Left = px : P164.Top = py
            If i = 165 Then P165.Left = px : P165.Top = py
            If i = 166 Then P166.Left = px : P166.Top = py
            If i = 167 Then P167.Left = px : P167.Top = py
            If i = 168 Then P168.Left = px : P168.Top = py
            If i = 169 Then P169.Left = px : P169.Top = py
            If i = 170 Then P170.Left = px : P170.Top = py
            If i = 171 Then P171.Left = px : P171.Top = py
            If i = 172 Then P172.Left = px : P172.Top = py
            If i = 173 Then P173.Left = px : P173.Top = py
            If i = 174 Then P174.Left = px : P174.Top = py
            If i = 175 Then P175.Left = px : P175.Top = py
            If i = 176 Then P176.Left = px : P176.Top = py
            If i = 177 Then P177.Left = px : P177.Top = py
            If i = 178 Then P178.Left = px : P178.Top = py
            If i = 179 Then P179.Left = px : P179.Top = py
            If i = 180 Then P180.Left = px : P180.Top = py
            If i = 181 Then P181.Left = px : P181.Top = py
            If i = 182 Then P182.Left = px : P182.Top = py
            If i = 183 Then P183.Left = px : P183.Top = py
            If i = 184 Then P184.Left = px : P184.Top = py
            If i = 185 Then P185.Left = px : P185.Top = py
            If i = 186 Then P186.Left = px : P186.Top = py
            If i = 187 Then P187.Left = px : P187.Top = py
            If i = 188 Then P188.Left = px : P188.Top = py
            If i = 189 Then P189.Left = px : P189.Top = py
            If i = 190 Then P190.Left = px : P190.Top = py
            If i = 191 Then P191.Left = px : P191.Top = py
            If i = 192 Then P192.Left = px : P192.Top = py
            If i = 193 Then P193.Left = px : P193.Top = py
            If i = 194 Then P194.Left = px : P194.Top = py
            If i = 195 Then P195.Left = px : P195.Top = py
            If i = 196 Then P196.Left = px : P196.Top = py
            If i = 197 Then P197.Left = px : P197.Top = py
            If i = 198 Then P198.Left = px : P198.Top = py
            If i = 199 Then P199.Left = px : P199.Top = py
        Next i

        ' When every item fits, the scrollbar is hidden and the list view takes focus. Otherwise
        ' the range uses ImagesVisibleUntilCopy, which still holds the previous tick's value
        ' because it is only updated on the next line. Example: copy 7, 30 items, 4 per row:
        ' Fix(30 / 7) = 4, 7 * 4 + 7 + 1 - 4 = 32; LargeChange 8, SmallChange 4. A WinForms
        ' scrollbar lets the user reach at most Maximum - LargeChange + 1, here 25. ImagesStart
        ' restores the current scroll position.
        If Form4.Dateien.Items.Count <= ImagesVisibleUntil Then VScrollBar1.Maximum = 1 : VScrollBar1.Visible = False : ListView1.Focus() Else VScrollBar1.Maximum = Fix(ImagesVisibleUntilCopy * Fix(Form4.Dateien.Items.Count / ImagesVisibleUntilCopy)) + ImagesVisibleUntilCopy + 1 - (ImagesPerLine) : VScrollBar1.LargeChange = ImagesVisibleUntilCopy + 1 : VScrollBar1.SmallChange = ImagesPerLine : VScrollBar1.Value = ImagesStart : VScrollBar1.Focus()
20:     VScrollBar1_ValueChanged(Me, e)
        ' Stored after the scrollbar setup and the ValueChanged call, so those see the count from
        ' the previous layout, and the next tick sees this one.
        ImagesVisibleUntilCopy = ImagesVisibleUntil
    End Sub

    ''' <summary>
    ''' Resizing never lays out directly; it only restarts the timer or sets the flags read by
    ''' Timer1_Tick.
    ''' </summary>
    Private Sub Form3_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        ' Marks the minimize so that the tick following the later restore is skipped.
        If WindowState = FormWindowState.Minimized Then lastMinimized = 1 : Exit Sub
        ' A one-shot request: the flag is cleared first, then Form34 is initialised with initForm
        ' before Show.
        If showWindowAgain = 1 Then showWindowAgain = 0 : Form34.initForm() : Form34.Show()
        ' Lets one resize pass without restarting the timer; the flag clears itself, so the next
        ' resize is handled normally.
        If noResizingOneTime = 1 Then noResizingOneTime = 0 : Exit Sub
        ' Turning the WinForms timer off and on again restarts its interval, so resize events that
        ' keep arriving keep pushing the tick back.
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' Tile P0 forwards its index 0 to DoubleClick.
    ''' </summary>
    Private Sub P0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P0.DoubleClick
        On Error Resume Next
        DoubleClick(0)
    End Sub

    ''' <summary>
    ''' Selection acts on button release; the index 0 identifies tile P0 to Auswaehlen and
    ''' Markieren.
    ''' </summary>
    Private Sub P0_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P0.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then Auswaehlen(0)
        If e.Button = MouseButtons.Right Then Markieren(0)
        ' The middle button ignores the tile index and calls onePageDown.
        If e.Button = MouseButtons.Middle Then onePageDown()
    End Sub

End Class
