Option Strict Off
Option Explicit On
Partial Public Class Form3
    Inherits System.Windows.Forms.Form
#Region "Events"
    ''' <summary>
    ''' Every thumbnail control from P4 to P199 has its own DoubleClick handler, and each one
    ''' forwards the number from its control name to DoubleClick. The number is typed into the
    ''' handler rather than read from sender. When a handler is copied for another thumbnail, the
    ''' Handles clause and the argument must change together. If they disagree, a double-click on
    ''' one thumbnail is reported as another, and no error shows it.
    ''' </summary>
    Private Sub P4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P4.DoubleClick
        ' With On Error Resume Next, a runtime error raised inside DoubleClick and not handled
        ' there comes back to this handler and is dropped. The double-click then ends without a
        ' message instead of reaching the form's unhandled-exception path. Every handler in this
        ' region uses the same pattern, so errors from any thumbnail event are dropped the same
        ' way.
        On Error Resume Next
        ' The argument is the thumbnail's own number, with no offset. P4 passes 4, P100 passes 100
        ' and P199 passes 199. The handler checks nothing before forwarding, so every double-click
        ' on P4 calls DoubleClick(4), whatever the control shows at that moment.
        DoubleClick(4)
    End Sub
    Private Sub P5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P5.DoubleClick
        On Error Resume Next
        DoubleClick(5)
    End Sub

    ''' <summary>
    ''' The Handles clause, not the Sub name, connects P6 to this code. Renaming P6_DoubleClick
    ''' keeps the connection, while editing or removing Handles P6.DoubleClick breaks it. Handles
    ''' needs P6 to be a WithEvents field. When that field is assigned a new control, the handler
    ''' moves to the new instance and the old control no longer calls it.
    ''' </summary>
    Private Sub P6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P6.DoubleClick
        ' This On Error Resume Next applies only inside this Sub and ends when the Sub returns.
        ' The DoubleClick call is the last statement, so resuming after a failed call just reaches
        ' End Sub. The code that raised P6's DoubleClick event then sees an ordinary return.
        On Error Resume Next
        ' Form3 inherits an event called DoubleClick from Control, but an event cannot be invoked
        ' by name except through RaiseEvent. A call written as DoubleClick(6) therefore binds to a
        ' method named DoubleClick that takes one argument, and inside this class that method
        ' hides the inherited event name.
        DoubleClick(6)
    End Sub

    ''' <summary>
    ''' The Sub is Private, yet the Handles clause still works because the binding is made inside
    ''' Form3. Code outside the form reaches this handler only by raising P7's own DoubleClick
    ''' event.
    ''' </summary>
    Private Sub P7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P7.DoubleClick
        On Error Resume Next
        ' Option Strict Off lets this Integer literal convert implicitly to whatever parameter
        ' type DoubleClick declares. A constant that does not fit that type is still rejected at
        ' compile time, so every literal from 4 to 199 in this region either fits or stops the
        ' build.
        DoubleClick(7)
    End Sub

    Private Sub P8_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P8.DoubleClick
        On Error Resume Next
        DoubleClick(8)
    End Sub

    Private Sub P9_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P9.DoubleClick
        On Error Resume Next
        ' P9 is the last single-digit thumbnail. Its argument has no padding, so DoubleClick
        ' receives 9 and not a value widened to match the three-digit names from P100 on.
        DoubleClick(9)
    End Sub

    Private Sub P10_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P10.DoubleClick
        On Error Resume Next
        ' Counting from P4, P10 is the seventh handler in the region, yet it passes 10 and not 7.
        ' Each handler passes its control-name suffix, so handler k in file order passes k + 3.
        ' The 196th and last handler passes 199.
        DoubleClick(10)
    End Sub
    Private Sub P11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P11.DoubleClick
        On Error Resume Next
        ' DoubleClick(11) runs to completion on the UI thread before this Sub returns. Unless the
        ' called code pumps messages itself, the form processes no further clicks on P11 or any
        ' other thumbnail until the call finishes.
        DoubleClick(11)
    End Sub

    ''' <summary>
    ''' A control or WithEvents field named P12 must exist for this Sub to compile. If P12 is
    ''' deleted or renamed in the designer, the Handles clause fails at build time rather than
    ''' leaving a handler that never fires.
    ''' </summary>
    Private Sub P12_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P12.DoubleClick
        On Error Resume Next
        DoubleClick(12)
    End Sub

    Private Sub P13_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P13.DoubleClick
        ' A double-click with the mouse is what raises this event, and nothing in this region
        ' reaches DoubleClick(13) from the keyboard.
        On Error Resume Next
        DoubleClick(13)
    End Sub

    ''' <summary>
    ''' When checking a pair, search for "Handles P14." with its trailing dot and for
    ''' "DoubleClick(14)" with its closing parenthesis. Without those characters, P14 also matches
    ''' P140 to P149, and 14 also matches 140 to 149.
    ''' </summary>
    Private Sub P14_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P14.DoubleClick
        On Error Resume Next
        DoubleClick(14)
    End Sub

    Private Sub P15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P15.DoubleClick
        On Error Resume Next
        DoubleClick(15)
    End Sub

    Private Sub P16_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P16.DoubleClick
        On Error Resume Next
        ' P16 is the highest thumbnail that has both this DoubleClick handler and a MouseUp
        ' handler in this region. From P17 on, a thumbnail here has only its DoubleClick handler.
        DoubleClick(16)
    End Sub
    Private Sub P17_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P17.DoubleClick
        On Error Resume Next
        ' P17 has no MouseUp handler here, so a double-click on it reaches only DoubleClick(17).
        ' No Auswaehlen call comes before or after it from this region, unlike the sequence on P4
        ' to P16.
        DoubleClick(17)
    End Sub

    Private Sub P18_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P18.DoubleClick
        On Error Resume Next
        DoubleClick(18)
    End Sub

    Private Sub P19_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P19.DoubleClick
        On Error Resume Next
        DoubleClick(19)
    End Sub

    ''' <summary>
    ''' A disabled or hidden P20 receives no mouse input, so no DoubleClick event reaches this
    ''' handler. The control's Enabled and Visible properties are therefore what stop
    ''' DoubleClick(20) from running, because this handler tests nothing itself.
    ''' </summary>
    Private Sub P20_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P20.DoubleClick
        On Error Resume Next
        DoubleClick(20)
    End Sub

    Private Sub P21_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P21.DoubleClick
        On Error Resume Next
        DoubleClick(21)
    End Sub
    Private Sub P22_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P22.DoubleClick
        On Error Resume Next
        DoubleClick(22)
    End Sub

    Private Sub P23_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P23.DoubleClick
        On Error Resume Next
        DoubleClick(23)
    End Sub

    Private Sub P24_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P24.DoubleClick
        On Error Resume Next
        DoubleClick(24)
    End Sub

    Private Sub P25_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P25.DoubleClick
        On Error Resume Next
        DoubleClick(25)
    End Sub
    Private Sub P26_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P26.DoubleClick
        On Error Resume Next
        DoubleClick(26)
    End Sub

    Private Sub P27_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P27.DoubleClick
        On Error Resume Next
        DoubleClick(27)
    End Sub

    Private Sub P28_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P28.DoubleClick
        On Error Resume Next
        DoubleClick(28)
    End Sub

    Private Sub P29_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P29.DoubleClick
        On Error Resume Next
        DoubleClick(29)
    End Sub

    ''' <summary>
    ''' The handlers appear in numeric order, but that order has no effect on behaviour. Each
    ''' Handles clause is attached on its own, and moving this Sub elsewhere in the class changes
    ''' nothing.
    ''' </summary>
    Private Sub P30_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P30.DoubleClick
        On Error Resume Next
        DoubleClick(30)
    End Sub
    Private Sub P31_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P31.DoubleClick
        On Error Resume Next
        DoubleClick(31)
    End Sub

    Private Sub P32_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P32.DoubleClick
        On Error Resume Next
        DoubleClick(32)
    End Sub

    Private Sub P33_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P33.DoubleClick
        On Error Resume Next
        DoubleClick(33)
    End Sub

    Private Sub P34_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P34.DoubleClick
        On Error Resume Next
        DoubleClick(34)
    End Sub

    Private Sub P35_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P35.DoubleClick
        On Error Resume Next
        DoubleClick(35)
    End Sub
    Private Sub P36_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P36.DoubleClick
        On Error Resume Next
        DoubleClick(36)
    End Sub

    Private Sub P37_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P37.DoubleClick
        On Error Resume Next
        DoubleClick(37)
    End Sub

    Private Sub P38_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P38.DoubleClick
        On Error Resume Next
        DoubleClick(38)
    End Sub

    Private Sub P39_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P39.DoubleClick
        On Error Resume Next
        DoubleClick(39)
    End Sub

    Private Sub P40_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P40.DoubleClick
        On Error Resume Next
        ' The event belongs to P40 alone. A double-click that lands on a child control placed over
        ' P40 raises the child's DoubleClick event, because Windows Forms does not pass it up to
        ' P40, and this handler does not run.
        DoubleClick(40)
    End Sub
    Private Sub P41_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P41.DoubleClick
        On Error Resume Next
        DoubleClick(41)
    End Sub

    Private Sub P42_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P42.DoubleClick
        On Error Resume Next
        DoubleClick(42)
    End Sub

    Private Sub P43_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P43.DoubleClick
        On Error Resume Next
        DoubleClick(43)
    End Sub

    Private Sub P44_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P44.DoubleClick
        On Error Resume Next
        DoubleClick(44)
    End Sub

    Private Sub P45_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P45.DoubleClick
        On Error Resume Next
        DoubleClick(45)
    End Sub
    Private Sub P46_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P46.DoubleClick
        On Error Resume Next
        DoubleClick(46)
    End Sub

    Private Sub P47_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P47.DoubleClick
        On Error Resume Next
        DoubleClick(47)
    End Sub

    Private Sub P48_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P48.DoubleClick
        On Error Resume Next
        DoubleClick(48)
    End Sub

    Private Sub P49_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P49.DoubleClick
        On Error Resume Next
        DoubleClick(49)
    End Sub

    ''' <summary>
    ''' Each number from 4 to 199 appears in exactly one DoubleClick handler here, and each control
    ''' appears in exactly one Handles clause for this event. If a second Sub also listed Handles
    ''' P50.DoubleClick, both Subs would run on every double-click of P50.
    ''' </summary>
    Private Sub P50_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P50.DoubleClick
        On Error Resume Next
        DoubleClick(50)
    End Sub
    Private Sub P51_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P51.DoubleClick
        On Error Resume Next
        DoubleClick(51)
    End Sub

    Private Sub P52_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P52.DoubleClick
        On Error Resume Next
        DoubleClick(52)
    End Sub

    Private Sub P53_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P53.DoubleClick
        On Error Resume Next
        DoubleClick(53)
    End Sub

    Private Sub P54_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P54.DoubleClick
        On Error Resume Next
        DoubleClick(54)
    End Sub

    Private Sub P55_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P55.DoubleClick
        On Error Resume Next
        DoubleClick(55)
    End Sub
    Private Sub P56_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P56.DoubleClick
        On Error Resume Next
        DoubleClick(56)
    End Sub

    Private Sub P57_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P57.DoubleClick
        On Error Resume Next
        DoubleClick(57)
    End Sub

    Private Sub P58_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P58.DoubleClick
        On Error Resume Next
        DoubleClick(58)
    End Sub

    Private Sub P59_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P59.DoubleClick
        On Error Resume Next
        DoubleClick(59)
    End Sub

    Private Sub P60_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P60.DoubleClick
        On Error Resume Next
        DoubleClick(60)
    End Sub
    Private Sub P61_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P61.DoubleClick
        On Error Resume Next
        DoubleClick(61)
    End Sub

    Private Sub P62_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P62.DoubleClick
        On Error Resume Next
        DoubleClick(62)
    End Sub

    Private Sub P63_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P63.DoubleClick
        On Error Resume Next
        DoubleClick(63)
    End Sub

    ''' <summary>
    ''' The DoubleClick handlers receive a plain EventArgs with no button or position. Distinctions
    ''' between mouse buttons are made only in the MouseUp handlers for P4 to P16.
    ''' </summary>
    Private Sub P64_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P64.DoubleClick
        On Error Resume Next
        DoubleClick(64)
    End Sub

    Private Sub P65_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P65.DoubleClick
        On Error Resume Next
        DoubleClick(65)
    End Sub
    Private Sub P66_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P66.DoubleClick
        On Error Resume Next
        DoubleClick(66)
    End Sub

    Private Sub P67_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P67.DoubleClick
        On Error Resume Next
        DoubleClick(67)
    End Sub

    Private Sub P68_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P68.DoubleClick
        On Error Resume Next
        DoubleClick(68)
    End Sub

    Private Sub P69_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P69.DoubleClick
        On Error Resume Next
        DoubleClick(69)
    End Sub

    Private Sub P70_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P70.DoubleClick
        On Error Resume Next
        DoubleClick(70)
    End Sub
    Private Sub P71_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P71.DoubleClick
        On Error Resume Next
        DoubleClick(71)
    End Sub

    Private Sub P72_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P72.DoubleClick
        On Error Resume Next
        DoubleClick(72)
    End Sub

    Private Sub P73_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P73.DoubleClick
        On Error Resume Next
        DoubleClick(73)
    End Sub

    Private Sub P74_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P74.DoubleClick
        On Error Resume Next
        DoubleClick(74)
    End Sub

    Private Sub P75_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P75.DoubleClick
        On Error Resume Next
        DoubleClick(75)
    End Sub
    Private Sub P76_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P76.DoubleClick
        On Error Resume Next
        DoubleClick(76)
    End Sub

    Private Sub P77_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P77.DoubleClick
        On Error Resume Next
        DoubleClick(77)
    End Sub

    Private Sub P78_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P78.DoubleClick
        On Error Resume Next
        DoubleClick(78)
    End Sub

    Private Sub P79_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P79.DoubleClick
        On Error Resume Next
        DoubleClick(79)
    End Sub

    Private Sub P80_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P80.DoubleClick
        On Error Resume Next
        DoubleClick(80)
    End Sub
    Private Sub P81_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P81.DoubleClick
        On Error Resume Next
        DoubleClick(81)
    End Sub

    Private Sub P82_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P82.DoubleClick
        On Error Resume Next
        DoubleClick(82)
    End Sub

    Private Sub P83_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P83.DoubleClick
        On Error Resume Next
        DoubleClick(83)
    End Sub

    Private Sub P84_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P84.DoubleClick
        On Error Resume Next
        DoubleClick(84)
    End Sub

    Private Sub P85_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P85.DoubleClick
        On Error Resume Next
        DoubleClick(85)
    End Sub
    Private Sub P86_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P86.DoubleClick
        On Error Resume Next
        DoubleClick(86)
    End Sub

    Private Sub P87_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P87.DoubleClick
        On Error Resume Next
        DoubleClick(87)
    End Sub

    Private Sub P88_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P88.DoubleClick
        On Error Resume Next
        DoubleClick(88)
    End Sub

    Private Sub P89_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P89.DoubleClick
        On Error Resume Next
        DoubleClick(89)
    End Sub

    Private Sub P90_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P90.DoubleClick
        On Error Resume Next
        DoubleClick(90)
    End Sub
    Private Sub P91_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P91.DoubleClick
        On Error Resume Next
        DoubleClick(91)
    End Sub

    Private Sub P92_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P92.DoubleClick
        On Error Resume Next
        DoubleClick(92)
    End Sub

    Private Sub P93_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P93.DoubleClick
        On Error Resume Next
        DoubleClick(93)
    End Sub

    Private Sub P94_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P94.DoubleClick
        On Error Resume Next
        DoubleClick(94)
    End Sub

    Private Sub P95_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P95.DoubleClick
        On Error Resume Next
        DoubleClick(95)
    End Sub
    Private Sub P96_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P96.DoubleClick
        On Error Resume Next
        DoubleClick(96)
    End Sub

    Private Sub P97_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P97.DoubleClick
        On Error Resume Next
        DoubleClick(97)
    End Sub

    Private Sub P98_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P98.DoubleClick
        On Error Resume Next
        DoubleClick(98)
    End Sub

    Private Sub P99_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P99.DoubleClick
        On Error Resume Next
        DoubleClick(99)
    End Sub
    ''' <summary>
    ''' P100 is the first name with a three-digit suffix. The argument still copies the suffix
    ''' exactly, so P100 passes 100 and the name and number stay in step across the change in width.
    ''' </summary>
    Private Sub P100_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P100.DoubleClick
        On Error Resume Next
        DoubleClick(100)
    End Sub

    Private Sub P101_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P101.DoubleClick
        On Error Resume Next
        DoubleClick(101)
    End Sub

    Private Sub P102_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P102.DoubleClick
        On Error Resume Next
        DoubleClick(102)
    End Sub

    Private Sub P103_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P103.DoubleClick
        On Error Resume Next
        DoubleClick(103)
    End Sub

    Private Sub P104_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P104.DoubleClick
        On Error Resume Next
        DoubleClick(104)
    End Sub
    Private Sub P105_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P105.DoubleClick
        On Error Resume Next
        DoubleClick(105)
    End Sub

    Private Sub P106_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P106.DoubleClick
        On Error Resume Next
        DoubleClick(106)
    End Sub

    Private Sub P107_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P107.DoubleClick
        On Error Resume Next
        DoubleClick(107)
    End Sub

    Private Sub P108_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P108.DoubleClick
        On Error Resume Next
        DoubleClick(108)
    End Sub

    Private Sub P109_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P109.DoubleClick
        On Error Resume Next
        DoubleClick(109)
    End Sub
    ''' <summary>
    ''' Assigning the designer-created control to the WithEvents field P110 is what attaches this
    ''' handler. A double-click therefore cannot reach DoubleClick(110) before that assignment has
    ''' happened.
    ''' </summary>
    Private Sub P110_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P110.DoubleClick
        On Error Resume Next
        DoubleClick(110)
    End Sub

    Private Sub P111_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P111.DoubleClick
        On Error Resume Next
        DoubleClick(111)
    End Sub

    Private Sub P112_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P112.DoubleClick
        On Error Resume Next
        DoubleClick(112)
    End Sub

    Private Sub P113_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P113.DoubleClick
        On Error Resume Next
        DoubleClick(113)
    End Sub

    Private Sub P114_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P114.DoubleClick
        On Error Resume Next
        DoubleClick(114)
    End Sub
    Private Sub P115_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P115.DoubleClick
        On Error Resume Next
        DoubleClick(115)
    End Sub

    Private Sub P116_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P116.DoubleClick
        On Error Resume Next
        DoubleClick(116)
    End Sub

    Private Sub P117_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P117.DoubleClick
        On Error Resume Next
        DoubleClick(117)
    End Sub

    Private Sub P118_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P118.DoubleClick
        On Error Resume Next
        DoubleClick(118)
    End Sub

    Private Sub P119_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P119.DoubleClick
        On Error Resume Next
        DoubleClick(119)
    End Sub
    Private Sub P120_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P120.DoubleClick
        On Error Resume Next
        DoubleClick(120)
    End Sub

    Private Sub P121_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P121.DoubleClick
        On Error Resume Next
        DoubleClick(121)
    End Sub

    Private Sub P122_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P122.DoubleClick
        On Error Resume Next
        DoubleClick(122)
    End Sub

    Private Sub P123_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P123.DoubleClick
        On Error Resume Next
        DoubleClick(123)
    End Sub

    Private Sub P124_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P124.DoubleClick
        On Error Resume Next
        DoubleClick(124)
    End Sub
    Private Sub P125_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P125.DoubleClick
        On Error Resume Next
        DoubleClick(125)
    End Sub

    Private Sub P126_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P126.DoubleClick
        On Error Resume Next
        DoubleClick(126)
    End Sub

    Private Sub P127_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P127.DoubleClick
        On Error Resume Next
        DoubleClick(127)
    End Sub

    Private Sub P128_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P128.DoubleClick
        On Error Resume Next
        DoubleClick(128)
    End Sub

    Private Sub P129_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P129.DoubleClick
        On Error Resume Next
        DoubleClick(129)
    End Sub
    Private Sub P130_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P130.DoubleClick
        On Error Resume Next
        DoubleClick(130)
    End Sub

    Private Sub P131_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P131.DoubleClick
        On Error Resume Next
        DoubleClick(131)
    End Sub

    Private Sub P132_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P132.DoubleClick
        On Error Resume Next
        DoubleClick(132)
    End Sub

    Private Sub P133_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P133.DoubleClick
        On Error Resume Next
        DoubleClick(133)
    End Sub

    Private Sub P134_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P134.DoubleClick
        On Error Resume Next
        DoubleClick(134)
    End Sub
    Private Sub P135_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P135.DoubleClick
        On Error Resume Next
        DoubleClick(135)
    End Sub

    Private Sub P136_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P136.DoubleClick
        On Error Resume Next
        DoubleClick(136)
    End Sub

    Private Sub P137_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P137.DoubleClick
        On Error Resume Next
        DoubleClick(137)
    End Sub

    Private Sub P138_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P138.DoubleClick
        On Error Resume Next
        DoubleClick(138)
    End Sub

    Private Sub P139_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P139.DoubleClick
        On Error Resume Next
        DoubleClick(139)
    End Sub
    Private Sub P140_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P140.DoubleClick
        On Error Resume Next
        DoubleClick(140)
    End Sub

    Private Sub P141_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P141.DoubleClick
        On Error Resume Next
        DoubleClick(141)
    End Sub

    Private Sub P142_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P142.DoubleClick
        On Error Resume Next
        DoubleClick(142)
    End Sub

    Private Sub P143_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P143.DoubleClick
        On Error Resume Next
        DoubleClick(143)
    End Sub

    Private Sub P144_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P144.DoubleClick
        On Error Resume Next
        DoubleClick(144)
    End Sub
    Private Sub P145_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P145.DoubleClick
        On Error Resume Next
        DoubleClick(145)
    End Sub

    Private Sub P146_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P146.DoubleClick
        On Error Resume Next
        DoubleClick(146)
    End Sub

    Private Sub P147_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P147.DoubleClick
        On Error Resume Next
        DoubleClick(147)
    End Sub

    Private Sub P148_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P148.DoubleClick
        On Error Resume Next
        DoubleClick(148)
    End Sub

    Private Sub P149_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P149.DoubleClick
        On Error Resume Next
        DoubleClick(149)
    End Sub
    ''' <summary>
    ''' When DoubleClick(150) fails, this handler drops the error and leaves no message, log entry
    ''' or result. If a double-click on P150 seems to do nothing, running under a debugger that
    ''' breaks on thrown exceptions shows the error that was discarded.
    ''' </summary>
    Private Sub P150_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P150.DoubleClick
        On Error Resume Next
        DoubleClick(150)
    End Sub

    Private Sub P151_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P151.DoubleClick
        On Error Resume Next
        DoubleClick(151)
    End Sub

    Private Sub P152_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P152.DoubleClick
        On Error Resume Next
        DoubleClick(152)
    End Sub

    Private Sub P153_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P153.DoubleClick
        On Error Resume Next
        DoubleClick(153)
    End Sub

    Private Sub P154_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P154.DoubleClick
        On Error Resume Next
        DoubleClick(154)
    End Sub
    Private Sub P155_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P155.DoubleClick
        On Error Resume Next
        DoubleClick(155)
    End Sub

    Private Sub P156_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P156.DoubleClick
        On Error Resume Next
        DoubleClick(156)
    End Sub

    Private Sub P157_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P157.DoubleClick
        On Error Resume Next
        DoubleClick(157)
    End Sub

    Private Sub P158_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P158.DoubleClick
        On Error Resume Next
        DoubleClick(158)
    End Sub

    Private Sub P159_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P159.DoubleClick
        On Error Resume Next
        DoubleClick(159)
    End Sub
    Private Sub P160_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P160.DoubleClick
        On Error Resume Next
        DoubleClick(160)
    End Sub

    Private Sub P161_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P161.DoubleClick
        On Error Resume Next
        DoubleClick(161)
    End Sub

    Private Sub P162_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P162.DoubleClick
        On Error Resume Next
        DoubleClick(162)
    End Sub

    Private Sub P163_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P163.DoubleClick
        On Error Resume Next
        DoubleClick(163)
    End Sub

    Private Sub P164_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P164.DoubleClick
        On Error Resume Next
        DoubleClick(164)
    End Sub
    Private Sub P165_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P165.DoubleClick
        On Error Resume Next
        DoubleClick(165)
    End Sub

    Private Sub P166_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P166.DoubleClick
        On Error Resume Next
        DoubleClick(166)
    End Sub

    Private Sub P167_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P167.DoubleClick
        On Error Resume Next
        DoubleClick(167)
    End Sub

    Private Sub P168_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P168.DoubleClick
        On Error Resume Next
        DoubleClick(168)
    End Sub

    Private Sub P169_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P169.DoubleClick
        On Error Resume Next
        DoubleClick(169)
    End Sub
    Private Sub P170_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P170.DoubleClick
        On Error Resume Next
        DoubleClick(170)
    End Sub

    Private Sub P171_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P171.DoubleClick
        On Error Resume Next
        DoubleClick(171)
    End Sub

    Private Sub P172_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P172.DoubleClick
        On Error Resume Next
        DoubleClick(172)
    End Sub

    Private Sub P173_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P173.DoubleClick
        On Error Resume Next
        DoubleClick(173)
    End Sub

    Private Sub P174_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P174.DoubleClick
        On Error Resume Next
        DoubleClick(174)
    End Sub
    Private Sub P175_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P175.DoubleClick
        On Error Resume Next
        ' An error can stop DoubleClick(175) partway through its work. Because this handler
        ' resumes instead of rolling anything back, whatever the call changed before the error
        ' stays changed.
        DoubleClick(175)
    End Sub

    Private Sub P176_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P176.DoubleClick
        On Error Resume Next
        DoubleClick(176)
    End Sub

    Private Sub P177_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P177.DoubleClick
        On Error Resume Next
        DoubleClick(177)
    End Sub

    Private Sub P178_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P178.DoubleClick
        On Error Resume Next
        DoubleClick(178)
    End Sub

    Private Sub P179_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P179.DoubleClick
        On Error Resume Next
        DoubleClick(179)
    End Sub
    Private Sub P180_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P180.DoubleClick
        On Error Resume Next
        DoubleClick(180)
    End Sub

    Private Sub P181_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P181.DoubleClick
        On Error Resume Next
        DoubleClick(181)
    End Sub

    Private Sub P182_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P182.DoubleClick
        On Error Resume Next
        DoubleClick(182)
    End Sub

    Private Sub P183_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P183.DoubleClick
        On Error Resume Next
        DoubleClick(183)
    End Sub

    Private Sub P184_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P184.DoubleClick
        On Error Resume Next
        DoubleClick(184)
    End Sub
    Private Sub P185_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P185.DoubleClick
        ' Neither parameter is read here. Calling P185_DoubleClick(Nothing, Nothing) from other
        ' form code would therefore do the same as a real double-click on P185.
        On Error Resume Next
        DoubleClick(185)
    End Sub

    Private Sub P186_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P186.DoubleClick
        On Error Resume Next
        DoubleClick(186)
    End Sub

    Private Sub P187_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P187.DoubleClick
        On Error Resume Next
        DoubleClick(187)
    End Sub

    Private Sub P188_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P188.DoubleClick
        On Error Resume Next
        DoubleClick(188)
    End Sub

    Private Sub P189_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P189.DoubleClick
        On Error Resume Next
        DoubleClick(189)
    End Sub
    Private Sub P190_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P190.DoubleClick
        On Error Resume Next
        DoubleClick(190)
    End Sub

    Private Sub P191_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P191.DoubleClick
        On Error Resume Next
        DoubleClick(191)
    End Sub

    Private Sub P192_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P192.DoubleClick
        On Error Resume Next
        DoubleClick(192)
    End Sub

    Private Sub P193_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P193.DoubleClick
        On Error Resume Next
        DoubleClick(193)
    End Sub

    Private Sub P194_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P194.DoubleClick
        On Error Resume Next
        DoubleClick(194)
    End Sub
    Private Sub P195_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P195.DoubleClick
        On Error Resume Next
        DoubleClick(195)
    End Sub

    Private Sub P196_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P196.DoubleClick
        On Error Resume Next
        DoubleClick(196)
    End Sub

    Private Sub P197_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P197.DoubleClick
        On Error Resume Next
        DoubleClick(197)
    End Sub

    Private Sub P198_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P198.DoubleClick
        On Error Resume Next
        ' Across all DoubleClick handlers the lowest argument is 4 and the highest is 199. This
        ' region never calls DoubleClick with 1, 2 or 3 or with anything above 199.
        DoubleClick(198)
    End Sub

    ''' <summary>
    ''' The DoubleClick numbering runs without gaps from 4 to 199. A thumbnail control with no
    ''' handler of this form does not react to a double-click through this region.
    ''' </summary>
    Private Sub P199_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P199.DoubleClick
        On Error Resume Next
        ' 199 is the top of the range. A DoubleClick handler for a higher thumbnail would need its
        ' own Handles clause and its own literal, and nothing here picks up a new control by
        ' itself.
        DoubleClick(199)
    End Sub

    ''' <summary>
    ''' The MouseUp handlers map the released button to an action on this thumbnail. Left calls
    ''' Auswaehlen and Right calls Markieren, each with the thumbnail number. Middle calls
    ''' onePageDown, which takes no number. As with DoubleClick, the number 4 is typed in and must
    ''' match the control named in the Handles clause.
    ''' </summary>
    Private Sub P4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P4.MouseUp
        ' An error raised in Auswaehlen, Markieren or onePageDown is dropped here too. Execution
        ' resumes at the next If, and its test is false for the button already handled, so nothing
        ' else runs after the error.
        On Error Resume Next
        ' In Windows Forms, a double-click raises MouseUp after the first click and again after
        ' the DoubleClick event. A left double-click on P4 therefore runs Auswaehlen(4), then
        ' DoubleClick(4), then Auswaehlen(4) again. Anything DoubleClick changes can be touched
        ' again by that second Auswaehlen call, so the order matters when either routine is
        ' changed.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(4)
        ' The three tests are separate If statements, not ElseIf. On MouseUp, e.Button holds the
        ' single button that was released, and each test compares with equality, so at most one
        ' branch runs per event. A release of any other button, such as XButton1 or XButton2,
        ' matches none of the tests and does nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(4)
        ' onePageDown is not given the thumbnail number. A middle-button release therefore has the
        ' same effect over any thumbnail from P4 to P16, and which control received it does not
        ' matter.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    ''' <summary>
    ''' This handler has the same dispatch as P4, with 5 as the number. Auswaehlen(5) and
    ''' Markieren(5) must keep naming P5, the control in the Handles clause.
    ''' </summary>
    Private Sub P5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P5.MouseUp
        On Error Resume Next
        ' Windows Forms captures the mouse on the control where a button goes down, and MouseUp
        ' goes to that control. Pressing left on P5 and releasing over P6 therefore calls
        ' Auswaehlen(5), not Auswaehlen(6).
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(5)
        ' The handler does not look at Shift, Ctrl or Alt. A right release with Ctrl held calls
        ' Markieren(5) just like a plain right release, and the same holds for Auswaehlen on the
        ' left button.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(5)
        ' Whatever onePageDown changes, the next release over P5 still passes 5 to Auswaehlen or
        ' Markieren, because the number is written into the code and not read from the control's
        ' current state.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    ''' <summary>
    ''' Because this handler uses MouseUp and not Click or MouseClick, it runs even when the button
    ''' is released outside P6's bounds. A left press on P6 that is dragged off the form and
    ''' released there still calls Auswaehlen(6).
    ''' </summary>
    Private Sub P6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P6.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(6)
        ' e.Clicks is not read, so each right release makes exactly one call. Two quick right
        ' clicks on P6 call Markieren(6) twice in a row.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(6)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub P7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P7.MouseUp
        On Error Resume Next
        ' The three tests can appear in any order without changing behaviour, because at most one
        ' of them matches a given release.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(7)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(7)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub P8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P8.MouseUp
        On Error Resume Next
        ' MouseButtons is a flags enumeration, and each test uses plain equality. A value that
        ' held two buttons at once would equal none of Left, Right or Middle, and nothing would
        ' run.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(8)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(8)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub
    Private Sub P9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P9.MouseUp
        On Error Resume Next
        ' e.X and e.Y are not used, so where the pointer sits inside P9 makes no difference.
        ' Together with mouse capture, any release that began with a press on P9 gives the same
        ' call.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(9)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(9)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub P10_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P10.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(10)
        ' Markieren is reached only by a real right-button release. The keyboard context-menu key
        ' and Shift+F10 raise no MouseUp, so they do not call Markieren(10).
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(10)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub
    Private Sub P11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P11.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(11)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(11)
        ' Turning the mouse wheel raises MouseWheel, not MouseUp, so scrolling over P11 does not
        ' call onePageDown. Only pressing and releasing the middle button does.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub P12_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P12.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(12)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(12)
        ' Each middle release calls onePageDown once. A quick middle double-click over P12
        ' produces two MouseUp events and therefore two onePageDown calls.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub P13_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P13.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(13)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(13)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    ''' <summary>
    ''' In each MouseUp handler the number appears three times: in the Handles clause, in Auswaehlen
    ''' and in Markieren. All three must show 14 here, while a DoubleClick handler has only two
    ''' places to keep in step.
    ''' </summary>
    Private Sub P14_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P14.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(14)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(14)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    ''' <summary>
    ''' A disabled P15 receives no mouse events. While P15.Enabled is False, none of Auswaehlen(15),
    ''' Markieren(15) or onePageDown is reached through this handler.
    ''' </summary>
    Private Sub P15_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P15.MouseUp
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(15)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(15)
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    ''' <summary>
    ''' P16 has the highest-numbered MouseUp handler in this region. The MouseUp handlers cover 13
    ''' thumbnails, P4 through P16, while DoubleClick handlers cover all 196 from P4 to P199.
    ''' </summary>
    Private Sub P16_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P16.MouseUp
        On Error Resume Next
        ' Like every MouseUp handler here, this one runs on the release that also ends a
        ' double-click. A left double-click on P16 calls Auswaehlen(16) on both releases, with
        ' DoubleClick(16) between them.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Auswaehlen(16)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then Markieren(16)
        ' A failure inside onePageDown is dropped by the On Error Resume Next at the top of this
        ' Sub. A middle release over P16 that fails therefore ends without a message, and any
        ' paging done before the error remains.
        If e.Button = System.Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

#End Region
End Class
