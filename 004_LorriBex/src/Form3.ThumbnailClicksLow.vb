Imports System.Data.OleDb

Partial Public Class Form3
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Every P-handler in this file follows the same pattern. The thumbnail's number, taken from the
  ''' digits of its control name, goes to Auswaehlen on a left release and to Markieren on a right
  ''' release, and a middle release calls onePageDown. The Handles clause binds only while P17 is a
  ''' WithEvents field of this partial class, so a control renamed in the designer must be renamed
  ''' here too.
  ''' </summary>
  Private Sub P17_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P17.MouseUp
    ' An error raised in Auswaehlen, Markieren or onePageDown that is not handled there comes back
    ' to this handler, and execution goes on with the next If. The button tests exclude one
    ' another, so the rest of the handler then does nothing and the click ends without any
    ' message.
    On Error Resume Next
    ' This literal must equal the digits in the control name. A copied handler that keeps the old
    ' number selects or marks another photo, and nothing checks this at run time.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(17)
    ' These tests compare MouseButtons with equality, not as flags. A release reporting XButton1,
    ' XButton2 or None matches none of the three, and the event is ignored.
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(17)
    ' onePageDown takes no index, so the page advances the same way whichever thumbnail receives
    ' the middle release.
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' A press on P18 gives it the mouse capture, so the matching MouseUp comes to P18 even when the
  ''' pointer moves off before release. A press here that is dragged onto P19, or outside the form,
  ''' and released there still runs this handler with 18.
  ''' </summary>
  Private Sub P18_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P18.MouseUp
    On Error Resume Next
    ' MouseEventArgs carries no modifier keys, and this handler does not read
    ' Control.ModifierKeys. A Shift or Ctrl left release therefore calls Auswaehlen(18) exactly as
    ' a plain left release does.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(18)
    ' A double right click raises MouseUp twice, and e.Clicks is not checked. Markieren(18)
    ' therefore runs twice in a row with the same index.
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(18)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub

  ''' <summary>
  ''' The sender argument is never read, and the index comes only from the literal. If a second
  ''' Handles entry attached this method to another control, releases on that control would also
  ''' pass 19.
  ''' </summary>
  Private Sub P19_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P19.MouseUp
    ' Visual Basic does not allow On Error and a Try block in the same method. Any structured
    ' exception handling added here requires this statement to be removed first.
    On Error Resume Next
    ' Trace of a plain left release over P19: the first test matches and calls Auswaehlen(19). The
    ' Right and Middle tests are then both false, so neither Markieren nor onePageDown runs.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(19)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(19)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Assigning another control to the WithEvents field P20 unhooks this handler from the old
  ''' control and hooks it to the new one. The handler follows whatever control the field holds at
  ''' the time of the release.
  ''' </summary>
  Private Sub P20_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P20.MouseUp
    ' If Auswaehlen or Markieren fails partway, whatever it changed before the error stays
    ' changed. This handler only resumes at the next test and undoes nothing.
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(20)
    ' Suppose left is held and right is pressed and released over P20. On that release e.Button is
    ' Right alone, so only Markieren(20) runs. Releasing left afterwards raises a separate event
    ' that calls Auswaehlen(20).
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(20)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' A disabled or hidden control receives no mouse messages. While P21 is in either state, none of
  ''' its releases reach Auswaehlen, Markieren or onePageDown.
  ''' </summary>
  Private Sub P21_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P21.MouseUp
    On Error Resume Next
    ' When an error is swallowed by Resume Next, this handler neither reads nor clears the Err
    ' object.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(21)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(21)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Deleting P22 in the designer also removes its WithEvents field, and this Handles clause then
  ''' fails to compile. The handler has to be removed or re-pointed together with the control.
  ''' </summary>
  Private Sub P22_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P22.MouseUp
    On Error Resume Next
    ' The handler runs on the UI thread, and Auswaehlen(22) must return before the form takes the
    ' next queued message. Quick clicks on several thumbnails are therefore handled one at a time,
    ' in the order they arrived.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(22)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(22)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Only pointer input raises MouseUp. Pressing a key while P23 has focus never calls
  ''' Auswaehlen(23) through this handler.
  ''' </summary>
  Private Sub P23_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P23.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(23)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(23)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' These handlers are Private, but any partial file of Form3 can call P24_MouseUp directly with a
  ''' MouseEventArgs it builds. That runs the same branches as a real release on thumbnail 24.
  ''' </summary>
  Private Sub P24_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P24.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(24)
    ' Auswaehlen and Markieren are called as statements. If either one is a Function, its result
    ' is discarded here and cannot affect the later tests.
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(24)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Counting P17 as the first, P25 is the ninth handler in this file (25 − 17 + 1 = 9). Its
  ''' literal 25 is passed as written, not shifted to a zero-based position such as 8.
  ''' </summary>
  Private Sub P25_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P25.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(25)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(25)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' P26 has a middle-button test, so a middle release over this thumbnail pages down like the
  ''' others. Its left and right branches match the other handlers.
  ''' </summary>
  Private Sub P26_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P26.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(26)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(26)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P27_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P27.MouseUp
    On Error Resume Next
    ' Each release reports a single button value, so at most one of the three tests is true.
    ' Reordering the If lines in P27 would not change which method runs.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(27)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(27)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P28_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P28.MouseUp
    On Error Resume Next
    ' Trace for P28: a left release calls Auswaehlen(28), a right release calls Markieren(28), and
    ' a middle release calls onePageDown. No release passes 28 to onePageDown.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(28)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(28)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Each handler writes its number twice, once for Auswaehlen and once for Markieren. If only one
  ''' of them is edited, left and right releases on P29 act on two different indices.
  ''' </summary>
  Private Sub P29_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P29.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(29)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(29)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P30_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P30.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(30)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(30)
    ' onePageDown is the last statement. If it raises an error, Resume Next moves straight to End
    ' Sub, and the handler returns as if the call had finished.
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P31_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P31.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(31)
    ' If Markieren(31) raises an error, execution resumes at the Middle test. That test is false
    ' for a right release, so the handler simply returns.
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(31)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P32_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P32.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(32)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(32)
    ' Turning the mouse wheel raises MouseWheel, not MouseUp. Only pressing and releasing the
    ' wheel as a button reaches onePageDown through P32.
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P33_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P33.MouseUp
    On Error Resume Next
    ' e.X and e.Y are ignored, so a left release anywhere on P33, or outside it after a press on
    ' it, gives the same call Auswaehlen(33).
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(33)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(33)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P34_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P34.MouseUp
    On Error Resume Next
    ' MouseButtons.Left is 1048576 and Right is 2097152. A value carrying both bits, 3145728,
    ' would fail both equality tests, where a flag test with And would match each.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(34)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(34)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' These are single-line If statements. A second statement added after a colon on the same line
  ''' would also run only when the condition holds, not on every release.
  ''' </summary>
  Private Sub P35_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P35.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(35)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(35)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P36_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P36.MouseUp
    On Error Resume Next
    ' Trace of a right release on P36: the Left test is false, Markieren(36) runs, and the Middle
    ' test is false. Only one call is made.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(36)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(36)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P37_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P37.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(37)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(37)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' If code elsewhere also runs AddHandler P38.MouseUp with this method, the method is subscribed
  ''' twice. Each release would then call Auswaehlen(38) or Markieren(38) twice.
  ''' </summary>
  Private Sub P38_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P38.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(38)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(38)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P39_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P39.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(39)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(39)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' P40 is the 24th of the 71 handlers that span 17 to 87 (40 − 17 + 1 = 24).
  ''' </summary>
  Private Sub P40_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P40.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(40)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(40)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P41_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P41.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(41)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(41)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Only this literal decides the number passed on. Moving or reordering thumbnails in the
  ''' designer changes nothing here unless the literals are edited as well.
  ''' </summary>
  Private Sub P42_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P42.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(42)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(42)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P43_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P43.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(43)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(43)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' A press that starts on another control and is released over P44 does not run this handler. The
  ''' other control holds the capture and receives that MouseUp.
  ''' </summary>
  Private Sub P44_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P44.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(44)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(44)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P45_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P45.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(45)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(45)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Nothing here checks what P46 currently shows. Any handling of an empty thumbnail is left to
  ''' Auswaehlen and Markieren.
  ''' </summary>
  Private Sub P46_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P46.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(46)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(46)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P47_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P47.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(47)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(47)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P48_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P48.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(48)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(48)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P49_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P49.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(49)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(49)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P50_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P50.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(50)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(50)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P51_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P51.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(51)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(51)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P52_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P52.MouseUp
    ' P52 is the 36th of the 71 handlers, the middle of the range: 35 handlers come before it (17
    ' to 51) and 35 after it (53 to 87).
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(52)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(52)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P53_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P53.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(53)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(53)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P54_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P54.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(54)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(54)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P55_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P55.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(55)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(55)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' A right release on P56 with Ctrl held still calls Markieren(56). No handler in this file has a
  ''' separate modified-click path.
  ''' </summary>
  Private Sub P56_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P56.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(56)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(56)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P57_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P57.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(57)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(57)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P58_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P58.MouseUp
    On Error Resume Next
    ' Trace for P58: a left release calls Auswaehlen(58), and the two tests after it are evaluated
    ' but both are false.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(58)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(58)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' A press here followed by a release over another thumbnail still reports 59. The capture keeps
  ''' the event on P59 whatever lies under the pointer at release.
  ''' </summary>
  Private Sub P59_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P59.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(59)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(59)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P60_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P60.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(60)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(60)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P61_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P61.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(61)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(61)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P62_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P62.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(62)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(62)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P63_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P63.MouseUp
    On Error Resume Next
    ' The digits must stay in order. If this literal were 36 instead of 63, a left release on P63
    ' would call Auswaehlen(36), the same index P36 passes, and both controls would act alike.
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(63)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(63)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P64_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P64.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(64)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(64)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P65_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P65.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(65)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(65)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' A left double click on P66 raises MouseUp twice, so Auswaehlen(66) is called twice with the
  ''' same value.
  ''' </summary>
  Private Sub P66_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P66.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(66)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(66)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P67_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P67.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(67)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(67)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P68_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P68.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(68)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(68)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P69_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P69.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(69)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(69)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' P70 has 17 handlers after it, up to P87 (87 − 70 = 17). Any change to the handler pattern has
  ''' to be repeated in each of them.
  ''' </summary>
  Private Sub P70_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P70.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(70)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(70)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P71_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P71.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(71)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(71)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P72_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P72.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(72)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(72)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P73_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P73.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(73)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(73)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Adding a branch for XButton1 or XButton2 would need its own equality test. None of the three
  ''' tests here ever matches those buttons.
  ''' </summary>
  Private Sub P74_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P74.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(74)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(74)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P75_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P75.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(75)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(75)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P76_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P76.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(76)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(76)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P77_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P77.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(77)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(77)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' Holding middle and releasing right over P78 reports Right only, so Markieren(78) runs and the
  ''' page does not change.
  ''' </summary>
  Private Sub P78_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P78.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(78)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(78)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P79_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P79.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(79)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(79)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P80_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P80.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(80)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(80)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P81_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P81.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(81)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(81)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P82_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P82.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(82)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(82)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' While Auswaehlen(83) is still running, a second click on another thumbnail waits in the
  ''' message queue. The second handler starts only after this one returns.
  ''' </summary>
  Private Sub P83_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P83.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(83)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(83)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P84_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P84.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(84)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(84)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P85_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P85.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(85)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(85)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  Private Sub P86_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P86.MouseUp
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(86)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(86)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
  ''' <summary>
  ''' P87 is the highest index handled in this file. The handlers cover 17 to 87 without gaps, so
  ''' Auswaehlen and Markieren receive every value in that range.
  ''' </summary>
  Private Sub P87_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P87.MouseUp
    ' Adding a thumbnail to the designer does nothing until a handler like these, with its own
    ' Handles clause and literal, exists for it. This method passes 87 and no other number.
    On Error Resume Next
    If e.Button = Windows.Forms.MouseButtons.Left Then Auswaehlen(87)
    If e.Button = Windows.Forms.MouseButtons.Right Then Markieren(87)
    If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
  End Sub
End Class
