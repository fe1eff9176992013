' Routes mouse-button releases on the thumbnail controls P159 through P199 of Form3 to three form
' routines defined elsewhere in the class. Each handler is bound by its Handles clause to exactly
' one control and hard-codes that control's number. A left release passes the number to
' Auswaehlen, a right release passes it to Markieren, and a middle release calls onePageDown with
' no number at all. The handlers keep no state of their own, so anything they change lives in
' those routines. Every handler uses On Error Resume Next, so an error raised by any of these
' calls is dropped silently and the handler carries on.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing
Partial Public Class Form3
	Inherits System.Windows.Forms.Form
#Region "Windows Code"
	
	''' <summary>
	''' Runs only for P159, because the Handles clause names that control, which must be declared
	''' WithEvents in another part of Form3. The literal 159 below must match the control's suffix,
	''' or releases over P159 reach a different thumbnail index.
	''' </summary>
	Private Sub P159_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P159.MouseUp
		' A run-time error inside any call below is discarded and execution resumes at the next
		' statement, so no exception from Auswaehlen, Markieren or onePageDown ever leaves this
		' handler.
		On Error Resume Next
		' e.Button holds the button that was released and is compared by equality, so XButton1,
		' XButton2 or None match none of the three tests and the release does nothing.
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(159)
		End If
		
		' These are separate If blocks rather than ElseIf, but only one branch can run per release
		' because e.Button names one button.
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(159)
		End If
		
		' The middle branch ignores the thumbnail it came from, so releasing over P159 or over
		' P199 makes the same onePageDown() call.
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Same scheme with the index 160. For example, a left release over P160 runs Auswaehlen(160),
	''' and the Right and Middle tests are still evaluated but fail.
	''' </summary>
	Private Sub P160_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P160.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(160)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(160)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P161, a right release calls Markieren(161). The Left test is checked first and fails,
	''' and the Middle test is checked afterwards and fails.
	''' </summary>
	Private Sub P161_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P161.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(161)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(161)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Handler for P162. sender is never read, so the index comes only from the literal 162 and not
	''' from the control that raised the event.
	''' </summary>
	Private Sub P162_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P162.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(162)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(162)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P163 the index is 163. The indices in this region run consecutively from 159 to 199, one
	''' per control, for 41 handlers in all.
	''' </summary>
	Private Sub P163_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P163.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(163)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(163)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P164 the index is 164. Releasing the left button calls Auswaehlen(164) once, and
	''' releasing the right button over the same thumbnail calls Markieren(164) instead.
	''' </summary>
	Private Sub P164_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P164.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(164)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(164)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Handler for P165. A failure inside Markieren(165) is neither logged nor shown by this
	''' method, because the error handler swallows it.
	''' </summary>
	Private Sub P165_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P165.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(165)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(165)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P166 the literal 166 is an Integer. If the routines declare another parameter type,
	''' Option Strict Off lets the compiler convert it implicitly.
	''' </summary>
	Private Sub P166_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P166.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(166)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(166)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Handler for P167. The three tests run in the order Left, Right, Middle, and each one
	''' compares against the same e.Button value.
	''' </summary>
	Private Sub P167_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P167.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(167)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(167)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P168 the index is 168. No other thumbnail reaches this method, since only P168 appears
	''' in its Handles clause.
	''' </summary>
	Private Sub P168_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P168.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(168)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(168)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P169, a middle release calls onePageDown() exactly as every other handler in this region
	''' does, with no index.
	''' </summary>
	Private Sub P169_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P169.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(169)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(169)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P170, a left release calls Auswaehlen(170) and a right release calls Markieren(170).
	''' </summary>
	Private Sub P170_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P170.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(170)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(170)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Handler for P171. Renaming the control means updating the Handles clause and both uses of
	''' 171 together.
	''' </summary>
	Private Sub P171_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P171.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(171)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(171)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P172 the index is 172. The handler returns nothing and changes no field itself.
	''' </summary>
	Private Sub P172_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P172.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(172)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(172)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P173, a right release over the thumbnail leads to Markieren(173).
	''' </summary>
	Private Sub P173_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P173.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(173)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(173)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P174 the index is 174. A press without a release raises no MouseUp, so nothing is
	''' called.
	''' </summary>
	Private Sub P174_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P174.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(174)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(174)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P175 the index is 175. For example, a left release calls Auswaehlen(175) and a middle
	''' release calls onePageDown().
	''' </summary>
	Private Sub P175_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P175.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(175)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(175)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Handler for P176. Any error from Auswaehlen(176) is ignored and the remaining tests still
	''' run.
	''' </summary>
	Private Sub P176_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P176.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(176)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(176)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P177 the index is 177, passed unchanged to whichever routine the button selects.
	''' </summary>
	Private Sub P177_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P177.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(177)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(177)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P178 the index is 178. It follows the same Left, Right, Middle mapping as P159.
	''' </summary>
	Private Sub P178_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P178.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(178)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(178)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P179, a right release calls Markieren(179).
	''' </summary>
	Private Sub P179_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P179.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(179)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(179)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P180 the index is 180. A middle release here gives the same result as a middle release
	''' over P159.
	''' </summary>
	Private Sub P180_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P180.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(180)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(180)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			' No index is passed, so the page step does not depend on which thumbnail was under
			' the cursor.
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P181 the index is 181, and a left release calls Auswaehlen(181).
	''' </summary>
	Private Sub P181_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P181.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(181)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(181)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P182 the index is 182. Which routine runs depends only on the released button, never on
	''' modifier keys, because e's other properties are not read.
	''' </summary>
	Private Sub P182_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P182.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(182)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(182)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P183 the index is 183. The cursor position in e.X and e.Y is ignored.
	''' </summary>
	Private Sub P183_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P183.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(183)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(183)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P184 the index is 184. A double click still yields one MouseUp per release, so each
	''' release is handled on its own.
	''' </summary>
	Private Sub P184_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P184.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(184)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(184)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P185, a right release calls Markieren(185).
	''' </summary>
	Private Sub P185_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P185.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(185)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(185)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P186 the index is 186, following the same mapping as the handlers above.
	''' </summary>
	Private Sub P186_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P186.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(186)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(186)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P187, a left release calls Auswaehlen(187).
	''' </summary>
	Private Sub P187_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P187.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(187)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(187)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P188 the index is 188. Errors from any of the three routines stay inside this handler.
	''' </summary>
	Private Sub P188_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P188.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(188)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(188)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P189 the index is 189. A middle release calls onePageDown() with no arguments.
	''' </summary>
	Private Sub P189_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P189.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(189)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(189)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P190, a right release calls Markieren(190) and a left release calls Auswaehlen(190).
	''' </summary>
	Private Sub P190_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P190.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(190)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(190)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P191 the index is 191. The event arguments are read only for Button.
	''' </summary>
	Private Sub P191_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P191.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(191)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(191)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P192 the index is 192, hard-coded in both calls that take an index.
	''' </summary>
	Private Sub P192_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P192.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(192)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(192)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P193, a left release calls Auswaehlen(193).
	''' </summary>
	Private Sub P193_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P193.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(193)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(193)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P194 the index is 194. An XButton release does nothing here, as in every handler in this
	''' region.
	''' </summary>
	Private Sub P194_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P194.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(194)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(194)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P195, a right release calls Markieren(195).
	''' </summary>
	Private Sub P195_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P195.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(195)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(195)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P196 the index is 196. Only one routine runs per release.
	''' </summary>
	Private Sub P196_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P196.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(196)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(196)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P197, a left release calls Auswaehlen(197).
	''' </summary>
	Private Sub P197_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P197.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(197)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(197)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' For P198 the index is 198, and a middle release calls onePageDown().
	''' </summary>
	Private Sub P198_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P198.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(198)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(198)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
	''' <summary>
	''' Last handler in this region, for P199, with the highest index, 199. Adding a thumbnail P200
	''' would need another handler of the same shape.
	''' </summary>
	Private Sub P199_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P199.MouseUp
		On Error Resume Next
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Auswaehlen(199)
		End If
		
		If e.Button = Windows.Forms.MouseButtons.Right Then
			Markieren(199)
		End If
		
		' The middle release here calls the same onePageDown() as over every other thumbnail from
		' P159 to P199.
		If e.Button = Windows.Forms.MouseButtons.Middle Then
			onePageDown()
		End If
		
	End Sub
	
#End Region 
End Class
