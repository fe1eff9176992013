Public Class Form39

    ''' <summary>
    ''' Tells Form1 the window was shown; the trial text depends on Settings\Day, past 21 days the
    ''' trial has expired.
    ''' </summary>
    Private Sub Form39_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Form1.setShown()
        CheckBox1.Checked = False
        CheckBox1.Visible = GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21
        If Form2.lang.Text = "1" Then
            Me.Text = "Operation Center Trial Version"
            CheckBox1.Text = "&Do not show again today"
            Button1.Text = "Buy now"
            Button2.Text = "Later"
            If CheckBox1.Visible Then
                Label1.Text = "The trial period of Operation Center has expired. Some functions are no longer available. Buy an unlock code to use all functions again."
            Else
                Label1.Text = "You are using a trial version of Operation Center. Buy an unlock code to use Operation Center after the trial period."
            End If
        Else
            If CheckBox1.Visible Then
                Label1.Text = "Der Testzeitraum von Operation Center ist abgelaufen. Einige Funktionen stehen nicht mehr zur Verfügung. Kaufen Sie einen Freischaltcode, um wieder alle Funktionen zu nutzen."
            Else
                Label1.Text = "Sie verwenden eine Testversion von Operation Center. Kaufen Sie einen Freischaltcode, um Operation Center nach dem Testzeitraum weiter zu nutzen."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the purchase page now, so it is not opened again when the program ends.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer " + Chr(34) + "https://www.shop.example/operationcenter/x64/buy.php" + Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " + Chr(34) + "https://www.shop.example/operationcenter/x64/kaufen.php" + Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
        Form1.unsetOpenBuyPage()
        Form1.unsetOrder()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Later: the purchase page opens when the program ends; a ticked box keeps the window away
    ''' for the rest of the day.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "No_Buy_Window_Today", DateAndTime.DateString)
        End If
        Form1.setOpenBuyPage()
        Form1.unsetOrder()
        Me.Close()
    End Sub
End Class
