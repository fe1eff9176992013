' Repaints the selection state of up to 200 slot controls, P0 to P199, and updates Label1 with a
' count and total size of the chosen photos. SelectImages walks the on-screen slots in order, maps
' each slot to a file in Form4.Dateien through ImagesStart, and looks that file's path up in the
' Form4.Sammelkorb list. A slot whose file is in that list, and the slot whose index equals
' ausgewaehlt, get a dark highlight, and every other processed slot is made transparent. The
' status text is built once per call, on slot 0, from the Sammelkorb entries plus the file at
' ImageSelected, with sizes read from disk. The method relies on the form state ImagesStart,
' ImagesVisibleUntil, ImageSelected, ausgewaehlt and originalStatusString being set before it
' runs.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the colours of the visible slots in one pass from slot 0 upward, so it can be
    ''' called again at any time and each call reflects the current Sammelkorb contents and the
    ''' current ausgewaehlt and ImageSelected values. Slots after the point where the loop exits are
    ''' not touched and keep their previous BackColor.
    ''' </summary>
    Public Sub SelectImages()
        ' Any runtime error skips the failing statement and continues with the next one, so a
        ' missing file or a bad index does not stop the repaint. A failed step leaves its value
        ' unchanged: for example, a file whose length cannot be read adds nothing to fsize.
        On Error Resume Next
        ' Highlight colour shared by Sammelkorb-member slots and the ausgewaehlt slot: an opaque
        ' dark grey with a slight blue tint (red 72, green 72, blue 80).
        Dim rah As Color = Color.FromArgb(72, 72, 80)

        ' bi is a slot index on screen, not a file index, and the file it shows is Form4.Dateien
        ' item ImagesStart + bi. The bound 199 matches the last control, P199, named in each of
        ' the three chains below, so adding slots means extending the bound and all three chains
        ' together.
        For bi As Integer = 0 To 199
            ' The upper limit is inclusive. With ImagesVisibleUntil = 11, slots 0 to 11 are
            ' processed and the loop exits at bi = 12.
            If bi > ImagesVisibleUntil Then Exit For
            ' Stops when no file is left for the slot. With 50 files and ImagesStart = 40, only bi
            ' 0 to 9 pass, because at bi = 10 the test 10 >= 50 - 40 holds. If ImagesStart is at
            ' or past the end of Dateien, the loop exits at bi = 0 and even the label keeps its
            ' old text.
            If bi >= Form4.Dateien.Items.Count - ImagesStart Then Exit For

            ' Membership flag for this slot's file: 0 when absent and 1 when found in Sammelkorb.
            ' It decides between the highlight and the transparent colour below.
            Dim s As Object = 0
            ' Linear search comparing the ToString text of each Sammelkorb entry with this slot's
            ' Dateien entry, so both lists must hold paths in the same textual form to match.
            For i = 0 To Form4.Sammelkorb.Items.Count - 1
                If Form4.Sammelkorb.Items.Item(i).ToString = Form4.Dateien.Items.Item(ImagesStart + bi).ToString Then
                    ' The first hit ends the search, so duplicate paths in Sammelkorb do not
                    ' change the outcome for the slot.
                    s = 1
                    Exit For
                End If
            Next
            'Zähle aus welche angewählt sind
            Dim cci, cs As Integer
            ' cci marks whether the file at ImageSelected is already in Sammelkorb. Both cci and
            ' cs depend only on ImageSelected, not on bi, and are read only in the bi = 0 branch.
            cci = 0
            ' cs starts as the raw entry count, so a path listed twice in Sammelkorb is counted
            ' twice.
            cs = Form4.Sammelkorb.Items.Count
            For i = 0 To Form4.Sammelkorb.Items.Count - 1
                ' ImageSelected indexes Form4.Dateien directly, without adding ImagesStart, unlike
                ' the slot lookup above.
                If Form4.Sammelkorb.Items.Item(i).ToString = Form4.Dateien.Items.Item(ImageSelected).ToString Then  ' Item may have new image already but not yet selected. Therefore this would count up the file twice this is avoided as below
                    ' ImageSelected is already one of the counted entries, so cs must not grow.
                    cci = 1
                    Exit For
                End If
            Next

            ' Example: Sammelkorb holds 2 paths and the ImageSelected file is not one of them, so
            ' cci = 0 and cs becomes 3. Had it been one of them, cs would stay 2.
            If cci = 0 Then cs = cs + 1  ' if new image not in sammelkorb then increment cs to encounter double counting

            ' The status text is built only while handling slot 0, so it runs once per call. It
            ' still depends on the loop reaching bi = 0, which the two exit tests above can
            ' prevent.
            If bi = 0 Then

                ' cs is at least 1, because an empty Sammelkorb leaves cci at 0 and raises cs to
                ' 1. At exactly 1 the selection is just a single file, and the label falls back to
                ' the original text instead of showing a count.
                If cs > 1 Then

                    Dim lang As String

                    ' Total bytes over the same set counted in cs: the ImageSelected file when it
                    ' is not in Sammelkorb, plus every Sammelkorb entry. A Long holds sums far
                    ' beyond the range of an Integer.
                    Dim fsize As Long = 0
                    ' Mirrors the cs + 1 above, so the size covers exactly the files the count
                    ' covers.
                    If cci = 0 Then
                        ' The length is read from disk at paint time. If the path cannot be
                        ' resolved or the file is gone, On Error Resume Next skips the addition
                        ' and the total comes out smaller.
                        Dim f As New System.IO.FileInfo(Form4.Dateien.Items.Item(ImageSelected).ToString)
                        ' fsize starts at 0, so after this step it holds just the ImageSelected
                        ' file's length, or stays 0 if the lookup failed.
                        fsize = fsize + f.Length
                    End If

                    ' Every Sammelkorb entry is looked up on disk on each call, so the number of
                    ' file-system queries per repaint grows with the size of the list.
                    For iimg As Integer = 0 To Form4.Sammelkorb.Items.Count - 1
                        Dim g As New System.IO.FileInfo(Form4.Sammelkorb.Items(iimg).ToString)
                        ' A duplicate path adds its size once per entry, matching how cs counted
                        ' it.
                        fsize = fsize + g.Length
                    Next

                    ' Form4.lang.Text equal to "1" selects the English wording, and any other text
                    ' gives German.
                    If Form4.lang.Text = "1" Then
                        ' Megabytes are bytes divided by 1,048,576, shown with at most two
                        ' decimals and no trailing zeros. For example, 3 files totalling 5,767,168
                        ' bytes give "3 photos selected, 5.5 MB approx.", and 5,242,880 bytes
                        ' shows as "5". The decimal separator follows the current culture.
                        lang = cs.ToString & " photos selected, " + Format(fsize / (1024 * 1024), "0.##") & " MB approx."
                    Else
                        ' German wording carrying the same count and size figures; only the text
                        ' around them differs.
                        lang = cs.ToString & " Fotos ausgewählt, " + Format(fsize / (1024 * 1024), "0.##") & " MB insgesamt."
                    End If

                    ' Label1 shows the chosen-language text here and originalStatusString in the
                    ' other branch, so both states share one control.
                    Me.Label1.Text = lang

                Else

                    ' Restores originalStatusString, so when the selection drops from several
                    ' files back to one, the count text is replaced.
                    Me.Label1.Text = originalStatusString

                End If

            End If

            ' The highlight chain and the transparent chain below each cover slots 0 to 199, so
            ' every processed slot gets one of the two colours before the ausgewaehlt check.
            If s = 1 Then
                ' Only the test whose number equals bi fires, mapping the slot index to its named
                ' control. A slot whose file is in Sammelkorb is drawn with the dark highlight.
                If bi = 0 Then P0.BackColor = rah
                If bi = 1 Then P1.BackColor = rah
                If bi = 2 Then P2.BackColor = rah
                If bi = 3 Then P3.BackColor = rah
                If bi = 4 Then P4.BackColor = rah
                If bi = 5 Then P5.BackColor = rah
                If bi = 6 Then P6.BackColor = rah
                If bi = 7 Then P7.BackColor = rah
                If bi = 8 Then P8.BackColor = rah
                If bi = 9 Then P9.BackColor = rah
                ' Example: with ImagesVisibleUntil = 9, P10 is never coloured in a call, because
                ' the loop exits at bi = 10 before any colour is set for it.
                If bi = 10 Then P10.BackColor = rah
                If bi = 11 Then P11.BackColor = rah
                If bi = 12 Then P12.BackColor = rah
                If bi = 13 Then P13.BackColor = rah
                If bi = 14 Then P14.BackColor = rah
                If bi = 15 Then P15.BackColor = rah
                If bi = 16 Then P16.BackColor = rah
                If bi = 17 Then P17.BackColor = rah
                If bi = 18 Then P18.BackColor = rah
                If bi = 19 Then P19.BackColor = rah
                If bi = 20 Then P20.BackColor = rah
                If bi = 21 Then P21.BackColor = rah
                If bi = 22 Then P22.BackColor = rah
                If bi = 23 Then P23.BackColor = rah
                If bi = 24 Then P24.BackColor = rah
                If bi = 25 Then P25.BackColor = rah
                If bi = 26 Then P26.BackColor = rah
                If bi = 27 Then P27.BackColor = rah
                If bi = 28 Then P28.BackColor = rah
                If bi = 29 Then P29.BackColor = rah
                If bi = 30 Then P30.BackColor = rah
                If bi = 31 Then P31.BackColor = rah
                If bi = 32 Then P32.BackColor = rah
                If bi = 33 Then P33.BackColor = rah
                If bi = 34 Then P34.BackColor = rah
                If bi = 35 Then P35.BackColor = rah
                If bi = 36 Then P36.BackColor = rah
                If bi = 37 Then P37.BackColor = rah
                If bi = 38 Then P38.BackColor = rah
                If bi = 39 Then P39.BackColor = rah
                If bi = 40 Then P40.BackColor = rah
                If bi = 41 Then P41.BackColor = rah
                If bi = 42 Then P42.BackColor = rah
                If bi = 43 Then P43.BackColor = rah
                If bi = 44 Then P44.BackColor = rah
                If bi = 45 Then P45.BackColor = rah
                If bi = 46 Then P46.BackColor = rah
                If bi = 47 Then P47.BackColor = rah
                If bi = 48 Then P48.BackColor = rah
                If bi = 49 Then P49.BackColor = rah
                ' Example: with ImagesStart = 200, slot 50 stands for Dateien item 250, and P50
                ' turns dark only if that path is in Sammelkorb.
                If bi = 50 Then P50.BackColor = rah
                If bi = 51 Then P51.BackColor = rah
                If bi = 52 Then P52.BackColor = rah
                If bi = 53 Then P53.BackColor = rah
                If bi = 54 Then P54.BackColor = rah
                If bi = 55 Then P55.BackColor = rah
                If bi = 56 Then P56.BackColor = rah
                If bi = 57 Then P57.BackColor = rah
                If bi = 58 Then P58.BackColor = rah
                If bi = 59 Then P59.BackColor = rah
                If bi = 60 Then P60.BackColor = rah
                If bi = 61 Then P61.BackColor = rah
                If bi = 62 Then P62.BackColor = rah
                If bi = 63 Then P63.BackColor = rah
                If bi = 64 Then P64.BackColor = rah
                If bi = 65 Then P65.BackColor = rah
                If bi = 66 Then P66.BackColor = rah
                If bi = 67 Then P67.BackColor = rah
                If bi = 68 Then P68.BackColor = rah
                If bi = 69 Then P69.BackColor = rah
                If bi = 70 Then P70.BackColor = rah
                If bi = 71 Then P71.BackColor = rah
                If bi = 72 Then P72.BackColor = rah
                If bi = 73 Then P73.BackColor = rah
                If bi = 74 Then P74.BackColor = rah
                If bi = 75 Then P75.BackColor = rah
                If bi = 76 Then P76.BackColor = rah
                If bi = 77 Then P77.BackColor = rah
                If bi = 78 Then P78.BackColor = rah
                If bi = 79 Then P79.BackColor = rah
                If bi = 80 Then P80.BackColor = rah
                If bi = 81 Then P81.BackColor = rah
                If bi = 82 Then P82.BackColor = rah
                If bi = 83 Then P83.BackColor = rah
                If bi = 84 Then P84.BackColor = rah
                If bi = 85 Then P85.BackColor = rah
                If bi = 86 Then P86.BackColor = rah
                If bi = 87 Then P87.BackColor = rah
                If bi = 88 Then P88.BackColor = rah
                If bi = 89 Then P89.BackColor = rah
                If bi = 90 Then P90.BackColor = rah
                If bi = 91 Then P91.BackColor = rah
                If bi = 92 Then P92.BackColor = rah
                If bi = 93 Then P93.BackColor = rah
                If bi = 94 Then P94.BackColor = rah
                If bi = 95 Then P95.BackColor = rah
                If bi = 96 Then P96.BackColor = rah
                If bi = 97 Then P97.BackColor = rah
                If bi = 98 Then P98.BackColor = rah
                If bi = 99 Then P99.BackColor = rah
                ' Each control from P0 to P199 appears once here, once in the transparent chain
                ' and once in the ausgewaehlt chain, so renaming or removing a control means
                ' changing all three.
                If bi = 100 Then P100.BackColor = rah
                If bi = 101 Then P101.BackColor = rah
                If bi = 102 Then P102.BackColor = rah
                If bi = 103 Then P103.BackColor = rah
                If bi = 104 Then P104.BackColor = rah
                If bi = 105 Then P105.BackColor = rah
                If bi = 106 Then P106.BackColor = rah
                If bi = 107 Then P107.BackColor = rah
                If bi = 108 Then P108.BackColor = rah
                If bi = 109 Then P109.BackColor = rah
                If bi = 110 Then P110.BackColor = rah
                If bi = 111 Then P111.BackColor = rah
                If bi = 112 Then P112.BackColor = rah
                If bi = 113 Then P113.BackColor = rah
                If bi = 114 Then P114.BackColor = rah
                If bi = 115 Then P115.BackColor = rah
                If bi = 116 Then P116.BackColor = rah
                If bi = 117 Then P117.BackColor = rah
                If bi = 118 Then P118.BackColor = rah
                If bi = 119 Then P119.BackColor = rah
                If bi = 120 Then P120.BackColor = rah
                If bi = 121 Then P121.BackColor = rah
                If bi = 122 Then P122.BackColor = rah
                If bi = 123 Then P123.BackColor = rah
                If bi = 124 Then P124.BackColor = rah
                If bi = 125 Then P125.BackColor = rah
                If bi = 126 Then P126.BackColor = rah
                If bi = 127 Then P127.BackColor = rah
                If bi = 128 Then P128.BackColor = rah
                If bi = 129 Then P129.BackColor = rah
                If bi = 130 Then P130.BackColor = rah
                If bi = 131 Then P131.BackColor = rah
                If bi = 132 Then P132.BackColor = rah
                If bi = 133 Then P133.BackColor = rah
                If bi = 134 Then P134.BackColor = rah
                If bi = 135 Then P135.BackColor = rah
                If bi = 136 Then P136.BackColor = rah
                If bi = 137 Then P137.BackColor = rah
                If bi = 138 Then P138.BackColor = rah
                If bi = 139 Then P139.BackColor = rah
                If bi = 140 Then P140.BackColor = rah
                If bi = 141 Then P141.BackColor = rah
                If bi = 142 Then P142.BackColor = rah
                If bi = 143 Then P143.BackColor = rah
                If bi = 144 Then P144.BackColor = rah
                If bi = 145 Then P145.BackColor = rah
                If bi = 146 Then P146.BackColor = rah
                If bi = 147 Then P147.BackColor = rah
                If bi = 148 Then P148.BackColor = rah
                If bi = 149 Then P149.BackColor = rah
                ' Slots this far down are reached only when ImagesVisibleUntil is at least 150 and
                ' Dateien holds at least ImagesStart + 151 items.
                If bi = 150 Then P150.BackColor = rah
                If bi = 151 Then P151.BackColor = rah
                If bi = 152 Then P152.BackColor = rah
                If bi = 153 Then P153.BackColor = rah
                If bi = 154 Then P154.BackColor = rah
                If bi = 155 Then P155.BackColor = rah
                If bi = 156 Then P156.BackColor = rah
                If bi = 157 Then P157.BackColor = rah
                If bi = 158 Then P158.BackColor = rah
                If bi = 159 Then P159.BackColor = rah
                If bi = 160 Then P160.BackColor = rah
                If bi = 161 Then P161.BackColor = rah
                If bi = 162 Then P162.BackColor = rah
                If bi = 163 Then P163.BackColor = rah
                If bi = 164 Then P164.BackColor = rah
                If bi = 165 Then P165.BackColor = rah
                If bi = 166 Then P166.BackColor = rah
                If bi = 167 Then P167.BackColor = rah
                If bi = 168 Then P168.BackColor = rah
                If bi = 169 Then P169.BackColor = rah
                If bi = 170 Then P170.BackColor = rah
                If bi = 171 Then P171.BackColor = rah
                If bi = 172 Then P172.BackColor = rah
                If bi = 173 Then P173.BackColor = rah
                If bi = 174 Then P174.BackColor = rah
                If bi = 175 Then P175.BackColor = rah
                If bi = 176 Then P176.BackColor = rah
                If bi = 177 Then P177.BackColor = rah
                If bi = 178 Then P178.BackColor = rah
                If bi = 179 Then P179.BackColor = rah
                If bi = 180 Then P180.BackColor = rah
                If bi = 181 Then P181.BackColor = rah
                If bi = 182 Then P182.BackColor = rah
                If bi = 183 Then P183.BackColor = rah
                If bi = 184 Then P184.BackColor = rah
                If bi = 185 Then P185.BackColor = rah
                If bi = 186 Then P186.BackColor = rah
                If bi = 187 Then P187.BackColor = rah
                If bi = 188 Then P188.BackColor = rah
                If bi = 189 Then P189.BackColor = rah
                If bi = 190 Then P190.BackColor = rah
                If bi = 191 Then P191.BackColor = rah
                If bi = 192 Then P192.BackColor = rah
                If bi = 193 Then P193.BackColor = rah
                If bi = 194 Then P194.BackColor = rah
                If bi = 195 Then P195.BackColor = rah
                If bi = 196 Then P196.BackColor = rah
                If bi = 197 Then P197.BackColor = rah
                If bi = 198 Then P198.BackColor = rah
                ' Slot 199 is the highest bi the loop reaches, so no higher slot index needs an
                ' entry.
                If bi = 199 Then P199.BackColor = rah
            Else
                ' Files not in Sammelkorb clear their slot to Transparent. This also removes a
                ' highlight left from an earlier call after a file has been taken out of
                ' Sammelkorb or the view has moved to other files.
                If bi = 0 Then P0.BackColor = Color.Transparent
                If bi = 1 Then P1.BackColor = Color.Transparent
                If bi = 2 Then P2.BackColor = Color.Transparent
                If bi = 3 Then P3.BackColor = Color.Transparent
                If bi = 4 Then P4.BackColor = Color.Transparent
                If bi = 5 Then P5.BackColor = Color.Transparent
                If bi = 6 Then P6.BackColor = Color.Transparent
                If bi = 7 Then P7.BackColor = Color.Transparent
                If bi = 8 Then P8.BackColor = Color.Transparent
                If bi = 9 Then P9.BackColor = Color.Transparent
                ' Example: with 45 files and ImagesStart = 40, only bi 0 to 4 run, so P10 is not
                ' cleared and keeps whatever colour it had before.
                If bi = 10 Then P10.BackColor = Color.Transparent
                If bi = 11 Then P11.BackColor = Color.Transparent
                If bi = 12 Then P12.BackColor = Color.Transparent
                If bi = 13 Then P13.BackColor = Color.Transparent
                If bi = 14 Then P14.BackColor = Color.Transparent
                If bi = 15 Then P15.BackColor = Color.Transparent
                If bi = 16 Then P16.BackColor = Color.Transparent
                If bi = 17 Then P17.BackColor = Color.Transparent
                If bi = 18 Then P18.BackColor = Color.Transparent
                If bi = 19 Then P19.BackColor = Color.Transparent
                If bi = 20 Then P20.BackColor = Color.Transparent
                If bi = 21 Then P21.BackColor = Color.Transparent
                If bi = 22 Then P22.BackColor = Color.Transparent
                If bi = 23 Then P23.BackColor = Color.Transparent
                If bi = 24 Then P24.BackColor = Color.Transparent
                If bi = 25 Then P25.BackColor = Color.Transparent
                If bi = 26 Then P26.BackColor = Color.Transparent
                If bi = 27 Then P27.BackColor = Color.Transparent
                If bi = 28 Then P28.BackColor = Color.Transparent
                If bi = 29 Then P29.BackColor = Color.Transparent
                If bi = 30 Then P30.BackColor = Color.Transparent
                If bi = 31 Then P31.BackColor = Color.Transparent
                If bi = 32 Then P32.BackColor = Color.Transparent
                If bi = 33 Then P33.BackColor = Color.Transparent
                If bi = 34 Then P34.BackColor = Color.Transparent
                If bi = 35 Then P35.BackColor = Color.Transparent
                If bi = 36 Then P36.BackColor = Color.Transparent
                If bi = 37 Then P37.BackColor = Color.Transparent
                If bi = 38 Then P38.BackColor = Color.Transparent
                If bi = 39 Then P39.BackColor = Color.Transparent
                If bi = 40 Then P40.BackColor = Color.Transparent
                If bi = 41 Then P41.BackColor = Color.Transparent
                If bi = 42 Then P42.BackColor = Color.Transparent
                If bi = 43 Then P43.BackColor = Color.Transparent
                If bi = 44 Then P44.BackColor = Color.Transparent
                If bi = 45 Then P45.BackColor = Color.Transparent
                If bi = 46 Then P46.BackColor = Color.Transparent
                If bi = 47 Then P47.BackColor = Color.Transparent
                If bi = 48 Then P48.BackColor = Color.Transparent
                If bi = 49 Then P49.BackColor = Color.Transparent
                ' Example: with an empty Sammelkorb, s stays 0 for every slot, so every processed
                ' slot lands in this chain and becomes transparent, apart from the ausgewaehlt
                ' slot restored below.
                If bi = 50 Then P50.BackColor = Color.Transparent
                If bi = 51 Then P51.BackColor = Color.Transparent
                If bi = 52 Then P52.BackColor = Color.Transparent
                If bi = 53 Then P53.BackColor = Color.Transparent
                If bi = 54 Then P54.BackColor = Color.Transparent
                If bi = 55 Then P55.BackColor = Color.Transparent
                If bi = 56 Then P56.BackColor = Color.Transparent
                If bi = 57 Then P57.BackColor = Color.Transparent
                If bi = 58 Then P58.BackColor = Color.Transparent
                If bi = 59 Then P59.BackColor = Color.Transparent
                If bi = 60 Then P60.BackColor = Color.Transparent
                If bi = 61 Then P61.BackColor = Color.Transparent
                If bi = 62 Then P62.BackColor = Color.Transparent
                If bi = 63 Then P63.BackColor = Color.Transparent
                If bi = 64 Then P64.BackColor = Color.Transparent
                If bi = 65 Then P65.BackColor = Color.Transparent
                If bi = 66 Then P66.BackColor = Color.Transparent
                If bi = 67 Then P67.BackColor = Color.Transparent
                If bi = 68 Then P68.BackColor = Color.Transparent
                If bi = 69 Then P69.BackColor = Color.Transparent
                If bi = 70 Then P70.BackColor = Color.Transparent
                If bi = 71 Then P71.BackColor = Color.Transparent
                If bi = 72 Then P72.BackColor = Color.Transparent
                If bi = 73 Then P73.BackColor = Color.Transparent
                If bi = 74 Then P74.BackColor = Color.Transparent
                If bi = 75 Then P75.BackColor = Color.Transparent
                If bi = 76 Then P76.BackColor = Color.Transparent
                If bi = 77 Then P77.BackColor = Color.Transparent
                If bi = 78 Then P78.BackColor = Color.Transparent
                If bi = 79 Then P79.BackColor = Color.Transparent
                If bi = 80 Then P80.BackColor = Color.Transparent
                If bi = 81 Then P81.BackColor = Color.Transparent
                If bi = 82 Then P82.BackColor = Color.Transparent
                If bi = 83 Then P83.BackColor = Color.Transparent
                If bi = 84 Then P84.BackColor = Color.Transparent
                If bi = 85 Then P85.BackColor = Color.Transparent
                If bi = 86 Then P86.BackColor = Color.Transparent
                If bi = 87 Then P87.BackColor = Color.Transparent
                If bi = 88 Then P88.BackColor = Color.Transparent
                If bi = 89 Then P89.BackColor = Color.Transparent
                If bi = 90 Then P90.BackColor = Color.Transparent
                If bi = 91 Then P91.BackColor = Color.Transparent
                If bi = 92 Then P92.BackColor = Color.Transparent
                If bi = 93 Then P93.BackColor = Color.Transparent
                If bi = 94 Then P94.BackColor = Color.Transparent
                If bi = 95 Then P95.BackColor = Color.Transparent
                If bi = 96 Then P96.BackColor = Color.Transparent
                If bi = 97 Then P97.BackColor = Color.Transparent
                If bi = 98 Then P98.BackColor = Color.Transparent
                If bi = 99 Then P99.BackColor = Color.Transparent
                ' A Transparent BackColor lets the parent's background show through the slot,
                ' which is how a slot that is not chosen is drawn.
                If bi = 100 Then P100.BackColor = Color.Transparent
                If bi = 101 Then P101.BackColor = Color.Transparent
                If bi = 102 Then P102.BackColor = Color.Transparent
                If bi = 103 Then P103.BackColor = Color.Transparent
                If bi = 104 Then P104.BackColor = Color.Transparent
                If bi = 105 Then P105.BackColor = Color.Transparent
                If bi = 106 Then P106.BackColor = Color.Transparent
                If bi = 107 Then P107.BackColor = Color.Transparent
                If bi = 108 Then P108.BackColor = Color.Transparent
                If bi = 109 Then P109.BackColor = Color.Transparent
                If bi = 110 Then P110.BackColor = Color.Transparent
                If bi = 111 Then P111.BackColor = Color.Transparent
                If bi = 112 Then P112.BackColor = Color.Transparent
                If bi = 113 Then P113.BackColor = Color.Transparent
                If bi = 114 Then P114.BackColor = Color.Transparent
                If bi = 115 Then P115.BackColor = Color.Transparent
                If bi = 116 Then P116.BackColor = Color.Transparent
                If bi = 117 Then P117.BackColor = Color.Transparent
                If bi = 118 Then P118.BackColor = Color.Transparent
                If bi = 119 Then P119.BackColor = Color.Transparent
                If bi = 120 Then P120.BackColor = Color.Transparent
                If bi = 121 Then P121.BackColor = Color.Transparent
                If bi = 122 Then P122.BackColor = Color.Transparent
                If bi = 123 Then P123.BackColor = Color.Transparent
                If bi = 124 Then P124.BackColor = Color.Transparent
                If bi = 125 Then P125.BackColor = Color.Transparent
                If bi = 126 Then P126.BackColor = Color.Transparent
                If bi = 127 Then P127.BackColor = Color.Transparent
                If bi = 128 Then P128.BackColor = Color.Transparent
                If bi = 129 Then P129.BackColor = Color.Transparent
                If bi = 130 Then P130.BackColor = Color.Transparent
                If bi = 131 Then P131.BackColor = Color.Transparent
                If bi = 132 Then P132.BackColor = Color.Transparent
                If bi = 133 Then P133.BackColor = Color.Transparent
                If bi = 134 Then P134.BackColor = Color.Transparent
                If bi = 135 Then P135.BackColor = Color.Transparent
                If bi = 136 Then P136.BackColor = Color.Transparent
                If bi = 137 Then P137.BackColor = Color.Transparent
                If bi = 138 Then P138.BackColor = Color.Transparent
                If bi = 139 Then P139.BackColor = Color.Transparent
                If bi = 140 Then P140.BackColor = Color.Transparent
                If bi = 141 Then P141.BackColor = Color.Transparent
                If bi = 142 Then P142.BackColor = Color.Transparent
                If bi = 143 Then P143.BackColor = Color.Transparent
                If bi = 144 Then P144.BackColor = Color.Transparent
                If bi = 145 Then P145.BackColor = Color.Transparent
                If bi = 146 Then P146.BackColor = Color.Transparent
                If bi = 147 Then P147.BackColor = Color.Transparent
                If bi = 148 Then P148.BackColor = Color.Transparent
                If bi = 149 Then P149.BackColor = Color.Transparent
                ' Only slots up to the exit point are cleared. A slot beyond the last file, left
                ' over from a longer earlier view, keeps its old colour.
                If bi = 150 Then P150.BackColor = Color.Transparent
                If bi = 151 Then P151.BackColor = Color.Transparent
                If bi = 152 Then P152.BackColor = Color.Transparent
                If bi = 153 Then P153.BackColor = Color.Transparent
                If bi = 154 Then P154.BackColor = Color.Transparent
                If bi = 155 Then P155.BackColor = Color.Transparent
                If bi = 156 Then P156.BackColor = Color.Transparent
                If bi = 157 Then P157.BackColor = Color.Transparent
                If bi = 158 Then P158.BackColor = Color.Transparent
                If bi = 159 Then P159.BackColor = Color.Transparent
                If bi = 160 Then P160.BackColor = Color.Transparent
                If bi = 161 Then P161.BackColor = Color.Transparent
                If bi = 162 Then P162.BackColor = Color.Transparent
                If bi = 163 Then P163.BackColor = Color.Transparent
                If bi = 164 Then P164.BackColor = Color.Transparent
                If bi = 165 Then P165.BackColor = Color.Transparent
                If bi = 166 Then P166.BackColor = Color.Transparent
                If bi = 167 Then P167.BackColor = Color.Transparent
                If bi = 168 Then P168.BackColor = Color.Transparent
                If bi = 169 Then P169.BackColor = Color.Transparent
                If bi = 170 Then P170.BackColor = Color.Transparent
                If bi = 171 Then P171.BackColor = Color.Transparent
                If bi = 172 Then P172.BackColor = Color.Transparent
                If bi = 173 Then P173.BackColor = Color.Transparent
                If bi = 174 Then P174.BackColor = Color.Transparent
                If bi = 175 Then P175.BackColor = Color.Transparent
                If bi = 176 Then P176.BackColor = Color.Transparent
                If bi = 177 Then P177.BackColor = Color.Transparent
                If bi = 178 Then P178.BackColor = Color.Transparent
                If bi = 179 Then P179.BackColor = Color.Transparent
                If bi = 180 Then P180.BackColor = Color.Transparent
                If bi = 181 Then P181.BackColor = Color.Transparent
                If bi = 182 Then P182.BackColor = Color.Transparent
                If bi = 183 Then P183.BackColor = Color.Transparent
                If bi = 184 Then P184.BackColor = Color.Transparent
                If bi = 185 Then P185.BackColor = Color.Transparent
                If bi = 186 Then P186.BackColor = Color.Transparent
                If bi = 187 Then P187.BackColor = Color.Transparent
                If bi = 188 Then P188.BackColor = Color.Transparent
                If bi = 189 Then P189.BackColor = Color.Transparent
                If bi = 190 Then P190.BackColor = Color.Transparent
                If bi = 191 Then P191.BackColor = Color.Transparent
                If bi = 192 Then P192.BackColor = Color.Transparent
                If bi = 193 Then P193.BackColor = Color.Transparent
                If bi = 194 Then P194.BackColor = Color.Transparent
                If bi = 195 Then P195.BackColor = Color.Transparent
                If bi = 196 Then P196.BackColor = Color.Transparent
                If bi = 197 Then P197.BackColor = Color.Transparent
                If bi = 198 Then P198.BackColor = Color.Transparent
                ' After this chain, every processed slot has a colour set from Sammelkorb
                ' membership alone.
                If bi = 199 Then P199.BackColor = Color.Transparent

            End If

            ' ausgewaehlt is compared with the on-screen slot index bi, not with a Dateien index.
            ' This check runs after the membership chains so its highlight overrides a Transparent
            ' set just above; in the reverse order, a non-member slot would lose its highlight.
            If bi = ausgewaehlt Then
                ' Inside this block ausgewaehlt equals bi, so this chain picks the same control
                ' the membership chains picked. Example: ausgewaehlt = 0 with s = 0 sets P0 to
                ' Transparent and then back to the highlight within one iteration.
                If ausgewaehlt = 0 Then P0.BackColor = rah
                If ausgewaehlt = 1 Then P1.BackColor = rah
                If ausgewaehlt = 2 Then P2.BackColor = rah
                If ausgewaehlt = 3 Then P3.BackColor = rah
                If ausgewaehlt = 4 Then P4.BackColor = rah
                If ausgewaehlt = 5 Then P5.BackColor = rah
                If ausgewaehlt = 6 Then P6.BackColor = rah
                If ausgewaehlt = 7 Then P7.BackColor = rah
                If ausgewaehlt = 8 Then P8.BackColor = rah
                If ausgewaehlt = 9 Then P9.BackColor = rah
                ' Example: with ausgewaehlt = 10 and ImagesVisibleUntil = 20, P10 first gets its
                ' membership colour and then the highlight here, in the same pass.
                If ausgewaehlt = 10 Then P10.BackColor = rah
                If ausgewaehlt = 11 Then P11.BackColor = rah
                If ausgewaehlt = 12 Then P12.BackColor = rah
                If ausgewaehlt = 13 Then P13.BackColor = rah
                If ausgewaehlt = 14 Then P14.BackColor = rah
                If ausgewaehlt = 15 Then P15.BackColor = rah
                If ausgewaehlt = 16 Then P16.BackColor = rah
                If ausgewaehlt = 17 Then P17.BackColor = rah
                If ausgewaehlt = 18 Then P18.BackColor = rah
                If ausgewaehlt = 19 Then P19.BackColor = rah
                If ausgewaehlt = 20 Then P20.BackColor = rah
                If ausgewaehlt = 21 Then P21.BackColor = rah
                If ausgewaehlt = 22 Then P22.BackColor = rah
                If ausgewaehlt = 23 Then P23.BackColor = rah
                If ausgewaehlt = 24 Then P24.BackColor = rah
                If ausgewaehlt = 25 Then P25.BackColor = rah
                If ausgewaehlt = 26 Then P26.BackColor = rah
                If ausgewaehlt = 27 Then P27.BackColor = rah
                If ausgewaehlt = 28 Then P28.BackColor = rah
                If ausgewaehlt = 29 Then P29.BackColor = rah
                If ausgewaehlt = 30 Then P30.BackColor = rah
                If ausgewaehlt = 31 Then P31.BackColor = rah
                If ausgewaehlt = 32 Then P32.BackColor = rah
                If ausgewaehlt = 33 Then P33.BackColor = rah
                If ausgewaehlt = 34 Then P34.BackColor = rah
                If ausgewaehlt = 35 Then P35.BackColor = rah
                If ausgewaehlt = 36 Then P36.BackColor = rah
                If ausgewaehlt = 37 Then P37.BackColor = rah
                If ausgewaehlt = 38 Then P38.BackColor = rah
                If ausgewaehlt = 39 Then P39.BackColor = rah
                If ausgewaehlt = 40 Then P40.BackColor = rah
                If ausgewaehlt = 41 Then P41.BackColor = rah
                If ausgewaehlt = 42 Then P42.BackColor = rah
                If ausgewaehlt = 43 Then P43.BackColor = rah
                If ausgewaehlt = 44 Then P44.BackColor = rah
                If ausgewaehlt = 45 Then P45.BackColor = rah
                If ausgewaehlt = 46 Then P46.BackColor = rah
                If ausgewaehlt = 47 Then P47.BackColor = rah
                If ausgewaehlt = 48 Then P48.BackColor = rah
                If ausgewaehlt = 49 Then P49.BackColor = rah
                ' Example: with ausgewaehlt = 50 and ImagesStart = 100, slot 50 shows Dateien item
                ' 150 and stays dark even when that path is absent from Sammelkorb.
                If ausgewaehlt = 50 Then P50.BackColor = rah
                If ausgewaehlt = 51 Then P51.BackColor = rah
                If ausgewaehlt = 52 Then P52.BackColor = rah
                If ausgewaehlt = 53 Then P53.BackColor = rah
                If ausgewaehlt = 54 Then P54.BackColor = rah
                If ausgewaehlt = 55 Then P55.BackColor = rah
                If ausgewaehlt = 56 Then P56.BackColor = rah
                If ausgewaehlt = 57 Then P57.BackColor = rah
                If ausgewaehlt = 58 Then P58.BackColor = rah
                If ausgewaehlt = 59 Then P59.BackColor = rah
                If ausgewaehlt = 60 Then P60.BackColor = rah
                If ausgewaehlt = 61 Then P61.BackColor = rah
                If ausgewaehlt = 62 Then P62.BackColor = rah
                If ausgewaehlt = 63 Then P63.BackColor = rah
                If ausgewaehlt = 64 Then P64.BackColor = rah
                If ausgewaehlt = 65 Then P65.BackColor = rah
                If ausgewaehlt = 66 Then P66.BackColor = rah
                If ausgewaehlt = 67 Then P67.BackColor = rah
                If ausgewaehlt = 68 Then P68.BackColor = rah
                If ausgewaehlt = 69 Then P69.BackColor = rah
                If ausgewaehlt = 70 Then P70.BackColor = rah
                If ausgewaehlt = 71 Then P71.BackColor = rah
                If ausgewaehlt = 72 Then P72.BackColor = rah
                If ausgewaehlt = 73 Then P73.BackColor = rah
                If ausgewaehlt = 74 Then P74.BackColor = rah
                If ausgewaehlt = 75 Then P75.BackColor = rah
                If ausgewaehlt = 76 Then P76.BackColor = rah
                If ausgewaehlt = 77 Then P77.BackColor = rah
                If ausgewaehlt = 78 Then P78.BackColor = rah
                If ausgewaehlt = 79 Then P79.BackColor = rah
                If ausgewaehlt = 80 Then P80.BackColor = rah
                If ausgewaehlt = 81 Then P81.BackColor = rah
                If ausgewaehlt = 82 Then P82.BackColor = rah
                If ausgewaehlt = 83 Then P83.BackColor = rah
                If ausgewaehlt = 84 Then P84.BackColor = rah
                If ausgewaehlt = 85 Then P85.BackColor = rah
                If ausgewaehlt = 86 Then P86.BackColor = rah
                If ausgewaehlt = 87 Then P87.BackColor = rah
                If ausgewaehlt = 88 Then P88.BackColor = rah
                If ausgewaehlt = 89 Then P89.BackColor = rah
                If ausgewaehlt = 90 Then P90.BackColor = rah
                If ausgewaehlt = 91 Then P91.BackColor = rah
                If ausgewaehlt = 92 Then P92.BackColor = rah
                If ausgewaehlt = 93 Then P93.BackColor = rah
                If ausgewaehlt = 94 Then P94.BackColor = rah
                If ausgewaehlt = 95 Then P95.BackColor = rah
                If ausgewaehlt = 96 Then P96.BackColor = rah
                If ausgewaehlt = 97 Then P97.BackColor = rah
                If ausgewaehlt = 98 Then P98.BackColor = rah
                If ausgewaehlt = 99 Then P99.BackColor = rah
                ' The same colour, rah, is used as for Sammelkorb members, so the ausgewaehlt slot
                ' and a Sammelkorb member look identical on screen.
                If ausgewaehlt = 100 Then P100.BackColor = rah
                If ausgewaehlt = 101 Then P101.BackColor = rah
                If ausgewaehlt = 102 Then P102.BackColor = rah
                If ausgewaehlt = 103 Then P103.BackColor = rah
                If ausgewaehlt = 104 Then P104.BackColor = rah
                If ausgewaehlt = 105 Then P105.BackColor = rah
                If ausgewaehlt = 106 Then P106.BackColor = rah
                If ausgewaehlt = 107 Then P107.BackColor = rah
                If ausgewaehlt = 108 Then P108.BackColor = rah
                If ausgewaehlt = 109 Then P109.BackColor = rah
                If ausgewaehlt = 110 Then P110.BackColor = rah
                If ausgewaehlt = 111 Then P111.BackColor = rah
                If ausgewaehlt = 112 Then P112.BackColor = rah
                If ausgewaehlt = 113 Then P113.BackColor = rah
                If ausgewaehlt = 114 Then P114.BackColor = rah
                If ausgewaehlt = 115 Then P115.BackColor = rah
                If ausgewaehlt = 116 Then P116.BackColor = rah
                If ausgewaehlt = 117 Then P117.BackColor = rah
                If ausgewaehlt = 118 Then P118.BackColor = rah
                If ausgewaehlt = 119 Then P119.BackColor = rah
                If ausgewaehlt = 120 Then P120.BackColor = rah
                If ausgewaehlt = 121 Then P121.BackColor = rah
                If ausgewaehlt = 122 Then P122.BackColor = rah
                If ausgewaehlt = 123 Then P123.BackColor = rah
                If ausgewaehlt = 124 Then P124.BackColor = rah
                If ausgewaehlt = 125 Then P125.BackColor = rah
                If ausgewaehlt = 126 Then P126.BackColor = rah
                If ausgewaehlt = 127 Then P127.BackColor = rah
                If ausgewaehlt = 128 Then P128.BackColor = rah
                If ausgewaehlt = 129 Then P129.BackColor = rah
                If ausgewaehlt = 130 Then P130.BackColor = rah
                If ausgewaehlt = 131 Then P131.BackColor = rah
                If ausgewaehlt = 132 Then P132.BackColor = rah
                If ausgewaehlt = 133 Then P133.BackColor = rah
                If ausgewaehlt = 134 Then P134.BackColor = rah
                If ausgewaehlt = 135 Then P135.BackColor = rah
                If ausgewaehlt = 136 Then P136.BackColor = rah
                If ausgewaehlt = 137 Then P137.BackColor = rah
                If ausgewaehlt = 138 Then P138.BackColor = rah
                If ausgewaehlt = 139 Then P139.BackColor = rah
                If ausgewaehlt = 140 Then P140.BackColor = rah
                If ausgewaehlt = 141 Then P141.BackColor = rah
                If ausgewaehlt = 142 Then P142.BackColor = rah
                If ausgewaehlt = 143 Then P143.BackColor = rah
                If ausgewaehlt = 144 Then P144.BackColor = rah
                If ausgewaehlt = 145 Then P145.BackColor = rah
                If ausgewaehlt = 146 Then P146.BackColor = rah
                If ausgewaehlt = 147 Then P147.BackColor = rah
                If ausgewaehlt = 148 Then P148.BackColor = rah
                If ausgewaehlt = 149 Then P149.BackColor = rah
                ' A negative ausgewaehlt, or one above 199, never equals any bi, so no slot gets
                ' this extra highlight and every slot keeps its membership colour.
                If ausgewaehlt = 150 Then P150.BackColor = rah
                If ausgewaehlt = 151 Then P151.BackColor = rah
                If ausgewaehlt = 152 Then P152.BackColor = rah
                If ausgewaehlt = 153 Then P153.BackColor = rah
                If ausgewaehlt = 154 Then P154.BackColor = rah
                If ausgewaehlt = 155 Then P155.BackColor = rah
                If ausgewaehlt = 156 Then P156.BackColor = rah
                If ausgewaehlt = 157 Then P157.BackColor = rah
                If ausgewaehlt = 158 Then P158.BackColor = rah
                If ausgewaehlt = 159 Then P159.BackColor = rah
                If ausgewaehlt = 160 Then P160.BackColor = rah
                If ausgewaehlt = 161 Then P161.BackColor = rah
                If ausgewaehlt = 162 Then P162.BackColor = rah
                If ausgewaehlt = 163 Then P163.BackColor = rah
                If ausgewaehlt = 164 Then P164.BackColor = rah
                If ausgewaehlt = 165 Then P165.BackColor = rah
                If ausgewaehlt = 166 Then P166.BackColor = rah
                If ausgewaehlt = 167 Then P167.BackColor = rah
                If ausgewaehlt = 168 Then P168.BackColor = rah
                If ausgewaehlt = 169 Then P169.BackColor = rah
                If ausgewaehlt = 170 Then P170.BackColor = rah
                If ausgewaehlt = 171 Then P171.BackColor = rah
                If ausgewaehlt = 172 Then P172.BackColor = rah
                If ausgewaehlt = 173 Then P173.BackColor = rah
                If ausgewaehlt = 174 Then P174.BackColor = rah
                If ausgewaehlt = 175 Then P175.BackColor = rah
                If ausgewaehlt = 176 Then P176.BackColor = rah
                If ausgewaehlt = 177 Then P177.BackColor = rah
                If ausgewaehlt = 178 Then P178.BackColor = rah
                If ausgewaehlt = 179 Then P179.BackColor = rah
                If ausgewaehlt = 180 Then P180.BackColor = rah
                If ausgewaehlt = 181 Then P181.BackColor = rah
                If ausgewaehlt = 182 Then P182.BackColor = rah
                If ausgewaehlt = 183 Then P183.BackColor = rah
                If ausgewaehlt = 184 Then P184.BackColor = rah
                If ausgewaehlt = 185 Then P185.BackColor = rah
                If ausgewaehlt = 186 Then P186.BackColor = rah
                If ausgewaehlt = 187 Then P187.BackColor = rah
                If ausgewaehlt = 188 Then P188.BackColor = rah
                If ausgewaehlt = 189 Then P189.BackColor = rah
                If ausgewaehlt = 190 Then P190.BackColor = rah
                If ausgewaehlt = 191 Then P191.BackColor = rah
                If ausgewaehlt = 192 Then P192.BackColor = rah
                If ausgewaehlt = 193 Then P193.BackColor = rah
                If ausgewaehlt = 194 Then P194.BackColor = rah
                If ausgewaehlt = 195 Then P195.BackColor = rah
                If ausgewaehlt = 196 Then P196.BackColor = rah
                If ausgewaehlt = 197 Then P197.BackColor = rah
                If ausgewaehlt = 198 Then P198.BackColor = rah
                ' Once this block is done, the loop moves to the next slot and recomputes
                ' membership, cci and cs for it.
                If ausgewaehlt = 199 Then P199.BackColor = rah
            End If

        Next
    End Sub

End Class
