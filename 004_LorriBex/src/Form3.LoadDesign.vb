' Form3 pulls the theme colours from the application's stored settings and paints the form with
' them. Most surfaces take the background trio or the panel trio, and the two lines take their own
' trio. A light design switches text to black and swaps in the inverted icons from Form4. The
' filter icon is rescaled to the toolbar height, and the previous scaled copy is kept in a field
' so it can be released on the next call.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ' The scaled filter icon created by loadDesign, kept so the next call can release it.
    Private scaledFilterIcon As Image

    Public Sub loadDesign()
        ' Errors do not stop the method: a failing statement is skipped and the next one runs. A
        ' bad stored value therefore leaves only the control it was meant for unchanged.
        On Error Resume Next
        ' Settings come back as strings and are converted to integers implicitly when used. The
        ' defaults give 38, 38, 42 when nothing is stored.
        Dim c1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim c2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim c3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        Dim d1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim e1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim f1 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)

        Dim d2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim e2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim f2 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)

        Dim d3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim e3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim f3 = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)


        ' Color.FromArgb throws if a component is outside 0 to 255. Under the error handler, only
        ' that one assignment is lost.
        Me.BackColor = Color.FromArgb(c1, c2, c3)
        leftSpace.BackColor = Color.FromArgb(c1, c2, c3)


        NavMenu.BackColor = Color.FromArgb(d1, e1, f1)
        Panel2.BackColor = Color.FromArgb(d1, e1, f1)
        Panel9.BackColor = Color.FromArgb(c1, c2, c3)
        Panel13.BackColor = Color.FromArgb(d1, e1, f1)
        Panel15.BackColor = Color.FromArgb(d1, e1, f1)
        Panel17.BackColor = Color.FromArgb(d1, e1, f1)

        ListView1.BackColor = Color.FromArgb(d1, e1, f1)

        ToolStrip1.BackColor = Color.FromArgb(d1, e1, f1)
        ToolStrip2.BackColor = Color.FromArgb(d1, e1, f1)
        ToolStrip5.BackColor = Color.FromArgb(d1, e1, f1)

        Nav.BackColor = Color.FromArgb(d1, e1, f1)
        Statusbar.BackColor = Color.FromArgb(d1, e1, f1)
        ToolStrip4.BackColor = Color.FromArgb(d1, e1, f1)

        Line1.BackColor = Color.FromArgb(d2, e2, f2)
        Line2.BackColor = Color.FromArgb(d2, e2, f2)


        ' The stored design name is compared against five light designs. Any other value,
        ' including the default "Dunkelgrau", leaves the fore colours and icons as they are.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then

            lastClickedStatus.ForeColor = Color.Black
            Label1.ForeColor = Color.Black

            ListView1.ForeColor = Color.Black

            ToolStripButton1.ForeColor = Color.Black
            ToolStripButton2.ForeColor = Color.Black
            ToolStripButton3.ForeColor = Color.Black
            ToolStripButton4.ForeColor = Color.Black
            ToolStripButton5.ForeColor = Color.Black
            ToolStripButton6.ForeColor = Color.Black
            ToolStripButton7.ForeColor = Color.Black
            ToolStripButton8.ForeColor = Color.Black
            ToolStripButton9.ForeColor = Color.Black
            ToolStripButton10.ForeColor = Color.Black
            ToolStripButton11.ForeColor = Color.Black
            ToolStripButton12.ForeColor = Color.Black
            ToolStripButton13.ForeColor = Color.Black
            ToolStripButton14.ForeColor = Color.Black
            ToolStripButton17.ForeColor = Color.Black
            ToolStripButton18.ForeColor = Color.Black
            ToolStripButton19.ForeColor = Color.Black
            ToolStripButton34.ForeColor = Color.Black
            ToolStripButton35.ForeColor = Color.Black
            ToolStripButton36.ForeColor = Color.Black
            ToolStripButton15.ForeColor = Color.Black
            ToolStripButton16.ForeColor = Color.Black
            ToolStripButton30.ForeColor = Color.Black
            ToolStripButton31.ForeColor = Color.Black
            ToolStripLabel1.ForeColor = Color.Black

            ToolStripButton19.Image = Form4.Layout_inv.Image
            PictureBox8.Image = Form4.icon0_inv.Image
            optionFilter.Image = Form4.icon1_inv.Image
            ' The icon is reset to Form4's unscaled source first. Repeated calls therefore scale
            ' from the original and never compound the resize.
            ToolStripButton32.Image = Form4.icon2_inv.Image

            'size of the filter
            Dim orgSize As Integer = ToolStrip4.Height
            ' Width divided by height keeps the aspect ratio. For example, a 32×32 source gives a
            ' ratio of 1.0.
            Dim ratio As Double = ToolStripButton32.Image.Width / ToolStripButton32.Image.Height
            ' The height is 53% of ToolStrip4, truncated. For example, a height of 25 gives
            ' Fix(13.25) = 13, so the icon becomes 13×13.
            ToolStripButton32.Image = New Bitmap(ToolStripButton32.Image, CInt(Fix(orgSize * 0.53 * ratio)), CInt((Fix(orgSize * 0.53))))
            ' The previous scaled bitmap belongs to this form and is disposed. The check skips it
            ' if it is somehow the image now shown.
            If scaledFilterIcon IsNot Nothing AndAlso scaledFilterIcon IsNot ToolStripButton32.Image Then scaledFilterIcon.Dispose()
            ' If the resize failed, the button still holds Form4's shared image. Recording Nothing
            ' then keeps that shared image from being disposed later.
            scaledFilterIcon = If(ToolStripButton32.Image Is Form4.icon2_inv.Image, Nothing, ToolStripButton32.Image)

        End If
    End Sub

    ''' <summary>
    ''' call after finish the crawling
    ''' </summary>
    Public Sub SetCrawlingDone()
        ' All post-crawl work is done by LoadImages.
        LoadImages()
    End Sub
End Class
