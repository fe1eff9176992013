' Refreshes Form3's image grid from the position of VScrollBar1 each time Timer2 fires. The tick
' handler first requires the scroll value to sit on a row boundary, a whole multiple of
' ImagesPerLine; if it does not, the handler snaps the value down to the start of its row and
' returns without loading anything. For an aligned value it records the new first image in
' ImagesStart, stores the selection's offset from it in ausgewaehlt, and resets the background of
' the picture boxes P0 through P199 up to ImagesVisibleUntil. It then calls LoadImages, shows
' ListView1 again, pumps pending messages and calls createThumbnailsInBackground, in that order.
' All of its state is form-level and shared with the rest of the partial class: onStartUp,
' ImagesPerLine, ImagesStart, ImageSelected, ausgewaehlt and ImagesVisibleUntil.
Option Strict Off
Option Explicit On
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

 ''' <summary>
 ''' Runs one reload per timer firing; the timer is switched off at once, so nothing is reloaded
 ''' again until other code enables Timer2.
 ''' </summary>
 Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Because any error only moves execution on to the next statement, a failure inside
        ' LoadImages or in any single assignment does not stop the handler. The cursor is still
        ' set back to the arrow and ListView1 is still shown afterwards.
        On Error Resume Next

        ' Disabling the timer comes before the onStartUp check, so an early exit during startup
        ' also leaves the timer off rather than firing again on the next interval.
        Timer2.Enabled = False
        ' While onStartUp equals 1, the handler does nothing else: the list stays visible, the
        ' scroll value is left untouched and no images are loaded.
        If onStartUp = 1 Then Exit Sub

        ' Declared as Object, so under Option Strict Off the loop counter and its comparison with
        ' the scroll value are late-bound at run time.
        Dim bildlange As Object
        ' The list is hidden before the alignment test. On the snapping path below it is not shown
        ' again by this handler, so it stays hidden until a later tick reaches the end of the
        ' method.
        ListView1.Visible = False
        ' Looks for a row number whose first index equals the scroll value. The upper bound is
        ' always at least the row of the current value, so for any aligned non-negative value the
        ' match is reached; for example, Value 10 with ImagesPerLine 5 stops at bildlange 2 out of
        ' a bound of 302.
        For bildlange = 0 To 300 + Fix(VScrollBar1.Value / ImagesPerLine)
            ' Exact equality is true only when the value is a whole multiple of ImagesPerLine,
            ' meaning the top of the view starts at the first image of a row.
            If VScrollBar1.Value = bildlange * ImagesPerLine Then
                GoTo 10
            End If
        Next bildlange

        ' Rounds the value down to the start of its row. With ImagesPerLine 5 and Value 13, 13 / 5
        ' gives 2.6, Fix gives 2, and 2 * 5 gives 10, so the scroll bar is moved to 10. Fix
        ' truncates toward zero, so a value that is already aligned would be unchanged.
        VScrollBar1.Value = Fix(Fix(VScrollBar1.Value / ImagesPerLine) * ImagesPerLine)
        ' Returns after snapping without loading images and with Timer2 still disabled. The grid
        ' is refreshed only by a later tick that finds an aligned value.
        Exit Sub
