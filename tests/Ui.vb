Imports System.Reflection
<Assembly: OnePartAtATime>

''' <summary>
''' Test helper: pumps the message loop, and closes the modal boxes (MsgBox, dialogs) that a job
''' opens, keeping what each said, so that a test can run the program's own code on one thread.
''' </summary>
Public Module Ui
    ''' <summary>The text (message, else caption) of each box that was closed.</summary>
    Public Seen As New List(Of String)
    Private WithEvents closer As Timer

    ''' <summary>Closes every MsgBox from now on. Clears Seen.</summary>
    Public Sub CloseBoxes()
        Seen.Clear()
        Pump(100) ' after a form's Application.Exit, Mono lets the next MsgBox return unshown until messages ran
        If closer Is Nothing Then
            closer = New Timer With {.Interval = 100}
            closer.Start()
        End If
    End Sub

    Private Sub closer_Tick(sender As Object, e As EventArgs) Handles closer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Seen.Add(If(fi Is Nothing, f.Text, CStr(fi.GetValue(f))))
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs act and answers its Yes/No boxes with Yes (other boxes are closed); CloseBoxes pauses meanwhile.</summary>
    Public Sub AnswerYes(act As Action)
        Answer("Yes", act)
    End Sub

    ''' <summary>
    ''' Runs act and clicks the button with this text in each MsgBox it opens (a box without one is
    ''' closed); each box's caption lands in Seen. CloseBoxes pauses meanwhile.
    ''' </summary>
    Public Sub Answer(button As String, act As Action)
        If closer IsNot Nothing Then closer.Stop()
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.GetType().Name <> "MessageBoxForm" Then Continue For
                                   Seen.Add(f.Text)
                                   Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = button)
                                   If b IsNot Nothing Then b.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            If closer IsNot Nothing Then closer.Start()
        End Try
    End Sub

    ''' <summary>Lets timers and events run for the given time.</summary>
    Public Sub Pump(ms As Integer)
        Dim till = Now.AddMilliseconds(ms)
        Do While Now < till
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Reads a Private field of a form of the programs.</summary>
    Public Function GetField(f As Object, name As String) As Object
        Return f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Sets a Private field of a form of the programs.</summary>
    Public Sub SetField(f As Object, name As String, value As Object)
        f.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, value)
    End Sub

    ''' <summary>A new empty folder under the temp folder.</summary>
    Public Function TempDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "octest_" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Calls a Private/Friend member of a form of the programs, as its event would.</summary>
    Public Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Function

    Public Sub SetReg(section As String, key As String, value As String)
        SaveSetting("Operation Center x64 Platform", section, key, value)
    End Sub
End Module

''' <summary>
''' All parts' tests share one process, where each program normally has its own. Before each test,
''' the open windows of the other programs are disposed, so that their closing questions or their
''' Application.Exit do not reach the part under test, and PATH is set back to what the run began
''' with (a test may put a logging host first on it). A test class is named after its part.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class OnePartAtATimeAttribute
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Private Shared ReadOnly path0 As String = Environment.GetEnvironmentVariable("PATH")

    Public Overrides Sub Before(methodUnderTest As MethodInfo)
        Environment.SetEnvironmentVariable("PATH", path0)
        Dim cls = methodUnderTest.DeclaringType.Name
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim part = f.GetType().Assembly.GetName().Name
            If Not cls.StartsWith(part) OrElse (part = "OCx64" AndAlso cls.StartsWith("OCx64Ext")) Then f.Dispose()
        Next
    End Sub
End Class
