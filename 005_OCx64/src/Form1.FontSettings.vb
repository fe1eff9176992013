' Applies one size value to the fonts of this form's toolbar buttons, navigation, history and
' favourite entries, labels, list views and task selectors, and to several measuring or preview
' controls on Form2. Each control gets a new Font built from only a family name and a size, so any
' bold or italic style it had becomes regular, except Label1, which is set bold explicitly. Once
' the sizes change, heights and positions that depend on text size are recomputed, so the steps
' must run in their written order. Lines that fail are skipped rather than stopping the routine.
Partial Public Class Form1
    Inherits Form

    '############################### Font Settings ################################

    Public Sub setFontArt(ByVal f)

        ' Any assignment that raises an error is skipped, and the control keeps its previous font
        ' while the remaining lines still run. A Font size of zero or less is one such error.
        ' Example: with f = 0, every plain f line is skipped, but the f + 1 lines still apply 1
        ' point.
        On Error Resume Next
        ' The parameter is untyped, so f, fv and a are late-bound. fv keeps the requested size for
        ' the first two list views, f is capped at 11 for most controls, and a is capped at 9 for
        ' the smaller toolbar text. Only upper bounds are applied. Example: f = 14 gives f = 11
        ' and a = 9, puts ListView1 and ListView2 at 16, and puts ListView3 and ListView4 at 13.
        Dim fv = f
        Dim a = f
        If f > 11 Then f = 11
        If a > 9 Then a = 9
        ToolStripButton4.Font = New Font(ToolStripButton4.Font.Name, f)
        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, f)
        ToolStripButton6.Font = New Font(ToolStripButton6.Font.Name, f)
        ToolStripButton7.Font = New Font(ToolStripButton7.Font.Name, f)
        ToolStripButton9.Font = New Font(ToolStripButton9.Font.Name, f)

        ToolStripButton12.Font = New Font(ToolStripButton12.Font.Name, f)
        ToolStripButton16.Font = New Font(ToolStripButton16.Font.Name, f)
        ToolStripButton17.Font = New Font(ToolStripButton17.Font.Name, f)
        ToolStripButton22.Font = New Font(ToolStripButton22.Font.Name, f)
        ToolStripButton23.Font = New Font(ToolStripButton23.Font.Name, f)
        ToolStripButton24.Font = New Font(ToolStripButton24.Font.Name, f)
        ToolStripButton25.Font = New Font(ToolStripButton25.Font.Name, f)
        ToolStripButton26.Font = New Font(ToolStripButton26.Font.Name, f)
        ToolStripButton27.Font = New Font(ToolStripButton27.Font.Name, f)
        ToolStripButton28.Font = New Font(ToolStripButton28.Font.Name, f)
        ToolStripButton29.Font = New Font(ToolStripButton29.Font.Name, f)
        ToolStripButton30.Font = New Font(ToolStripButton30.Font.Name, f)
        ToolStripButton31.Font = New Font(ToolStripButton31.Font.Name, f)
        ToolStripButton34.Font = New Font(ToolStripButton34.Font.Name, f)
        ToolStripButton35.Font = New Font(ToolStripButton35.Font.Name, f)
        ToolStripButton36.Font = New Font(ToolStripButton36.Font.Name, f)
        ToolStripButton37.Font = New Font(ToolStripButton37.Font.Name, f)

        ' NavCDrv1 to NavCDrv27 take NavCDrv0's family rather than their own, so changing
        ' NavCDrv0's family changes all of them.
        NavCDrv0.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv1.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv2.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv3.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv4.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv5.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv6.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv7.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv8.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv9.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv10.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv11.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv12.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv13.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv14.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv15.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv16.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv17.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv18.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv19.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv20.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv21.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv22.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv23.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv24.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv25.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv26.Font = New Font(NavCDrv0.Font.Name, f)
        NavCDrv27.Font = New Font(NavCDrv0.Font.Name, f)

        ' Every history entry, and ToolStripButton39 below, uses Verlauf0's family in the same
        ' way.
        Verlauf0.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf1.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf2.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf3.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf4.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf5.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf6.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf7.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf8.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf9.Font = New Font(Verlauf0.Font.Name, f)

        Verlauf10.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf11.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf12.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf13.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf14.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf15.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf16.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf17.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf18.Font = New Font(Verlauf0.Font.Name, f)
        Verlauf19.Font = New Font(Verlauf0.Font.Name, f)
        ToolStripButton39.Font = New Font(Verlauf0.Font.Name, f)
        USBLink.Font = New Font(NavCDrv0.Font.Name, f)
        networkLink.Font = New Font(NavCDrv0.Font.Name, f)

        ' These buttons, the toolbar label, the text box and the four labels use a, the lower cap
        ' of 9, so they stay smaller than the rest when f is large.
        ToolStripButton14.Font = New Font(ToolStripButton14.Font.Name, a)
        ToolStripButton15.Font = New Font(ToolStripButton15.Font.Name, a)
        ToolStripButton2.Font = New Font(ToolStripButton2.Font.Name, a)

        ToolStripLabel1.Font = New Font(ToolStripLabel1.Font.Name, a)
        ToolStripTextBox1.Font = New Font(ToolStripTextBox1.Font.Name, a)


        Label3.Font = New Font(Label3.Font.Name, a)
        Label5.Font = New Font(Label5.Font.Name, a)
        Label6.Font = New Font(Label6.Font.Name, a)
        Label7.Font = New Font(Label7.Font.Name, a)

        Layout0ToolStripButton.Font = New Font(Layout0ToolStripButton.Font.Name, f)
        Layout1ToolStripButton.Font = New Font(Layout1ToolStripButton.Font.Name, f)
        Layout2ToolStripButton.Font = New Font(Layout2ToolStripButton.Font.Name, f)
        Layout3ToolStripButton.Font = New Font(Layout3ToolStripButton.Font.Name, f)
        Layout4ToolStripButton.Font = New Font(Layout4ToolStripButton.Font.Name, f)
        Layout5ToolStripButton.Font = New Font(Layout5ToolStripButton.Font.Name, f)
        ' The measuring control on Form2 gets Layout5ToolStripButton's family at size f, so it
        ' matches the layout buttons' text.
        Form2.viewMenuMeasure.Font = New Font(Layout5ToolStripButton.Font.Name, f)
        LesezeichenHinzufügenToolStripButton.Font = New Font(LesezeichenHinzufügenToolStripButton.Font.Name, f)
        LesezeichenVerwaltenToolStripButton.Font = New Font(LesezeichenVerwaltenToolStripButton.Font.Name, f)

        Fav0.Font = New Font(Fav0.Font.Name, f)
        Fav1.Font = New Font(Fav1.Font.Name, f)
        Fav2.Font = New Font(Fav2.Font.Name, f)
        Fav3.Font = New Font(Fav3.Font.Name, f)
        Fav4.Font = New Font(Fav4.Font.Name, f)
        Fav5.Font = New Font(Fav5.Font.Name, f)

        Fav6.Font = New Font(Fav6.Font.Name, f)
        Fav7.Font = New Font(Fav7.Font.Name, f)
        Fav8.Font = New Font(Fav8.Font.Name, f)
        Fav9.Font = New Font(Fav9.Font.Name, f)
        Fav10.Font = New Font(Fav10.Font.Name, f)
        Fav11.Font = New Font(Fav11.Font.Name, f)
        Fav12.Font = New Font(Fav12.Font.Name, f)
        Fav13.Font = New Font(Fav13.Font.Name, f)
        Fav14.Font = New Font(Fav14.Font.Name, f)
        Fav15.Font = New Font(Fav15.Font.Name, f)
        Fav16.Font = New Font(Fav16.Font.Name, f)
        Fav17.Font = New Font(Fav17.Font.Name, f)
        Fav18.Font = New Font(Fav18.Font.Name, f)
        Fav19.Font = New Font(Fav19.Font.Name, f)
        Fav20.Font = New Font(Fav20.Font.Name, f)
        Fav21.Font = New Font(Fav21.Font.Name, f)
        Fav22.Font = New Font(Fav22.Font.Name, f)
        Fav23.Font = New Font(Fav23.Font.Name, f)
        Fav24.Font = New Font(Fav24.Font.Name, f)
        Fav25.Font = New Font(Fav25.Font.Name, f)
        Fav26.Font = New Font(Fav26.Font.Name, f)
        Fav27.Font = New Font(Fav27.Font.Name, f)
        Fav28.Font = New Font(Fav28.Font.Name, f)
        Fav29.Font = New Font(Fav29.Font.Name, f)
        Fav30.Font = New Font(Fav30.Font.Name, f)
        Fav31.Font = New Font(Fav31.Font.Name, f)
        Fav32.Font = New Font(Fav32.Font.Name, f)
        Fav33.Font = New Font(Fav33.Font.Name, f)
        Fav34.Font = New Font(Fav34.Font.Name, f)


        Status1.Font = New Font(Status1.Font.Name, f)
        Status2.Font = New Font(Status2.Font.Name, f)

        ' HeaderTitlePre on Form2 gets size f, while the two titles here get f + 1. Their heights
        ' are then copied from HeaderTitlePre, so the copy must come after HeaderTitlePre's own
        ' font change to pick up whatever height it has then.
        Form2.HeaderTitlePre.Font = New Font(HeaderTitle1.Font.Name, f)
        HeaderTitle1.Font = New Font(HeaderTitle1.Font.Name, f + 1)
        HeaderTitle2.Font = New Font(HeaderTitle2.Font.Name, f + 1)

        HeaderTitle1.Height = Form2.HeaderTitlePre.Height
        HeaderTitle2.Height = Form2.HeaderTitlePre.Height


        nav1A.Font = New Font(nav1A.Font.Name, f)
        nav1B.Font = New Font(nav1B.Font.Name, f)
        nav1C.Font = New Font(nav1C.Font.Name, f)
        nav1D.Font = New Font(nav1D.Font.Name, f)
        nav1E.Font = New Font(nav1E.Font.Name, f)
        nav1F.Font = New Font(nav1F.Font.Name, f)

        nav2A.Font = New Font(nav2A.Font.Name, f)
        nav2B.Font = New Font(nav2B.Font.Name, f)
        nav2C.Font = New Font(nav2C.Font.Name, f)
        nav2D.Font = New Font(nav2D.Font.Name, f)
        nav2E.Font = New Font(nav2E.Font.Name, f)
        nav2F.Font = New Font(nav2F.Font.Name, f)
        ' Both panels are resized after nav1F's font change, so their height follows the
        ' navigation buttons' new height.
        Panel14.Height = nav1F.Height
        Panel15.Height = nav1F.Height

        ListView1.Font = New Font(ListView1.Font.Name, fv + 2)
        ListView2.Font = New Font(ListView2.Font.Name, fv + 2)
        ListView3.Font = New Font(ListView3.Font.Name, f + 2)
        ListView4.Font = New Font(ListView4.Font.Name, f + 2)
        ' Form2.iconSizeMeasure and Form2.quickviewPre (below) are given the very Font objects of
        ' ListView1 and Label1. They therefore match those sizes exactly.
        Form2.iconSizeMeasure.Font = ListView1.Font
        ' Label1 is the only bold font here, at f + 6, so it reaches at most 17 points while f is
        ' capped at 11.
        Label1.Font = New Font(Fav34.Font.Name, f + 6, FontStyle.Bold)
        Label8.Font = New Font(Label8.Font.Name, f + 1)
        editDescrLabel.Font = New Font(editDescrLabel.Font.Name, f + 1)
        Form2.quickviewPre.Font = Label1.Font
        taskSel0.Font = New Font(taskSel0.Font.Name, f + 1)
        taskSel1.Font = New Font(taskSel0.Font.Name, f + 1)
        taskSel2.Font = New Font(taskSel0.Font.Name, f + 1)
        taskSel3.Font = New Font(taskSel0.Font.Name, f + 1)
        taskSel4.Font = New Font(taskSel0.Font.Name, f + 1)

        ' Stacks the task selectors vertically. Each one's top is the previous top plus 1.4 times
        ' the previous height. Example: Top 10 and Height 20 for taskSel0 put taskSel1 at 10 + 28
        ' = 38. The Double result is rounded when stored in the Integer Top.
        taskSel1.Top = taskSel0.Top + taskSel0.Height * 1.4
        taskSel2.Top = taskSel1.Top + taskSel1.Height * 1.4
        taskSel3.Top = taskSel2.Top + taskSel2.Height * 1.4
        taskSel4.Top = taskSel3.Top + taskSel3.Height * 1.4

        qTaskSel0.Font = New Font(qTaskSel0.Font.Name, f + 1)
        qTaskSel1.Font = New Font(qTaskSel0.Font.Name, f + 1)


        qTaskSel1.Left = qTaskSel0.Left + qTaskSel0.Width + Fix(qTaskSel1.Width * 0.33)

        ' The rich text box and the grid follow Label1's size, f + 6, rather than f.
        RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
        DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)

        ' This assignment fixes qTaskSel1's final position: twice qTaskSel0's left offset plus its
        ' width, so the gap between the two equals qTaskSel0's left margin. Example: Left 5 and
        ' Width 60 place qTaskSel1 at 70.
        qTaskSel1.Left = qTaskSel0.Left * 2 + qTaskSel0.Width

    End Sub

    '####################################################################################

End Class
