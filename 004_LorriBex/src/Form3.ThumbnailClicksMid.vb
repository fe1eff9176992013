' Routes mouse-button releases on the numbered controls P88 through P158 to three form-level
' calls. A left release calls Auswaehlen with the control's own number, a right release calls
' Markieren with that number, and a middle release calls onePageDown with no argument. Each
' handler is bound to its control only by its Handles clause, and the integer literal inside it is
' the only link between that control and its number, so the two must always agree. The handlers
' keep no state of their own, so any state change happens inside the three called methods. Every
' handler begins with On Error Resume Next, so a runtime error in any call is dropped rather than
' reaching the Windows Forms event loop.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when a button is released over P88, not when it is pressed. A press followed by a
    ''' release therefore triggers exactly one call, and a press with no release here triggers none.
    ''' In Windows Forms the control that received the press normally captures the mouse, so the
    ''' release is reported to P88 even if the pointer has moved off it.
    ''' </summary>
    Private Sub P88_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P88.MouseUp
        ' On Error Resume Next stays active until End Sub. If Auswaehlen(88) raises an error,
        ' execution resumes at the following If, the right and middle tests run on the same
        ' e.Button, and no exception leaves the handler.
        On Error Resume Next
        ' e.Button is tested for equality, not with And. MouseButtons.Left is the flag value
        ' 1048576, so this test matches only when that single flag is set. A value carrying two
        ' flags, for example Left Or Right, would match none of the three tests.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The literal 88 is what ties this control to its number. A left release on P88 sends
            ' exactly 88 and never a value read from sender or from the control itself.
            Auswaehlen(88)
        End If
        ' Three separate Ifs are used instead of ElseIf. A single-button value can satisfy only
        ' one of them, so their order does not change the result; the separate tests matter only
        ' in that each one still runs after an earlier call has failed under Resume Next.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right release sends the same number that a left release sends, so Auswaehlen and
            ' Markieren both receive a value that identifies P88 in the same way.
            Markieren(88)
        End If
        ' MouseButtons.Middle is 4194304. Any button that matches none of the three tests, such as
        ' XButton1, XButton2 or None, falls through every If and the handler does nothing.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' onePageDown takes no argument, so a middle release gives the same call on P88 as on
            ' any other control in this range; which thumbnail was clicked is not passed on.
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P89 follows the same template with the literal 89. When a handler is copied for a new
    ''' control, both the Handles target and the number must be changed together; for example, a
    ''' copy that handles P89 but still passes 88 would make a left release on P89 reach Auswaehlen
    ''' as 88.
    ''' </summary>
    Private Sub P89_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P89.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left release on P89 passes 89. This is one more than the value for P88, and the
            ' numbers stay contiguous and in step with the control names from 88 to 158.
            Auswaehlen(89)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(89)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The sender parameter is never read. Each handler hard-codes its own number instead of
    ''' deriving it from the control that raised the event, which is why there is one method per
    ''' control.
    ''' </summary>
    Private Sub P90_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P90.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(90)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' For P90, a right release passes 90. Because Resume Next is in force, a failure
            ' inside Markieren(90) still lets the middle-button test run, and that test is false
            ' for a right release.
            Markieren(90)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' The Handles clause on P91.MouseUp requires P91 to be a WithEvents member of Form3 that
    ''' exposes a MouseUp event with this signature; if the member is renamed, the clause must be
    ''' renamed with it or compilation fails.
    ''' </summary>
    Private Sub P91_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P91.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(91)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(91)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' A middle release on P91 calls onePageDown exactly once, the same as on P88; as a
            ' worked case, four middle releases on any mix of these controls result in four
            ' onePageDown calls.
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Within P92's handler, the three tests together form an exhaustive mapping for single
    ''' buttons: Left goes to Auswaehlen(92), Right goes to Markieren(92), Middle goes to
    ''' onePageDown, and anything else produces no call.
    ''' </summary>
    Private Sub P92_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P92.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(92)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(92)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' A release on P93 is handled the same way; the only value that changes from handler to
    ''' handler is the integer literal, here 93.
    ''' </summary>
    Private Sub P93_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P93.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(93)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(93)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            ' A middle release ignores the control's number, so onePageDown must work out its own
            ' position from form state rather than from this handler.
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P94, Auswaehlen receives 94. Any range check on the number therefore has to be done
    ''' inside Auswaehlen, because this handler passes the literal unchanged.
    ''' </summary>
    Private Sub P94_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P94.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(94)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(94)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P95 uses the same three-way dispatch. If Auswaehlen(95) throws, the error is swallowed and
    ''' the right test still runs; it is false on a left release, so Markieren is not also called.
    ''' </summary>
    Private Sub P95_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P95.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(95)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(95)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P96 passes 96. The handlers form one arithmetic sequence, so the number passed always equals
    ''' the digits in the control's name; 96 for P96, 100 for P100.
    ''' </summary>
    Private Sub P96_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P96.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(96)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(96)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P97, the release of any button other than left, right or middle leaves the form
    ''' untouched, because no Else branch exists in any of these handlers.
    ''' </summary>
    Private Sub P97_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P97.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(97)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(97)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' Releasing the left button on P98 sends 98 to Auswaehlen before any other test runs; the call
    ''' completes, or is abandoned on error, before the right-button test is reached.
    ''' </summary>
    Private Sub P98_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P98.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(98)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(98)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P99 is the last two-digit handler. The literal 99 is passed as an Integer, like every other
    ''' number in this range, so no handler needs a conversion when moving from 99 to 100.
    ''' </summary>
    Private Sub P99_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P99.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(99)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(99)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P100 passes 100. As a worked case, a left release here calls Auswaehlen(100), a right
    ''' release calls Markieren(100), and a middle release calls onePageDown(), which is the same as
    ''' the middle release on P99.
    ''' </summary>
    Private Sub P100_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P100.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(100)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(100)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P101, the value of e.Button is read afresh in each If. Nothing in the handler assigns to
    ''' e, so all three tests see the same button value.
    ''' </summary>
    Private Sub P101_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P101.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(101)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(101)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P102 uses the same dispatch; the number sent for a left release and for a right release is
    ''' 102 in both cases.
    ''' </summary>
    Private Sub P102_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P102.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(102)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(102)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' A failing call in P103's handler leaves no trace, because Resume Next discards the error and
    ''' Err is not inspected afterwards. A caller cannot tell a failed Auswaehlen(103) apart from
    ''' one that succeeded.
    ''' </summary>
    Private Sub P103_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P103.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(103)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(103)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P104 passes 104. The handlers are bound statically through Handles, so no AddHandler or
    ''' RemoveHandler call is needed for them to fire once the form has created its controls.
    ''' </summary>
    Private Sub P104_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P104.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(104)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(104)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P105, if Markieren(105) fails partway, any changes it made before the error stay in
    ''' place, because this handler has no rollback and continues straight on to the middle-button
    ''' test.
    ''' </summary>
    Private Sub P105_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P105.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(105)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(105)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P106 follows the same pattern. Since only one call can run per release, a single click never
    ''' triggers both Auswaehlen and Markieren for 106.
    ''' </summary>
    Private Sub P106_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P106.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(106)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(106)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P107 passes 107. Left-handed mouse settings swap which physical button Windows reports as
    ''' Left and Right, so the mapping here follows the reported button value, not the physical
    ''' position of the button.
    ''' </summary>
    Private Sub P107_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P107.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(107)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(107)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P108, a middle release after a left release leads to Auswaehlen(108) followed by
    ''' onePageDown(); each release is handled independently with no memory of the earlier one.
    ''' </summary>
    Private Sub P108_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P108.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(108)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(108)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P109 uses the literal 109. Because the number is written out in the code, reordering
    ''' controls in the layout does not change the value sent.
    ''' </summary>
    Private Sub P109_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P109.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(109)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(109)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P110 passes 110 to whichever of Auswaehlen or Markieren matches the button.
    ''' </summary>
    Private Sub P110_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P110.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(110)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(110)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P111, Resume Next also covers the comparisons themselves, but the comparisons read only
    ''' e.Button, so in practice only the three calls can raise errors here.
    ''' </summary>
    Private Sub P111_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P111.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(111)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(111)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P112 dispatches in the same way. A double-click produces two MouseUp events, so
    ''' Auswaehlen(112) is called twice, once for each release.
    ''' </summary>
    Private Sub P112_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P112.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(112)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(112)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P113 passes 113. Holding Ctrl or Shift does not change anything here, because modifier keys
    ''' are not part of e.Button and these handlers do not read ModifierKeys.
    ''' </summary>
    Private Sub P113_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P113.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(113)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(113)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P114, the pointer coordinates e.X and e.Y are not used. Any release over the control
    ''' counts the same, whatever point within it was clicked.
    ''' </summary>
    Private Sub P114_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P114.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(114)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(114)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P115 sends 115. This handler and every other one in the range returns nothing and sets no
    ''' Handled flag, so other MouseUp subscribers on P115, if any are attached, still run.
    ''' </summary>
    Private Sub P115_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P115.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(115)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(115)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P116 dispatches with 116; it is the 29th handler in this range, counting P88 as the first.
    ''' </summary>
    Private Sub P116_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P116.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(116)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(116)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P117, a middle release runs onePageDown even when no left or right action has happened
    ''' before, so page movement does not depend on any earlier click.
    ''' </summary>
    Private Sub P117_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P117.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(117)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(117)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P118 passes 118 under the same rules.
    ''' </summary>
    Private Sub P118_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P118.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(118)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(118)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P119 sends 119. Each call runs on the UI thread inside the event, so a slow Auswaehlen or
    ''' Markieren delays painting until it returns.
    ''' </summary>
    Private Sub P119_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P119.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(119)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(119)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P120 passes 120. A middle release here and a middle release on P88 have the same effect,
    ''' because onePageDown receives no index from either one.
    ''' </summary>
    Private Sub P120_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P120.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(120)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(120)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P121, if a new mouse button action is added, it has to be added to each of the 71
    ''' handlers separately, because no shared method holds the dispatch.
    ''' </summary>
    Private Sub P121_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P121.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(121)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(121)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P122 passes 122 to both Auswaehlen and Markieren.
    ''' </summary>
    Private Sub P122_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P122.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(122)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(122)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P123 follows the template exactly; the only change from P122 is that every literal goes up
    ''' by one.
    ''' </summary>
    Private Sub P123_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P123.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(123)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(123)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P124, any error from onePageDown is also swallowed. Because it is the last statement in
    ''' the handler, execution resumes at End Sub and the event completes normally.
    ''' </summary>
    Private Sub P124_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P124.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(124)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(124)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P125 passes 125. A drag that begins on another control and is released over P125 is normally
    ''' reported to the control where the press began, so this handler may not run at all.
    ''' </summary>
    Private Sub P125_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P125.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(125)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(125)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P126 dispatches with 126.
    ''' </summary>
    Private Sub P126_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P126.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(126)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(126)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P127, the value 127 is passed as an Integer literal, so there is no narrowing to Byte;
    ''' even if a parameter of that type were used, 127 through 158 would still be in range.
    ''' </summary>
    Private Sub P127_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P127.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(127)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(127)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P128 passes 128 under the same left, right and middle rules as every handler in the range.
    ''' </summary>
    Private Sub P128_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P128.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(128)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(128)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P129 sends 129. The number for any control P&lt;n&gt; in this range is n, so between 88 and
    ''' 158 no value is skipped or repeated.
    ''' </summary>
    Private Sub P129_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P129.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(129)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(129)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P130 dispatches with 130.
    ''' </summary>
    Private Sub P130_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P130.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(130)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(130)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P131, a right release calls only Markieren(131). A right-button context menu attached to
    ''' P131, if it has one, is separate from this handler and is not stopped by it.
    ''' </summary>
    Private Sub P131_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P131.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(131)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(131)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P132 passes 132.
    ''' </summary>
    Private Sub P132_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P132.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(132)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(132)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P133 follows the same three tests; a wheel scroll is not a button release and does not raise
    ''' MouseUp, so it never reaches onePageDown through this handler.
    ''' </summary>
    Private Sub P133_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P133.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(133)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(133)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P134 passes 134.
    ''' </summary>
    Private Sub P134_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P134.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(134)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(134)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P135, a right release calls Markieren(135). A left release then calls Auswaehlen(135),
    ''' and the order in which the two calls run matches the order of the releases.
    ''' </summary>
    Private Sub P135_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P135.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(135)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(135)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P136 dispatches with 136.
    ''' </summary>
    Private Sub P136_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P136.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(136)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(136)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P137 passes 137. Disabled controls do not raise MouseUp, so while P137 is disabled none of
    ''' the three calls can come from it.
    ''' </summary>
    Private Sub P137_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P137.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(137)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(137)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P138 dispatches with 138.
    ''' </summary>
    Private Sub P138_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P138.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(138)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(138)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P139, the handler is Private. Other code calls Auswaehlen or Markieren directly rather
    ''' than going through these handlers.
    ''' </summary>
    Private Sub P139_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P139.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(139)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(139)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P140 passes 140.
    ''' </summary>
    Private Sub P140_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P140.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(140)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(140)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P141 dispatches with 141 for left and right; the middle branch is identical across all
    ''' handlers.
    ''' </summary>
    Private Sub P141_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P141.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(141)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(141)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P142 passes 142. If the number of thumbnails changes, handlers for removed controls must be
    ''' deleted too, because a Handles clause that names a missing member does not compile.
    ''' </summary>
    Private Sub P142_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P142.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(142)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(142)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P143 dispatches with 143.
    ''' </summary>
    Private Sub P143_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P143.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(143)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(143)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P144, Auswaehlen and Markieren are reached only by a button release and never by
    ''' keyboard focus plus Enter, since only MouseUp is handled here.
    ''' </summary>
    Private Sub P144_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P144.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(144)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(144)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P145 passes 145.
    ''' </summary>
    Private Sub P145_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P145.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(145)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(145)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P146 dispatches with 146.
    ''' </summary>
    Private Sub P146_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P146.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(146)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(146)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P147 passes 147; a middle release calls onePageDown, the same as from the other 70 handlers.
    ''' </summary>
    Private Sub P147_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P147.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(147)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(147)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P148 dispatches with 148.
    ''' </summary>
    Private Sub P148_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P148.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(148)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(148)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P149 passes 149.
    ''' </summary>
    Private Sub P149_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P149.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(149)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(149)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P150, a left release calls Auswaehlen(150). That is 62 above the first number in the
    ''' range, which is 88, matching P150's position as the 63rd handler.
    ''' </summary>
    Private Sub P150_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P150.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(150)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(150)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P151 dispatches with 151.
    ''' </summary>
    Private Sub P151_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P151.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(151)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(151)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P152 passes 152.
    ''' </summary>
    Private Sub P152_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P152.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(152)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(152)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P153 dispatches with 153.
    ''' </summary>
    Private Sub P153_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P153.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(153)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(153)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' For P154, the three calls are independent: none of them returns a value that this handler
    ''' reads or passes on.
    ''' </summary>
    Private Sub P154_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P154.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(154)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(154)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P155 passes 155.
    ''' </summary>
    Private Sub P155_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P155.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(155)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(155)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P156 dispatches with 156.
    ''' </summary>
    Private Sub P156_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P156.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(156)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(156)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P157 passes 157.
    ''' </summary>
    Private Sub P157_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P157.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(157)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(157)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

    ''' <summary>
    ''' P158 closes the range. It passes 158, so the numbers sent from this file run from 88 to 158
    ''' inclusive, which is 71 values, one per handler.
    ''' </summary>
    Private Sub P158_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P158.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(158)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(158)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub

End Class