10:
        ' The wait cursor stays up through the reset loop and LoadImages and is replaced by the
        ' arrow only after LoadImages returns.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The aligned scroll value becomes the index of the first image shown in the grid, and
        ' LoadImages runs after this assignment.
        ImagesStart = VScrollBar1.Value

        ' Converts the absolute selected index into a slot position relative to the new first
        ' image. With ImageSelected 23 and ImagesStart 20 the result is 3. The result is negative
        ' when the selection lies above the view, and it may exceed the last visible slot when the
        ' selection lies below it.
        ausgewaehlt = ImageSelected - ImagesStart

        Dim AX As Integer
        ' Visits slot numbers 0 through 199, one for each of the picture boxes P0 to P199; only
        ' the branch matching the current AX changes anything on that pass.
        For AX = 0 To 199
            ' Stops once AX passes ImagesVisibleUntil, so only slots 0 to ImagesVisibleUntil are
            ' touched. With ImagesVisibleUntil 11, boxes P0 to P11 are reset and the loop leaves
            ' at AX 12; a negative value resets none, and any value of 199 or more resets all 200.
            If AX > ImagesVisibleUntil Then Exit For
            ' Setting the background to Transparent clears any color given to a slot earlier, so a
            ' box that was colored for the previous scroll position does not keep that color when
            ' new images are loaded into it.
            If AX = 0 Then P0.BackColor = System.Drawing.Color.Transparent
            If AX = 1 Then P1.BackColor = System.Drawing.Color.Transparent
            If AX = 2 Then P2.BackColor = System.Drawing.Color.Transparent
            If AX = 3 Then P3.BackColor = System.Drawing.Color.Transparent
            If AX = 4 Then P4.BackColor = System.Drawing.Color.Transparent
            If AX = 5 Then P5.BackColor = System.Drawing.Color.Transparent
            If AX = 6 Then P6.BackColor = System.Drawing.Color.Transparent
            If AX = 7 Then P7.BackColor = System.Drawing.Color.Transparent
            If AX = 8 Then P8.BackColor = System.Drawing.Color.Transparent
            If AX = 9 Then P9.BackColor = System.Drawing.Color.Transparent
            If AX = 10 Then P10.BackColor = System.Drawing.Color.Transparent
            If AX = 11 Then P11.BackColor = System.Drawing.Color.Transparent
            If AX = 12 Then P12.BackColor = System.Drawing.Color.Transparent
            If AX = 13 Then P13.BackColor = System.Drawing.Color.Transparent
            If AX = 14 Then P14.BackColor = System.Drawing.Color.Transparent
            If AX = 15 Then P15.BackColor = System.Drawing.Color.Transparent
            If AX = 16 Then P16.BackColor = System.Drawing.Color.Transparent
            If AX = 17 Then P17.BackColor = System.Drawing.Color.Transparent
            If AX = 18 Then P18.BackColor = System.Drawing.Color.Transparent
            If AX = 19 Then P19.BackColor = System.Drawing.Color.Transparent
            If AX = 20 Then P20.BackColor = System.Drawing.Color.Transparent
            If AX = 21 Then P21.BackColor = System.Drawing.Color.Transparent
            If AX = 22 Then P22.BackColor = System.Drawing.Color.Transparent
            If AX = 23 Then P23.BackColor = System.Drawing.Color.Transparent
            If AX = 24 Then P24.BackColor = System.Drawing.Color.Transparent
            If AX = 25 Then P25.BackColor = System.Drawing.Color.Transparent
            If AX = 26 Then P26.BackColor = System.Drawing.Color.Transparent
            If AX = 27 Then P27.BackColor = System.Drawing.Color.Transparent
            If AX = 28 Then P28.BackColor = System.Drawing.Color.Transparent
            If AX = 29 Then P29.BackColor = System.Drawing.Color.Transparent
            If AX = 30 Then P30.BackColor = System.Drawing.Color.Transparent
            If AX = 31 Then P31.BackColor = System.Drawing.Color.Transparent
            If AX = 32 Then P32.BackColor = System.Drawing.Color.Transparent
            If AX = 33 Then P33.BackColor = System.Drawing.Color.Transparent
            If AX = 34 Then P34.BackColor = System.Drawing.Color.Transparent
            If AX = 35 Then P35.BackColor = System.Drawing.Color.Transparent
            If AX = 36 Then P36.BackColor = System.Drawing.Color.Transparent
            If AX = 37 Then P37.BackColor = System.Drawing.Color.Transparent
            If AX = 38 Then P38.BackColor = System.Drawing.Color.Transparent
            If AX = 39 Then P39.BackColor = System.Drawing.Color.Transparent
            If AX = 40 Then P40.BackColor = System.Drawing.Color.Transparent
            If AX = 41 Then P41.BackColor = System.Drawing.Color.Transparent
            If AX = 42 Then P42.BackColor = System.Drawing.Color.Transparent
            If AX = 43 Then P43.BackColor = System.Drawing.Color.Transparent
            If AX = 44 Then P44.BackColor = System.Drawing.Color.Transparent
            If AX = 45 Then P45.BackColor = System.Drawing.Color.Transparent
            If AX = 46 Then P46.BackColor = System.Drawing.Color.Transparent
            If AX = 47 Then P47.BackColor = System.Drawing.Color.Transparent
            If AX = 48 Then P48.BackColor = System.Drawing.Color.Transparent
            If AX = 49 Then P49.BackColor = System.Drawing.Color.Transparent
            If AX = 50 Then P50.BackColor = System.Drawing.Color.Transparent
            If AX = 51 Then P51.BackColor = System.Drawing.Color.Transparent
            If AX = 52 Then P52.BackColor = System.Drawing.Color.Transparent
            If AX = 53 Then P53.BackColor = System.Drawing.Color.Transparent
            If AX = 54 Then P54.BackColor = System.Drawing.Color.Transparent
            If AX = 55 Then P55.BackColor = System.Drawing.Color.Transparent
            If AX = 56 Then P56.BackColor = System.Drawing.Color.Transparent
            If AX = 57 Then P57.BackColor = System.Drawing.Color.Transparent
            If AX = 58 Then P58.BackColor = System.Drawing.Color.Transparent
            If AX = 59 Then P59.BackColor = System.Drawing.Color.Transparent
            If AX = 60 Then P60.BackColor = System.Drawing.Color.Transparent
            If AX = 61 Then P61.BackColor = System.Drawing.Color.Transparent
            If AX = 62 Then P62.BackColor = System.Drawing.Color.Transparent
            If AX = 63 Then P63.BackColor = System.Drawing.Color.Transparent
            If AX = 64 Then P64.BackColor = System.Drawing.Color.Transparent
            If AX = 65 Then P65.BackColor = System.Drawing.Color.Transparent
            If AX = 66 Then P66.BackColor = System.Drawing.Color.Transparent
            If AX = 67 Then P67.BackColor = System.Drawing.Color.Transparent
            If AX = 68 Then P68.BackColor = System.Drawing.Color.Transparent
            If AX = 69 Then P69.BackColor = System.Drawing.Color.Transparent
            If AX = 70 Then P70.BackColor = System.Drawing.Color.Transparent
            If AX = 71 Then P71.BackColor = System.Drawing.Color.Transparent
            If AX = 72 Then P72.BackColor = System.Drawing.Color.Transparent
            If AX = 73 Then P73.BackColor = System.Drawing.Color.Transparent
            If AX = 74 Then P74.BackColor = System.Drawing.Color.Transparent
            If AX = 75 Then P75.BackColor = System.Drawing.Color.Transparent
            If AX = 76 Then P76.BackColor = System.Drawing.Color.Transparent
            If AX = 77 Then P77.BackColor = System.Drawing.Color.Transparent
            If AX = 78 Then P78.BackColor = System.Drawing.Color.Transparent
            If AX = 79 Then P79.BackColor = System.Drawing.Color.Transparent
            If AX = 80 Then P80.BackColor = System.Drawing.Color.Transparent
            If AX = 81 Then P81.BackColor = System.Drawing.Color.Transparent
            If AX = 82 Then P82.BackColor = System.Drawing.Color.Transparent
            If AX = 83 Then P83.BackColor = System.Drawing.Color.Transparent
            If AX = 84 Then P84.BackColor = System.Drawing.Color.Transparent
            If AX = 85 Then P85.BackColor = System.Drawing.Color.Transparent
            If AX = 86 Then P86.BackColor = System.Drawing.Color.Transparent
            If AX = 87 Then P87.BackColor = System.Drawing.Color.Transparent
            If AX = 88 Then P88.BackColor = System.Drawing.Color.Transparent
            If AX = 89 Then P89.BackColor = System.Drawing.Color.Transparent
            If AX = 90 Then P90.BackColor = System.Drawing.Color.Transparent
            If AX = 91 Then P91.BackColor = System.Drawing.Color.Transparent
            If AX = 92 Then P92.BackColor = System.Drawing.Color.Transparent
            If AX = 93 Then P93.BackColor = System.Drawing.Color.Transparent
            If AX = 94 Then P94.BackColor = System.Drawing.Color.Transparent
            If AX = 95 Then P95.BackColor = System.Drawing.Color.Transparent
            If AX = 96 Then P96.BackColor = System.Drawing.Color.Transparent
            If AX = 97 Then P97.BackColor = System.Drawing.Color.Transparent
            If AX = 98 Then P98.BackColor = System.Drawing.Color.Transparent
            If AX = 99 Then P99.BackColor = System.Drawing.Color.Transparent

            ' Slots 100 to 199 follow the same pattern as the first hundred; each box is reached
            ' only if ImagesVisibleUntil is at least its number.
            If AX = 100 Then P100.BackColor = System.Drawing.Color.Transparent
            If AX = 101 Then P101.BackColor = System.Drawing.Color.Transparent
            If AX = 102 Then P102.BackColor = System.Drawing.Color.Transparent
            If AX = 103 Then P103.BackColor = System.Drawing.Color.Transparent
            If AX = 104 Then P104.BackColor = System.Drawing.Color.Transparent
            If AX = 105 Then P105.BackColor = System.Drawing.Color.Transparent
            If AX = 106 Then P106.BackColor = System.Drawing.Color.Transparent
            If AX = 107 Then P107.BackColor = System.Drawing.Color.Transparent
            If AX = 108 Then P108.BackColor = System.Drawing.Color.Transparent
            If AX = 109 Then P109.BackColor = System.Drawing.Color.Transparent
            If AX = 110 Then P110.BackColor = System.Drawing.Color.Transparent
            If AX = 111 Then P111.BackColor = System.Drawing.Color.Transparent
            If AX = 112 Then P112.BackColor = System.Drawing.Color.Transparent
            If AX = 113 Then P113.BackColor = System.Drawing.Color.Transparent
            If AX = 114 Then P114.BackColor = System.Drawing.Color.Transparent
            If AX = 115 Then P115.BackColor = System.Drawing.Color.Transparent
            If AX = 116 Then P116.BackColor = System.Drawing.Color.Transparent
            If AX = 117 Then P117.BackColor = System.Drawing.Color.Transparent
            If AX = 118 Then P118.BackColor = System.Drawing.Color.Transparent
            If AX = 119 Then P119.BackColor = System.Drawing.Color.Transparent
            If AX = 120 Then P120.BackColor = System.Drawing.Color.Transparent
            If AX = 121 Then P121.BackColor = System.Drawing.Color.Transparent
            If AX = 122 Then P122.BackColor = System.Drawing.Color.Transparent
            If AX = 123 Then P123.BackColor = System.Drawing.Color.Transparent
            If AX = 124 Then P124.BackColor = System.Drawing.Color.Transparent
            If AX = 125 Then P125.BackColor = System.Drawing.Color.Transparent
            If AX = 126 Then P126.BackColor = System.Drawing.Color.Transparent
            If AX = 127 Then P127.BackColor = System.Drawing.Color.Transparent
            If AX = 128 Then P128.BackColor = System.Drawing.Color.Transparent
            If AX = 129 Then P129.BackColor = System.Drawing.Color.Transparent
            If AX = 130 Then P130.BackColor = System.Drawing.Color.Transparent
            If AX = 131 Then P131.BackColor = System.Drawing.Color.Transparent
            If AX = 132 Then P132.BackColor = System.Drawing.Color.Transparent
            If AX = 133 Then P133.BackColor = System.Drawing.Color.Transparent
            If AX = 134 Then P134.BackColor = System.Drawing.Color.Transparent
            If AX = 135 Then P135.BackColor = System.Drawing.Color.Transparent
            If AX = 136 Then P136.BackColor = System.Drawing.Color.Transparent
            If AX = 137 Then P137.BackColor = System.Drawing.Color.Transparent
            If AX = 138 Then P138.BackColor = System.Drawing.Color.Transparent
            If AX = 139 Then P139.BackColor = System.Drawing.Color.Transparent
            If AX = 140 Then P140.BackColor = System.Drawing.Color.Transparent
            If AX = 141 Then P141.BackColor = System.Drawing.Color.Transparent
            If AX = 142 Then P142.BackColor = System.Drawing.Color.Transparent
            If AX = 143 Then P143.BackColor = System.Drawing.Color.Transparent
            If AX = 144 Then P144.BackColor = System.Drawing.Color.Transparent
            If AX = 145 Then P145.BackColor = System.Drawing.Color.Transparent
            If AX = 146 Then P146.BackColor = System.Drawing.Color.Transparent
            If AX = 147 Then P147.BackColor = System.Drawing.Color.Transparent
            If AX = 148 Then P148.BackColor = System.Drawing.Color.Transparent
            If AX = 149 Then P149.BackColor = System.Drawing.Color.Transparent
            If AX = 150 Then P150.BackColor = System.Drawing.Color.Transparent
            If AX = 151 Then P151.BackColor = System.Drawing.Color.Transparent
            If AX = 152 Then P152.BackColor = System.Drawing.Color.Transparent
            If AX = 153 Then P153.BackColor = System.Drawing.Color.Transparent
            If AX = 154 Then P154.BackColor = System.Drawing.Color.Transparent
            If AX = 155 Then P155.BackColor = System.Drawing.Color.Transparent
            If AX = 156 Then P156.BackColor = System.Drawing.Color.Transparent
            If AX = 157 Then P157.BackColor = System.Drawing.Color.Transparent
            If AX = 158 Then P158.BackColor = System.Drawing.Color.Transparent
            If AX = 159 Then P159.BackColor = System.Drawing.Color.Transparent
            If AX = 160 Then P160.BackColor = System.Drawing.Color.Transparent
            If AX = 161 Then P161.BackColor = System.Drawing.Color.Transparent
            If AX = 162 Then P162.BackColor = System.Drawing.Color.Transparent
            If AX = 163 Then P163.BackColor = System.Drawing.Color.Transparent
            If AX = 164 Then P164.BackColor = System.Drawing.Color.Transparent
            If AX = 165 Then P165.BackColor = System.Drawing.Color.Transparent
            If AX = 166 Then P166.BackColor = System.Drawing.Color.Transparent
            If AX = 167 Then P167.BackColor = System.Drawing.Color.Transparent
            If AX = 168 Then P168.BackColor = System.Drawing.Color.Transparent
            If AX = 169 Then P169.BackColor = System.Drawing.Color.Transparent
            If AX = 170 Then P170.BackColor = System.Drawing.Color.Transparent
            If AX = 171 Then P171.BackColor = System.Drawing.Color.Transparent
            If AX = 172 Then P172.BackColor = System.Drawing.Color.Transparent
            If AX = 173 Then P173.BackColor = System.Drawing.Color.Transparent
            If AX = 174 Then P174.BackColor = System.Drawing.Color.Transparent
            If AX = 175 Then P175.BackColor = System.Drawing.Color.Transparent
            If AX = 176 Then P176.BackColor = System.Drawing.Color.Transparent
            If AX = 177 Then P177.BackColor = System.Drawing.Color.Transparent
            If AX = 178 Then P178.BackColor = System.Drawing.Color.Transparent
            If AX = 179 Then P179.BackColor = System.Drawing.Color.Transparent
            If AX = 180 Then P180.BackColor = System.Drawing.Color.Transparent
            If AX = 181 Then P181.BackColor = System.Drawing.Color.Transparent
            If AX = 182 Then P182.BackColor = System.Drawing.Color.Transparent
            If AX = 183 Then P183.BackColor = System.Drawing.Color.Transparent
            If AX = 184 Then P184.BackColor = System.Drawing.Color.Transparent
            If AX = 185 Then P185.BackColor = System.Drawing.Color.Transparent
            If AX = 186 Then P186.BackColor = System.Drawing.Color.Transparent
            If AX = 187 Then P187.BackColor = System.Drawing.Color.Transparent
            If AX = 188 Then P188.BackColor = System.Drawing.Color.Transparent
            If AX = 189 Then P189.BackColor = System.Drawing.Color.Transparent
            If AX = 190 Then P190.BackColor = System.Drawing.Color.Transparent
            If AX = 191 Then P191.BackColor = System.Drawing.Color.Transparent
            If AX = 192 Then P192.BackColor = System.Drawing.Color.Transparent
            If AX = 193 Then P193.BackColor = System.Drawing.Color.Transparent
            If AX = 194 Then P194.BackColor = System.Drawing.Color.Transparent
            If AX = 195 Then P195.BackColor = System.Drawing.Color.Transparent
            If AX = 196 Then P196.BackColor = System.Drawing.Color.Transparent
            If AX = 197 Then P197.BackColor = System.Drawing.Color.Transparent
            If AX = 198 Then P198.BackColor = System.Drawing.Color.Transparent
            If AX = 199 Then P199.BackColor = System.Drawing.Color.Transparent
        Next AX

        ' Runs only after ImagesStart, ausgewaehlt and the slot backgrounds have all been updated
        ' for the new position, so it sees the new first image and the reset backgrounds.
        LoadImages()

        ' Reached even if LoadImages raised an error, because of the resume-next handling set at
        ' the top of the method.
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        ' Shows the list again; this is the point where the list hidden at the start of the
        ' aligned path becomes visible.
        ListView1.Visible = True

        ' Processes pending window messages so the restored cursor, the visible list and the
        ' loaded images can be painted before the thumbnail call below begins.
        My.Application.DoEvents()

        ' Called last, after the grid has been loaded and the pending messages have been handled,
        ' so the work it starts follows the refreshed view.
        createThumbnailsInBackground()
        'is this too intense of an operation to do in the background? maybe not, since images were just loaded.....

    End Sub
End Class
