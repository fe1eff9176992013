Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the first ImagesVisibleUntil + 1 image slots and hides the rest, then calls
    ''' SelectImages. In each pass of the loop exactly one If in the taken branch matches, so each
    ''' slot is set once per call. Adding a slot means adding a line to both branches and raising
    ''' the loop limit.
    ''' </summary>
    Public Sub ImagesVisible()
        ' With On Error Resume Next, an error while setting one slot skips only that statement.
        ' The remaining slots are still updated and SelectImages still runs.
        On Error Resume Next
        ' i climbs from 0, so within one call the slots are always set in ascending order, P0
        ' first and P199 last. Because every slot is written on each call, the result depends only
        ' on the current ImagesVisibleUntil and not on which slots earlier calls left shown or
        ' hidden.
        Dim i As Integer
        ' The limit 199 matches the last control, P199. Slot i is the control named P followed by
        ' i.
        For i = 0 To 199
            ' ImagesVisibleUntil is the last shown index and is inclusive. A value of 4 shows P0
            ' to P4 and hides P5 to P199. A negative value hides all 200 slots, and any value of
            ' 199 or more shows them all.
            If i > ImagesVisibleUntil Then
                ' These are separate single-line If statements, not an ElseIf chain, so all 200
                ' tests run on each pass even after the match is found. A call that hides every
                ' slot therefore makes 200 × 200 = 40,000 comparisons in this branch alone.
                If i = 0 Then P0.Visible = False
                ' With ImagesVisibleUntil = 0, i = 0 takes the show branch because 0 > 0 is false.
                ' i = 1 is the first pass to arrive here, so this line hides P1 and only P0 stays
                ' shown.
                If i = 1 Then P1.Visible = False
                If i = 2 Then P2.Visible = False
                If i = 3 Then P3.Visible = False
                If i = 4 Then P4.Visible = False
                If i = 5 Then P5.Visible = False
                If i = 6 Then P6.Visible = False
                If i = 7 Then P7.Visible = False
                If i = 8 Then P8.Visible = False
                If i = 9 Then P9.Visible = False
                ' With ImagesVisibleUntil = 9, i = 10 is the first index above it, so this is the
                ' first hide statement to run in that call. The ten slots P0 to P9 remain shown.
                If i = 10 Then P10.Visible = False
                If i = 11 Then P11.Visible = False
                If i = 12 Then P12.Visible = False
                If i = 13 Then P13.Visible = False
                If i = 14 Then P14.Visible = False
                If i = 15 Then P15.Visible = False
                If i = 16 Then P16.Visible = False
                If i = 17 Then P17.Visible = False
                If i = 18 Then P18.Visible = False
                If i = 19 Then P19.Visible = False
                ' Setting Visible to False on a slot that is already hidden leaves it hidden. A
                ' second call with the same value therefore changes nothing on screen, although
                ' all 200 flags are written again.
                If i = 20 Then P20.Visible = False
                If i = 21 Then P21.Visible = False
                If i = 22 Then P22.Visible = False
                If i = 23 Then P23.Visible = False
                If i = 24 Then P24.Visible = False
                If i = 25 Then P25.Visible = False
                If i = 26 Then P26.Visible = False
                If i = 27 Then P27.Visible = False
                If i = 28 Then P28.Visible = False
                If i = 29 Then P29.Visible = False
                ' ImagesVisibleUntil is read again on each of the 200 passes. Nothing in this
                ' method assigns it, so every pass of one call uses the same boundary.
                If i = 30 Then P30.Visible = False
                If i = 31 Then P31.Visible = False
                If i = 32 Then P32.Visible = False
                If i = 33 Then P33.Visible = False
                If i = 34 Then P34.Visible = False
                If i = 35 Then P35.Visible = False
                If i = 36 Then P36.Visible = False
                If i = 37 Then P37.Visible = False
                If i = 38 Then P38.Visible = False
                If i = 39 Then P39.Visible = False
                If i = 40 Then P40.Visible = False
                If i = 41 Then P41.Visible = False
                If i = 42 Then P42.Visible = False
                If i = 43 Then P43.Visible = False
                If i = 44 Then P44.Visible = False
                If i = 45 Then P45.Visible = False
                If i = 46 Then P46.Visible = False
                If i = 47 Then P47.Visible = False
                If i = 48 Then P48.Visible = False
                If i = 49 Then P49.Visible = False
                ' When ImagesVisibleUntil drops, for example from 150 to 49, this line hides P50
                ' in the new call. Because the loop is ascending, P0 to P49 have already been set
                ' to True before the first slot is hidden.
                If i = 50 Then P50.Visible = False
                If i = 51 Then P51.Visible = False
                If i = 52 Then P52.Visible = False
                If i = 53 Then P53.Visible = False
                If i = 54 Then P54.Visible = False
                If i = 55 Then P55.Visible = False
                If i = 56 Then P56.Visible = False
                If i = 57 Then P57.Visible = False
                If i = 58 Then P58.Visible = False
                If i = 59 Then P59.Visible = False
                If i = 60 Then P60.Visible = False
                If i = 61 Then P61.Visible = False
                If i = 62 Then P62.Visible = False
                If i = 63 Then P63.Visible = False
                If i = 64 Then P64.Visible = False
                If i = 65 Then P65.Visible = False
                If i = 66 Then P66.Visible = False
                If i = 67 Then P67.Visible = False
                If i = 68 Then P68.Visible = False
                If i = 69 Then P69.Visible = False
                ' ImagesVisibleUntil = 69 hides P70 here and keeps 70 slots visible, P0 to P69.
                If i = 70 Then P70.Visible = False
                If i = 71 Then P71.Visible = False
                If i = 72 Then P72.Visible = False
                If i = 73 Then P73.Visible = False
                If i = 74 Then P74.Visible = False
                If i = 75 Then P75.Visible = False
                If i = 76 Then P76.Visible = False
                If i = 77 Then P77.Visible = False
                If i = 78 Then P78.Visible = False
                If i = 79 Then P79.Visible = False
                If i = 80 Then P80.Visible = False
                If i = 81 Then P81.Visible = False
                If i = 82 Then P82.Visible = False
                If i = 83 Then P83.Visible = False
                If i = 84 Then P84.Visible = False
                If i = 85 Then P85.Visible = False
                If i = 86 Then P86.Visible = False
                If i = 87 Then P87.Visible = False
                If i = 88 Then P88.Visible = False
                If i = 89 Then P89.Visible = False
                If i = 90 Then P90.Visible = False
                If i = 91 Then P91.Visible = False
                If i = 92 Then P92.Visible = False
                If i = 93 Then P93.Visible = False
                If i = 94 Then P94.Visible = False
                If i = 95 Then P95.Visible = False
                If i = 96 Then P96.Visible = False
                If i = 97 Then P97.Visible = False
                If i = 98 Then P98.Visible = False
                If i = 99 Then P99.Visible = False
                ' ImagesVisibleUntil = 99 makes i = 100 the first pass into this branch, so this
                ' line hides P100 and the 100 slots P0 to P99 stay shown. The number in the test
                ' and the digits in the control name must match, or a different slot would change
                ' than the loop position intends.
                If i = 100 Then P100.Visible = False
                If i = 101 Then P101.Visible = False
                If i = 102 Then P102.Visible = False
                If i = 103 Then P103.Visible = False
                If i = 104 Then P104.Visible = False
                If i = 105 Then P105.Visible = False
                If i = 106 Then P106.Visible = False
                If i = 107 Then P107.Visible = False
                If i = 108 Then P108.Visible = False
                If i = 109 Then P109.Visible = False
                If i = 110 Then P110.Visible = False
                If i = 111 Then P111.Visible = False
                If i = 112 Then P112.Visible = False
                If i = 113 Then P113.Visible = False
                If i = 114 Then P114.Visible = False
                If i = 115 Then P115.Visible = False
                If i = 116 Then P116.Visible = False
                If i = 117 Then P117.Visible = False
                If i = 118 Then P118.Visible = False
                If i = 119 Then P119.Visible = False
                ' The branch is chosen per pass, not per call, so one call mixes both branches
                ' unless ImagesVisibleUntil is below 0 or at least 199. With 119, passes 0 to 119
                ' show and passes 120 to 199 hide, and this line covers P120.
                If i = 120 Then P120.Visible = False
                If i = 121 Then P121.Visible = False
                If i = 122 Then P122.Visible = False
                If i = 123 Then P123.Visible = False
                If i = 124 Then P124.Visible = False
                If i = 125 Then P125.Visible = False
                If i = 126 Then P126.Visible = False
                If i = 127 Then P127.Visible = False
                If i = 128 Then P128.Visible = False
                If i = 129 Then P129.Visible = False
                If i = 130 Then P130.Visible = False
                If i = 131 Then P131.Visible = False
                If i = 132 Then P132.Visible = False
                If i = 133 Then P133.Visible = False
                If i = 134 Then P134.Visible = False
                If i = 135 Then P135.Visible = False
                If i = 136 Then P136.Visible = False
                If i = 137 Then P137.Visible = False
                If i = 138 Then P138.Visible = False
                If i = 139 Then P139.Visible = False
                If i = 140 Then P140.Visible = False
                If i = 141 Then P141.Visible = False
                If i = 142 Then P142.Visible = False
                If i = 143 Then P143.Visible = False
                If i = 144 Then P144.Visible = False
                If i = 145 Then P145.Visible = False
                If i = 146 Then P146.Visible = False
                If i = 147 Then P147.Visible = False
                If i = 148 Then P148.Visible = False
                If i = 149 Then P149.Visible = False
                ' ImagesVisibleUntil = 149 shows P0 to P149 and sends the last 50 passes, i = 150
                ' to 199, into this branch. This line is then the first of the 50 hide statements
                ' that run.
                If i = 150 Then P150.Visible = False
                If i = 151 Then P151.Visible = False
                If i = 152 Then P152.Visible = False
                If i = 153 Then P153.Visible = False
                If i = 154 Then P154.Visible = False
                If i = 155 Then P155.Visible = False
                If i = 156 Then P156.Visible = False
                If i = 157 Then P157.Visible = False
                If i = 158 Then P158.Visible = False
                If i = 159 Then P159.Visible = False
                If i = 160 Then P160.Visible = False
                If i = 161 Then P161.Visible = False
                If i = 162 Then P162.Visible = False
                If i = 163 Then P163.Visible = False
                If i = 164 Then P164.Visible = False
                If i = 165 Then P165.Visible = False
                If i = 166 Then P166.Visible = False
                If i = 167 Then P167.Visible = False
                If i = 168 Then P168.Visible = False
                If i = 169 Then P169.Visible = False
                If i = 170 Then P170.Visible = False
                If i = 171 Then P171.Visible = False
                If i = 172 Then P172.Visible = False
                If i = 173 Then P173.Visible = False
                If i = 174 Then P174.Visible = False
                If i = 175 Then P175.Visible = False
                If i = 176 Then P176.Visible = False
                If i = 177 Then P177.Visible = False
                If i = 178 Then P178.Visible = False
                If i = 179 Then P179.Visible = False
                If i = 180 Then P180.Visible = False
                If i = 181 Then P181.Visible = False
                If i = 182 Then P182.Visible = False
                If i = 183 Then P183.Visible = False
                If i = 184 Then P184.Visible = False
                If i = 185 Then P185.Visible = False
                If i = 186 Then P186.Visible = False
                If i = 187 Then P187.Visible = False
                If i = 188 Then P188.Visible = False
                If i = 189 Then P189.Visible = False
                If i = 190 Then P190.Visible = False
                If i = 191 Then P191.Visible = False
                If i = 192 Then P192.Visible = False
                If i = 193 Then P193.Visible = False
                If i = 194 Then P194.Visible = False
                If i = 195 Then P195.Visible = False
                If i = 196 Then P196.Visible = False
                If i = 197 Then P197.Visible = False
                If i = 198 Then P198.Visible = False
                ' This test closes the list at 199, the same bound as the For loop. A test for 200
                ' or above could never match, because i never exceeds 199. A value of 198 hides
                ' P199 alone.
                If i = 199 Then P199.Visible = False
            Else
                ' This branch runs when i is at most ImagesVisibleUntil. Setting True marks the
                ' slot itself as visible. In Windows Forms a control is displayed only while its
                ' container is displayed too, so this sets the slot's own flag and does not by
                ' itself bring a hidden container into view.
                If i = 0 Then P0.Visible = True
                ' With ImagesVisibleUntil = 1, passes i = 0 and i = 1 come here, so P0 and P1 are
                ' shown by this line and the one above. Every pass from i = 2 onward takes the
                ' hide branch.
                If i = 1 Then P1.Visible = True
                If i = 2 Then P2.Visible = True
                If i = 3 Then P3.Visible = True
                If i = 4 Then P4.Visible = True
                If i = 5 Then P5.Visible = True
                If i = 6 Then P6.Visible = True
                If i = 7 Then P7.Visible = True
                If i = 8 Then P8.Visible = True
                ' With ImagesVisibleUntil = 9, this is the last show statement to run in that
                ' call. The next pass, i = 10, finds 10 > 9 true and takes the hide branch for the
                ' rest of the loop.
                If i = 9 Then P9.Visible = True
                If i = 10 Then P10.Visible = True
                If i = 11 Then P11.Visible = True
                If i = 12 Then P12.Visible = True
                If i = 13 Then P13.Visible = True
                If i = 14 Then P14.Visible = True
                If i = 15 Then P15.Visible = True
                If i = 16 Then P16.Visible = True
                If i = 17 Then P17.Visible = True
                If i = 18 Then P18.Visible = True
                If i = 19 Then P19.Visible = True
                If i = 20 Then P20.Visible = True
                If i = 21 Then P21.Visible = True
                If i = 22 Then P22.Visible = True
                If i = 23 Then P23.Visible = True
                If i = 24 Then P24.Visible = True
                If i = 25 Then P25.Visible = True
                If i = 26 Then P26.Visible = True
                If i = 27 Then P27.Visible = True
                If i = 28 Then P28.Visible = True
                ' With ImagesVisibleUntil = 29, this is the last slot shown. P30 onward goes to
                ' the hide branch, 170 slots in all.
                If i = 29 Then P29.Visible = True
                If i = 30 Then P30.Visible = True
                If i = 31 Then P31.Visible = True
                If i = 32 Then P32.Visible = True
                If i = 33 Then P33.Visible = True
                If i = 34 Then P34.Visible = True
                If i = 35 Then P35.Visible = True
                If i = 36 Then P36.Visible = True
                If i = 37 Then P37.Visible = True
                If i = 38 Then P38.Visible = True
                If i = 39 Then P39.Visible = True
                If i = 40 Then P40.Visible = True
                If i = 41 Then P41.Visible = True
                If i = 42 Then P42.Visible = True
                If i = 43 Then P43.Visible = True
                If i = 44 Then P44.Visible = True
                If i = 45 Then P45.Visible = True
                If i = 46 Then P46.Visible = True
                If i = 47 Then P47.Visible = True
                If i = 48 Then P48.Visible = True
                ' Every slot number appears exactly twice in this method, once in this show list
                ' and once in the hide list above. For P49 the pair is this line and its
                ' counterpart in the other branch, and a slot left out of either list would keep
                ' whatever state it already had in that case.
                If i = 49 Then P49.Visible = True
                If i = 50 Then P50.Visible = True
                If i = 51 Then P51.Visible = True
                If i = 52 Then P52.Visible = True
                If i = 53 Then P53.Visible = True
                If i = 54 Then P54.Visible = True
                If i = 55 Then P55.Visible = True
                If i = 56 Then P56.Visible = True
                If i = 57 Then P57.Visible = True
                If i = 58 Then P58.Visible = True
                If i = 59 Then P59.Visible = True
                If i = 60 Then P60.Visible = True
                If i = 61 Then P61.Visible = True
                If i = 62 Then P62.Visible = True
                If i = 63 Then P63.Visible = True
                If i = 64 Then P64.Visible = True
                If i = 65 Then P65.Visible = True
                If i = 66 Then P66.Visible = True
                If i = 67 Then P67.Visible = True
                If i = 68 Then P68.Visible = True
                If i = 69 Then P69.Visible = True
                If i = 70 Then P70.Visible = True
                If i = 71 Then P71.Visible = True
                If i = 72 Then P72.Visible = True
                If i = 73 Then P73.Visible = True
                If i = 74 Then P74.Visible = True
                If i = 75 Then P75.Visible = True
                If i = 76 Then P76.Visible = True
                If i = 77 Then P77.Visible = True
                If i = 78 Then P78.Visible = True
                ' Every slot from P0 up to this one is shown when ImagesVisibleUntil is 79 or
                ' higher, because each show pass needs i ≤ ImagesVisibleUntil and here i = 79.
                If i = 79 Then P79.Visible = True
                If i = 80 Then P80.Visible = True
                If i = 81 Then P81.Visible = True
                If i = 82 Then P82.Visible = True
                If i = 83 Then P83.Visible = True
                If i = 84 Then P84.Visible = True
                If i = 85 Then P85.Visible = True
                If i = 86 Then P86.Visible = True
                If i = 87 Then P87.Visible = True
                If i = 88 Then P88.Visible = True
                If i = 89 Then P89.Visible = True
                If i = 90 Then P90.Visible = True
                If i = 91 Then P91.Visible = True
                If i = 92 Then P92.Visible = True
                If i = 93 Then P93.Visible = True
                If i = 94 Then P94.Visible = True
                If i = 95 Then P95.Visible = True
                If i = 96 Then P96.Visible = True
                If i = 97 Then P97.Visible = True
                If i = 98 Then P98.Visible = True
                ' Raising ImagesVisibleUntil from 49 to 99 runs this line and the 49 lines above
                ' it back to P50, turning those 50 slots from hidden to shown. P0 to P49 are
                ' simply set True again.
                If i = 99 Then P99.Visible = True
                If i = 100 Then P100.Visible = True
                If i = 101 Then P101.Visible = True
                If i = 102 Then P102.Visible = True
                If i = 103 Then P103.Visible = True
                If i = 104 Then P104.Visible = True
                If i = 105 Then P105.Visible = True
                If i = 106 Then P106.Visible = True
                If i = 107 Then P107.Visible = True
                If i = 108 Then P108.Visible = True
                If i = 109 Then P109.Visible = True
                If i = 110 Then P110.Visible = True
                If i = 111 Then P111.Visible = True
                If i = 112 Then P112.Visible = True
                If i = 113 Then P113.Visible = True
                If i = 114 Then P114.Visible = True
                If i = 115 Then P115.Visible = True
                If i = 116 Then P116.Visible = True
                If i = 117 Then P117.Visible = True
                If i = 118 Then P118.Visible = True
                If i = 119 Then P119.Visible = True
                If i = 120 Then P120.Visible = True
                If i = 121 Then P121.Visible = True
                If i = 122 Then P122.Visible = True
                If i = 123 Then P123.Visible = True
                If i = 124 Then P124.Visible = True
                If i = 125 Then P125.Visible = True
                If i = 126 Then P126.Visible = True
                If i = 127 Then P127.Visible = True
                If i = 128 Then P128.Visible = True
                If i = 129 Then P129.Visible = True
                If i = 130 Then P130.Visible = True
                If i = 131 Then P131.Visible = True
                If i = 132 Then P132.Visible = True
                If i = 133 Then P133.Visible = True
                If i = 134 Then P134.Visible = True
                If i = 135 Then P135.Visible = True
                If i = 136 Then P136.Visible = True
                If i = 137 Then P137.Visible = True
                If i = 138 Then P138.Visible = True
                If i = 139 Then P139.Visible = True
                If i = 140 Then P140.Visible = True
                If i = 141 Then P141.Visible = True
                If i = 142 Then P142.Visible = True
                If i = 143 Then P143.Visible = True
                If i = 144 Then P144.Visible = True
                If i = 145 Then P145.Visible = True
                If i = 146 Then P146.Visible = True
                If i = 147 Then P147.Visible = True
                If i = 148 Then P148.Visible = True
                ' ImagesVisibleUntil = 149 ends the show passes here. The remaining 50 passes, i =
                ' 150 to 199, take the hide branch.
                If i = 149 Then P149.Visible = True
                If i = 150 Then P150.Visible = True
                If i = 151 Then P151.Visible = True
                If i = 152 Then P152.Visible = True
                If i = 153 Then P153.Visible = True
                If i = 154 Then P154.Visible = True
                If i = 155 Then P155.Visible = True
                If i = 156 Then P156.Visible = True
                If i = 157 Then P157.Visible = True
                If i = 158 Then P158.Visible = True
                If i = 159 Then P159.Visible = True
                If i = 160 Then P160.Visible = True
                If i = 161 Then P161.Visible = True
                If i = 162 Then P162.Visible = True
                If i = 163 Then P163.Visible = True
                If i = 164 Then P164.Visible = True
                If i = 165 Then P165.Visible = True
                If i = 166 Then P166.Visible = True
                If i = 167 Then P167.Visible = True
                If i = 168 Then P168.Visible = True
                If i = 169 Then P169.Visible = True
                If i = 170 Then P170.Visible = True
                If i = 171 Then P171.Visible = True
                If i = 172 Then P172.Visible = True
                If i = 173 Then P173.Visible = True
                If i = 174 Then P174.Visible = True
                If i = 175 Then P175.Visible = True
                If i = 176 Then P176.Visible = True
                If i = 177 Then P177.Visible = True
                If i = 178 Then P178.Visible = True
                ' ImagesVisibleUntil = 179 stops the shown range at this slot and leaves the 20
                ' slots P180 to P199 for the hide branch.
                If i = 179 Then P179.Visible = True
                If i = 180 Then P180.Visible = True
                If i = 181 Then P181.Visible = True
                If i = 182 Then P182.Visible = True
                If i = 183 Then P183.Visible = True
                If i = 184 Then P184.Visible = True
                If i = 185 Then P185.Visible = True
                If i = 186 Then P186.Visible = True
                If i = 187 Then P187.Visible = True
                If i = 188 Then P188.Visible = True
                If i = 189 Then P189.Visible = True
                If i = 190 Then P190.Visible = True
                If i = 191 Then P191.Visible = True
                If i = 192 Then P192.Visible = True
                If i = 193 Then P193.Visible = True
                If i = 194 Then P194.Visible = True
                If i = 195 Then P195.Visible = True
                If i = 196 Then P196.Visible = True
                If i = 197 Then P197.Visible = True
                If i = 198 Then P198.Visible = True
                ' This is the only statement in the method that can set P199 to True. With
                ' ImagesVisibleUntil = 198 it never runs, and P199 is hidden by the other branch.
                If i = 199 Then P199.Visible = True
            End If
        Next
        ' This runs only after every slot's visibility has been set for this call.
        SelectImages()
    End Sub

    ''' <summary>
    ''' Starts the 7000 ms quiet window that extSignalAuswertung checks. Calling it again restarts
    ''' the window from the current time.
    ''' </summary>
    Public Sub startExtSignals()
        ' Stores the current UTC time as milliseconds elapsed since a fixed reference moment. Only
        ' the difference from the same expression in extSignalAuswertung matters, so both places
        ' must use the same reference date or the 7000 ms window no longer lines up.
        startExtSignalTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    ''' <summary>
    ''' Plays the external signal for result p when sound is enabled and the quiet window after
    ''' startExtSignals has passed. p is untyped. Only the values 1 and 0 start the helper, each
    ''' with its own switch, and any other value does nothing.
    ''' </summary>
    Public Sub extSignalAuswertung(p)

        ' GetSetting reads the per-user Visual Basic program settings in the registry. A missing
        ' value defaults to "1", so sound counts as enabled until 0 is stored. Both this flag and
        ' Sound_Ext below must be non-zero for a signal to play.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", CStr(1)) = 0 Then Exit Sub
        ' This is checked after the general Sound flag, and either one set to 0 silences the
        ' helper.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", CStr(1)) = 0 Then Exit Sub

        ' A signal plays only once more than 7000 ms have passed since startExtSignals last ran.
        ' Earlier calls return without a sound. Example: with startExtSignalTimer at 10000, a call
        ' at 15000 stays silent because 17000 is not below 15000, while a call at 17001 plays.
        If startExtSignalTimer + 7000 < (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            ' Shell starts the helper hidden and returns without waiting for it, so the caller is
            ' not held up while the sound plays. The helper must sit in the same folder as the
            ' running executable. This method has no error handler, so an error raised by Shell
            ' reaches the caller.
            If p = 1 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msge", AppWinStyle.Hide)
            ' p = 1 and p = 0 cannot both hold, so at most one helper process starts per call.
            ' Both tests run even after the first has matched, and for p = 1 this one is simply
            ' false.
            If p = 0 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msgf", AppWinStyle.Hide)
            ' Playing a signal does not write startExtSignalTimer, because only startExtSignals
            ' sets it. Once the 7000 ms have passed, each later call plays again. With the timer
            ' at 10000, calls at 18000 and 18500 both start the helper, and this goes on until
            ' startExtSignals restarts the window.
            Exit Sub
        End If

    End Sub

End Class
