' Applies the colour design named by the saved "Design" setting to the main window, falling back
' to Dunkelgrau when no design is stored. loadDesign first writes one of eight palettes into six
' swatch controls on Form2: backCol1 to backCol3, foreCol1, lineCol and menuCol. It then reads
' those swatches back to colour this form's panels, frame strips, menus, tabs, lists and labels.
' Per-design exceptions are chosen by reading the same setting again at each decision. Some swatch
' channels are saved as gui_color settings, so the swatches must be filled before those saves run.
' Several icons and gradient images are also copied from picture controls on Form2.
Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' Every later step reads Form2's swatches rather than the setting's name, so the palette
    ''' blocks at the top must run first. Each test calls GetSetting again with the default
    ''' "Dunkelgrau". A missing key therefore behaves exactly like a stored Dunkelgrau in every
    ''' branch. A stored value that matches none of the eight names sets no palette, and Form2's
    ''' swatches keep whatever colours they already had.
    ''' </summary>
    Public Sub loadDesign()
        ' With this in force, a statement that raises an error is skipped and execution moves on
        ' to the next one. A failed FromArgb or a failing control access leaves that single colour
        ' or image unchanged, the rest of the design is still applied, and no error reaches the
        ' caller.
        On Error Resume Next

        ' The eight palette blocks are separate If statements rather than an ElseIf chain. The
        ' names are all different, so at most one block runs. Blau pairs a dark blue background
        ' (57, 72, 125 and 51, 64, 113) with white foreCol1, so controls that take foreCol1 get
        ' white text.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(57, 72, 125)
            Form2.backCol3.BackColor = Color.FromArgb(51, 64, 113)
            Form2.foreCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.lineCol.BackColor = Color.FromArgb(74, 95, 149)
            Form2.menuCol.BackColor = Color.FromArgb(212, 212, 218)
        End If

        ' This is the palette used when the setting is absent, because GetSetting returns the
        ' supplied default "Dunkelgrau" in that case. The three backgrounds step from 36 to 43 to
        ' 48 on red and green, giving backCol1 as the darkest and backCol3 as the lightest.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
            Form2.backCol1.BackColor = Color.FromArgb(36, 36, 40)
            Form2.backCol2.BackColor = Color.FromArgb(43, 43, 48)
            Form2.backCol3.BackColor = Color.FromArgb(48, 48, 53)
            Form2.foreCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.lineCol.BackColor = Color.FromArgb(64, 64, 68)
            Form2.menuCol.BackColor = Color.FromArgb(187, 187, 191)

        End If

        ' All three backgrounds are pure black. Every colour scaled from backCol3 further down
        ' therefore stays 0, 0, 0. For example, 0 × 1.05 and 0 × 0.95 both truncate to 0, so all
        ' the frame strips come out black as well.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Form2.backCol1.BackColor = Color.Black
            Form2.backCol2.BackColor = Color.Black
            Form2.backCol3.BackColor = Color.Black
            Form2.foreCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.lineCol.BackColor = Color.FromArgb(64, 64, 255)
            Form2.menuCol.BackColor = Color.FromArgb(212, 212, 218)
        End If

        ' Zyan sets foreCol1 to black, unlike the dark palettes. Every control coloured from
        ' foreCol1 later in the method gets black text on the cyan backgrounds.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(130, 206, 216)
            Form2.backCol3.BackColor = Color.FromArgb(126, 214, 230)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(122, 186, 193)
            Form2.menuCol.BackColor = Color.FromArgb(212, 212, 218)
        End If

        ' backCol2 and backCol3 are equal here (172, 207, 234), so the tab colours derived from
        ' them would match. The tab section below replaces col1 for this design. The lighter frame
        ' strips stay below the cap: 234 × 1.05 = 245.7, which truncates to 245.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Then
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(172, 207, 234)
            Form2.backCol3.BackColor = Color.FromArgb(172, 207, 234)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(138, 166, 187)
            Form2.menuCol.BackColor = Color.FromArgb(212, 212, 218)
        End If

        ' Hellgrau's backCol3 (232, 232, 232) is the base for the Header constant further down:
        ' 232 × 0.96 = 222.72.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(208, 208, 208)
            Form2.backCol3.BackColor = Color.FromArgb(232, 232, 232)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(176, 176, 176)
            Form2.menuCol.BackColor = Color.FromArgb(212, 212, 218)
        End If

        ' Sandstein is the only palette apart from Weiß whose menuCol differs from 212, 212, 218.
        ' Its backCol3 (224, 224, 220) is the base for the Sandstein Header constants further
        ' down.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(208, 208, 206)
            Form2.backCol3.BackColor = Color.FromArgb(224, 224, 220)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(176, 176, 173)
            Form2.menuCol.BackColor = Color.FromArgb(204, 204, 204)
        End If

        ' Weiß gives backCol2 and backCol3 the same value, 252. The tab section therefore sets its
        ' own col1 so the two tab colours differ.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            Form2.backCol1.BackColor = Color.FromArgb(255, 255, 255)
            Form2.backCol2.BackColor = Color.FromArgb(252, 252, 252)
            Form2.backCol3.BackColor = Color.FromArgb(252, 252, 252)
            Form2.foreCol1.BackColor = Color.FromArgb(0, 0, 0)
            Form2.lineCol.BackColor = Color.FromArgb(240, 240, 240)
            Form2.menuCol.BackColor = Color.FromArgb(252, 252, 252)
        End If

        ' Only Dunkelgrau and Schwarz get the dark preview area and the Verlauf gradient image.
        ' Blau, the other light designs and any unrecognised name take the light colours (240 and
        ' 198) and the Verlauf2 image.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Vorschau.BackColor = Color.FromArgb(64, 64, 70)
            Panel9.BackColor = Color.FromArgb(64, 64, 70)
            Panel27.BackColor = Color.FromArgb(77, 77, 84)
            Panel10.BackColor = Color.FromArgb(64, 64, 70)
            TextBox2.BackColor = Color.FromArgb(64, 64, 70)
            ListView3.BackColor = Color.FromArgb(64, 64, 70)
            ListView4.BackColor = Color.FromArgb(64, 64, 70)
            Label1.ForeColor = Color.White
            Label8.ForeColor = Color.White
            Panel27.BackgroundImage = Form2.Verlauf.Image
        Else
            Vorschau.BackColor = Color.FromArgb(240, 240, 240)
            Panel9.BackColor = Color.FromArgb(240, 240, 240)
            Panel27.BackColor = Color.FromArgb(198, 198, 198)
            Panel10.BackColor = Color.FromArgb(240, 240, 240)
            TextBox2.BackColor = Color.FromArgb(240, 240, 240)
            ListView3.BackColor = Color.FromArgb(240, 240, 240)
            ListView4.BackColor = Color.FromArgb(240, 240, 240)
            Label1.ForeColor = Color.Black
            Label8.ForeColor = Color.Black
            Panel27.BackgroundImage = Form2.Verlauf2.Image
        End If

        ' The Then branch is empty, so the dark-background designs Dunkelgrau, Blau and Schwarz
        ' keep the images these controls already hold. Every other value, including an
        ' unrecognised name, loads the inverted icons and panel symbols from Form2.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
        Else
            PictureBox5.Image = Form2.wpanelSym0.Image
            PictureBox3.Image = Form2.wpanelSym1.Image
            PictureBox2.Image = Form2.wpanelSym2.Image

            ToolStripButton15.Image = Form2.Layout_inv.Image
            ToolStripButton18.Image = Form2.icon0_inv.Image
            ToolStripButton19.Image = Form2.icon1_inv.Image
            PictureBox6.Image = Form2.wpanelSym0.Image
            PictureBox7.Image = Form2.wpanelSym1.Image
            PictureBox4.Image = Form2.wpanelSym2.Image
        End If

        'Wallpaper Color-Codes abspeichern 
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", Form2.backCol1.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG", Form2.backCol1.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB", Form2.backCol1.BackColor.B)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", Form2.backCol2.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", Form2.backCol2.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", Form2.backCol2.BackColor.B)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", Form2.backCol3.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", Form2.backCol3.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", Form2.backCol3.BackColor.B)
        ' menuCol is stored under suffix 4. Suffix 0 is written at the end of the method from
        ' lineCol, once Line1 has received that colour. Keep the suffixes distinct, because each
        ' SaveSetting overwrites the value under its key.
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR4", Form2.menuCol.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG4", Form2.menuCol.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB4", Form2.menuCol.BackColor.B)

        ' Only Dunkelgrau and Schwarz get the dark grey 50, 50, 55 here. Every other value gets
        ' 240.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            rightContainer.BackColor = Color.FromArgb(50, 50, 55)
        Else
            rightContainer.BackColor = Color.FromArgb(240, 240, 240)
        End If
        ToolStrip5.BackColor = MainMenu.BackColor
        ToolStrip8.BackColor = MainMenu.BackColor
        ToolStrip9.BackColor = MainMenu.BackColor


        ' All eight outer frame strips share backCol2. For Dunkelgrau that is 43, 43, 48, one step
        ' lighter than backCol1 and one step darker than backCol3.
        Mover_T.BackColor = Form2.backCol2.BackColor
        Mover_TL.BackColor = Form2.backCol2.BackColor
        Mover_TR.BackColor = Form2.backCol2.BackColor

        Mover_L.BackColor = Form2.backCol2.BackColor
        Mover_R.BackColor = Form2.backCol2.BackColor

        Mover_B.BackColor = Form2.backCol2.BackColor
        Mover_BL.BackColor = Form2.backCol2.BackColor
        Mover_BR.BackColor = Form2.backCol2.BackColor

        ' FromArgb accepts channels 0 to 255 only, and Fix truncates toward zero. Strips scaled by
        ' 1.05 come out lighter than backCol3 and strips scaled by 0.95 come out darker.
        ' Dunkelgrau (48, 48, 53) gives 50, 50, 55 and 45, 45, 50. Which strip gets which factor
        ' is set line by line, so keep each strip's factor when editing. A channel of 244 or more
        ' would scale to 256 or above, so each scaled channel is capped at 255 before FromArgb.
        ' The Weiß palette (252) reaches this cap on every 1.05 line.
        Mover_Tb.BackColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.05)))
        Mover_Lb.BackColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.05)))
        ' A factor of 0.95 cannot push a channel past 255, since 255 × 0.95 = 242.25. The darker
        ' strips therefore need no Math.Min cap, and they cannot go below 0 either, because
        ' channels start at 0 or more.
        Mover_Rb.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.95), Fix(Form2.backCol3.BackColor.G * 0.95), Fix(Form2.backCol3.BackColor.B * 0.95))
        Mover_Bb.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.95), Fix(Form2.backCol3.BackColor.G * 0.95), Fix(Form2.backCol3.BackColor.B * 0.95))

        Mover_TRb.BackColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.05)))
        Mover_BRb.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.95), Fix(Form2.backCol3.BackColor.G * 0.95), Fix(Form2.backCol3.BackColor.B * 0.95))
        Mover_TLb.BackColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.05)))
        Mover_BLb.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.95), Fix(Form2.backCol3.BackColor.G * 0.95), Fix(Form2.backCol3.BackColor.B * 0.95))

        Mover_TR2b.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.95), Fix(Form2.backCol3.BackColor.G * 0.95), Fix(Form2.backCol3.BackColor.B * 0.95))
        Mover_BR2b.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.95), Fix(Form2.backCol3.BackColor.G * 0.95), Fix(Form2.backCol3.BackColor.B * 0.95))
        Mover_TL2b.BackColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.05)))
        Mover_BL2b.BackColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.05)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.05)))

        ' Hellgrau and Sandstein get a Header slightly darker than backCol3, written as constants
        ' that equal backCol3 × 0.96. Hellgrau: 232 × 0.96 = 222.72, and Fix gives 222. Sandstein:
        ' 224 × 0.96 = 215.04 gives 215, and 220 × 0.96 = 211.2 gives 211. If either palette's
        ' backCol3 changes, these constants do not follow. All other designs use backCol3
        ' unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then
                Header.BackColor = Color.FromArgb(Fix(222.72), Fix(222.72), Fix(222.72))
            Else
                Header.BackColor = Color.FromArgb(Fix(215.04), Fix(215.04), Fix(211.2))
            End If
        Else
            Header.BackColor = Form2.backCol3.BackColor
        End If

        ' The text colour is backCol3 scaled by 1.1 and drawn on backCol3, which
        ' Jahreszahl.BackColor receives below. Dunkelgrau (48, 48, 53) gives 52, 52, 58. Black
        ' scaled stays black and would match its background, so Schwarz is replaced on the next
        ' line. A channel of 233 or more would exceed 255 and is capped at 255. Hellblau's 234 is
        ' one such channel and gets its own colour two lines down. Weiß's 252 is capped as well.
        Jahreszahl.ForeColor = Color.FromArgb(Math.Min(255, Fix(Form2.backCol3.BackColor.R * 1.1)), Math.Min(255, Fix(Form2.backCol3.BackColor.G * 1.1)), Math.Min(255, Fix(Form2.backCol3.BackColor.B * 1.1)))
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then Jahreszahl.ForeColor = Color.FromArgb(32, 32, 32)
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Then Jahreszahl.ForeColor = Color.FromArgb(199, 229, 252)

        ' The menu strip is the only control here that takes menuCol. That is why Sandstein's 204
        ' and Weiß's 252 show up only in this strip.
        MenuStrip1.BackColor = Form2.menuCol.BackColor
        Nav.BackColor = Form2.backCol3.BackColor
        ToolStrip1.BackColor = Form2.backCol3.BackColor

        ' These panels share backCol3 with the navigation strip and the Header of most designs.
        ' They therefore blend into one surface. Jahreszahl's background here is the colour its
        ' scaled text colour was computed against.
        windowPanel.BackColor = Form2.backCol3.BackColor
        monitorOffField.BackColor = Form2.backCol3.BackColor
        Jahreszahl.BackColor = Form2.backCol3.BackColor
        networkNoticePanel.BackColor = Form2.backCol3.BackColor


        showMenuBar.BackColor = Form2.backCol3.BackColor

        'Toolstrip in Tabcontrol
        ToolStrip8.BackColor = Form2.backCol2.BackColor
        ' The side containers take backCol2, one shade away from the backCol3 toolbars. This
        ' separates them visually from the toolbars.
        leftContainer.BackColor = Form2.backCol2.BackColor
        rightContainer.BackColor = Form2.backCol2.BackColor

        'Dateifenster
        Dateifenster1.BackColor = Form2.backCol1.BackColor
        ' Both file windows take backCol1, the first swatch. In the dark palettes this is the
        ' darkest background; in the light palettes it is white.
        Dateifenster2.BackColor = Form2.backCol1.BackColor


        'Statusleiste
        Panel3.BackColor = Color.FromArgb(20, 20, 20)
        ' Panel3 starts at 20, 20, 20, and the following single-line Ifs replace it for specific
        ' designs. Dunkelgrau and any unrecognised name keep 20, 20, 20. Blau, Hellblau, Sandstein
        ' and Zyan take backCol3. Hellgrau takes 220 and Weiß takes 240.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then Panel3.BackColor = Color.FromArgb(32, 32, 32)
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then Panel3.BackColor = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Then Panel3.BackColor = Color.FromArgb(220, 220, 220)
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then Panel3.BackColor = Color.FromArgb(240, 240, 240)
        ' Panel5 copies Panel3 after all of Panel3's design overrides, so it must stay after them
        ' to pick up the final status bar colour.
        Panel5.BackColor = Panel3.BackColor

        'Status 1/2
        ListView1.BackColor = Form2.backCol1.BackColor
        ListView2.BackColor = Form2.backCol1.BackColor

        ' Only Dunkelgrau and Schwarz take foreCol1 (white in both) for list and text box text,
        ' plus the pale 224, 224, 255 for the link-like labels. Blau falls into the Else branch
        ' here, so its lists get black text on backCol1, which is white in Blau.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            ListView1.ForeColor = Form2.foreCol1.BackColor
            ListView2.ForeColor = Form2.foreCol1.BackColor
            ListView3.ForeColor = Form2.foreCol1.BackColor
            ListView4.ForeColor = Form2.foreCol1.BackColor
            TextBox2.ForeColor = Form2.foreCol1.BackColor

            qTaskSel0.ForeColor = Color.FromArgb(224, 224, 255)
            qTaskSel1.ForeColor = Color.FromArgb(224, 224, 255)
            editDescrLabel.ForeColor = Color.FromArgb(224, 224, 255)


        Else
            ListView1.ForeColor = Color.Black
            ListView2.ForeColor = Color.Black
            ListView3.ForeColor = Color.Black
            ListView4.ForeColor = Color.Black
            TextBox2.ForeColor = Color.Black
            ' Inside the light branch, Zyan gets a dark navy (0, 32, 104) for these labels. Every
            ' other non-dark value, Blau included, gets 0, 0, 192.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then
                qTaskSel0.ForeColor = Color.FromArgb(0, 32, 104)
                qTaskSel1.ForeColor = Color.FromArgb(0, 32, 104)
                editDescrLabel.ForeColor = Color.FromArgb(0, 32, 104)
            Else
                qTaskSel0.ForeColor = Color.FromArgb(0, 0, 192)
                qTaskSel1.ForeColor = Color.FromArgb(0, 0, 192)
                editDescrLabel.ForeColor = Color.FromArgb(0, 0, 192)
            End If

        End If


        'Tastenbelegung
        Tastenbelegung.BackColor = Form2.backCol2.BackColor

        ' Text that follows foreCol1 is white for Dunkelgrau, Blau and Schwarz, and black for
        ' Zyan, Hellblau, Hellgrau, Sandstein and Weiß. For an unrecognised name it is whatever
        ' foreCol1 already held.
        Label3.ForeColor = Form2.foreCol1.BackColor
        Label4.ForeColor = Form2.foreCol1.BackColor

        ToolStripButton1.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton3.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton5.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton6.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton7.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton12.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton17.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton22.ForeColor = Form2.foreCol1.BackColor
        ToolStripButton29.ForeColor = Form2.foreCol1.BackColor

        HeaderTitle1.ForeColor = Form2.foreCol1.BackColor
        HeaderTitle2.ForeColor = Form2.foreCol1.BackColor

        ' The menus and toolbars all share backCol3. ToolStrip5, 8 and 9 were coloured earlier in
        ' the method, but they finish with backCol3 because these assignments come later.
        MainMenu.BackColor = Form2.backCol3.BackColor
        VerlaufMenu.BackColor = Form2.backCol3.BackColor
        ViewMenu.BackColor = Form2.backCol3.BackColor
        SearchMenu.BackColor = Form2.backCol3.BackColor
        FavMenu.BackColor = Form2.backCol3.BackColor
        ToolStrip1.BackColor = Form2.backCol3.BackColor
        ToolStrip2.BackColor = Form2.backCol3.BackColor
        ToolStrip3.BackColor = Form2.backCol3.BackColor
        ToolStrip4.BackColor = Form2.backCol3.BackColor
        ToolStrip5.BackColor = Form2.backCol3.BackColor
        ToolStrip6.BackColor = Form2.backCol3.BackColor
        ToolStrip8.BackColor = Form2.backCol3.BackColor
        ToolStrip9.BackColor = Form2.backCol3.BackColor
        ToolStrip12.BackColor = Form2.backCol3.BackColor

        Abdeckung.BackColor = Form2.backCol3.BackColor
        ' This branch covers the six light designs and Blau. The Else branch covers Dunkelgrau,
        ' Schwarz and any name not listed, so an unrecognised value gets white text here. In the
        ' earlier preview block, the same value got the light colours.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            Label2.ForeColor = Color.Black
            Label5.ForeColor = Color.Black
            Label6.ForeColor = Color.Black
            Label7.ForeColor = Color.Black

            nav1A.ForeColor = Color.Black
            nav1B.ForeColor = Color.Black
            nav1C.ForeColor = Color.Black
            nav1D.ForeColor = Color.Black
            nav1E.ForeColor = Color.Black
            nav1F.ForeColor = Color.Black

            nav2A.ForeColor = Color.Black
            nav2B.ForeColor = Color.Black
            nav2C.ForeColor = Color.Black
            nav2D.ForeColor = Color.Black
            nav2E.ForeColor = Color.Black
            nav2F.ForeColor = Color.Black

            Verlauf0.ForeColor = Color.Black
            Verlauf1.ForeColor = Color.Black
            Verlauf2.ForeColor = Color.Black
            Verlauf3.ForeColor = Color.Black
            Verlauf4.ForeColor = Color.Black
            Verlauf5.ForeColor = Color.Black
            Verlauf6.ForeColor = Color.Black
            Verlauf7.ForeColor = Color.Black
            Verlauf8.ForeColor = Color.Black
            Verlauf9.ForeColor = Color.Black
            Verlauf10.ForeColor = Color.Black
            Verlauf11.ForeColor = Color.Black
            Verlauf12.ForeColor = Color.Black
            Verlauf13.ForeColor = Color.Black
            Verlauf14.ForeColor = Color.Black
            Verlauf15.ForeColor = Color.Black
            Verlauf16.ForeColor = Color.Black
            Verlauf17.ForeColor = Color.Black
            Verlauf18.ForeColor = Color.Black
            Verlauf19.ForeColor = Color.Black
            ToolStripButton39.ForeColor = Color.Black

            Status1.ForeColor = Color.Black
            Status2.ForeColor = Color.Black

            ' Blau is dark-backed, so its tabs need white text even though it shares this branch
            ' with the light designs.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                Tab1.ForeColor = Color.White
                Tab1b.ForeColor = Color.White
                Tab2.ForeColor = Color.White
                Tab2b.ForeColor = Color.White
            Else
                Tab1.ForeColor = Color.Black
                Tab1b.ForeColor = Color.Black
                Tab2.ForeColor = Color.Black
                Tab2b.ForeColor = Color.Black

            End If


            ToolStripButton4.ForeColor = Color.Black
            ToolStripButton9.ForeColor = Color.Black

            ' Blau repeats many of the light-branch assignments with white, because its backCol3
            ' (51, 64, 113) is dark. This inner If runs after the black defaults above it, so
            ' Blau's white values are the ones that remain.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then

                Label2.ForeColor = Color.White
                ToolStripButton4.ForeColor = Color.White
                ToolStripButton9.ForeColor = Color.White

                ToolStripButton16.ForeColor = Color.White
                ToolStripButton23.ForeColor = Color.White
                ToolStripButton24.ForeColor = Color.White
                ToolStripButton25.ForeColor = Color.White
                ToolStripButton26.ForeColor = Color.White
                ToolStripButton27.ForeColor = Color.White
                ToolStripButton28.ForeColor = Color.White
                ToolStripButton30.ForeColor = Color.White
                ToolStripButton31.ForeColor = Color.White
                ToolStripButton36.ForeColor = Color.White
                ToolStripButton37.ForeColor = Color.White

                Verlauf0.ForeColor = Color.White
                Verlauf1.ForeColor = Color.White
                Verlauf2.ForeColor = Color.White
                Verlauf3.ForeColor = Color.White
                Verlauf4.ForeColor = Color.White
                Verlauf5.ForeColor = Color.White
                Verlauf6.ForeColor = Color.White
                Verlauf7.ForeColor = Color.White
                Verlauf8.ForeColor = Color.White
                Verlauf9.ForeColor = Color.White
                Verlauf10.ForeColor = Color.White
                Verlauf11.ForeColor = Color.White
                Verlauf12.ForeColor = Color.White
                Verlauf13.ForeColor = Color.White
                Verlauf14.ForeColor = Color.White
                Verlauf15.ForeColor = Color.White
                Verlauf16.ForeColor = Color.White
                Verlauf17.ForeColor = Color.White
                Verlauf18.ForeColor = Color.White
                Verlauf19.ForeColor = Color.White
                ToolStripButton39.ForeColor = Color.White

                Layout0ToolStripButton.ForeColor = Color.White
                Layout1ToolStripButton.ForeColor = Color.White
                Layout2ToolStripButton.ForeColor = Color.White
                Layout3ToolStripButton.ForeColor = Color.White
                Layout4ToolStripButton.ForeColor = Color.White
                Layout5ToolStripButton.ForeColor = Color.White

                ToolStripButton2.ForeColor = Color.White
                ToolStripButton14.ForeColor = Color.White
                ToolStripButton15.ForeColor = Color.White
                ToolStripButton34.ForeColor = Color.White
                ToolStripButton35.ForeColor = Color.White

                NavCDrv0.ForeColor = Color.White
                NavCDrv1.ForeColor = Color.White
                NavCDrv2.ForeColor = Color.White
                NavCDrv3.ForeColor = Color.White
                NavCDrv4.ForeColor = Color.White
                NavCDrv5.ForeColor = Color.White
                NavCDrv6.ForeColor = Color.White
                NavCDrv7.ForeColor = Color.White
                NavCDrv8.ForeColor = Color.White
                NavCDrv9.ForeColor = Color.White
                NavCDrv10.ForeColor = Color.White
                NavCDrv11.ForeColor = Color.White
                NavCDrv12.ForeColor = Color.White
                NavCDrv13.ForeColor = Color.White
                NavCDrv14.ForeColor = Color.White
                NavCDrv15.ForeColor = Color.White
                NavCDrv16.ForeColor = Color.White
                NavCDrv17.ForeColor = Color.White
                NavCDrv18.ForeColor = Color.White
                NavCDrv19.ForeColor = Color.White
                NavCDrv20.ForeColor = Color.White
                NavCDrv21.ForeColor = Color.White
                NavCDrv22.ForeColor = Color.White
                NavCDrv23.ForeColor = Color.White
                NavCDrv24.ForeColor = Color.White
                NavCDrv25.ForeColor = Color.White
                NavCDrv26.ForeColor = Color.White
                NavCDrv27.ForeColor = Color.White

                LesezeichenHinzufügenToolStripButton.ForeColor = Color.White
                LesezeichenVerwaltenToolStripButton.ForeColor = Color.White
                Fav0.ForeColor = Color.White
                Fav1.ForeColor = Color.White
                Fav2.ForeColor = Color.White
                Fav3.ForeColor = Color.White
                Fav4.ForeColor = Color.White
                Fav5.ForeColor = Color.White
                Fav6.ForeColor = Color.White
                Fav7.ForeColor = Color.White
                Fav8.ForeColor = Color.White
                Fav9.ForeColor = Color.White
                Fav10.ForeColor = Color.White
                Fav11.ForeColor = Color.White
                Fav12.ForeColor = Color.White
                Fav13.ForeColor = Color.White
                Fav14.ForeColor = Color.White
                Fav15.ForeColor = Color.White
                Fav16.ForeColor = Color.White
                Fav17.ForeColor = Color.White
                Fav18.ForeColor = Color.White
                Fav19.ForeColor = Color.White
                Fav20.ForeColor = Color.White
                Fav21.ForeColor = Color.White
                Fav22.ForeColor = Color.White
                Fav23.ForeColor = Color.White
                Fav24.ForeColor = Color.White
                Fav25.ForeColor = Color.White
                Fav26.ForeColor = Color.White
                Fav27.ForeColor = Color.White
                Fav28.ForeColor = Color.White
                Fav29.ForeColor = Color.White
                Fav30.ForeColor = Color.White
                Fav31.ForeColor = Color.White
                Fav32.ForeColor = Color.White
                Fav33.ForeColor = Color.White
                Fav34.ForeColor = Color.White

                ' The four category colours are the same in both inner branches. Both copies must
                ' be changed together to keep Blau consistent with the light designs.
                kategRed.BackColor = Color.FromArgb(212, 48, 48)
                kategYellow.BackColor = Color.FromArgb(172, 172, 32)
                kategGreen.BackColor = Color.FromArgb(32, 172, 32)
                kategCyan.BackColor = Color.FromArgb(32, 172, 172)
            Else
                Label2.ForeColor = Color.Black
                ToolStripButton4.ForeColor = Color.Black
                ToolStripButton9.ForeColor = Color.Black

                ToolStripButton16.ForeColor = Color.Black
                ToolStripButton23.ForeColor = Color.Black
                ToolStripButton24.ForeColor = Color.Black
                ToolStripButton25.ForeColor = Color.Black
                ToolStripButton26.ForeColor = Color.Black
                ToolStripButton27.ForeColor = Color.Black
                ToolStripButton28.ForeColor = Color.Black
                ToolStripButton30.ForeColor = Color.Black
                ToolStripButton31.ForeColor = Color.Black
                ToolStripButton36.ForeColor = Color.Black
                ToolStripButton37.ForeColor = Color.Black

                Layout0ToolStripButton.ForeColor = Color.Black
                Layout1ToolStripButton.ForeColor = Color.Black
                Layout2ToolStripButton.ForeColor = Color.Black
                Layout3ToolStripButton.ForeColor = Color.Black
                Layout4ToolStripButton.ForeColor = Color.Black
                Layout5ToolStripButton.ForeColor = Color.Black

                ToolStripButton2.ForeColor = Color.Black
                ToolStripButton14.ForeColor = Color.Black
                ToolStripButton15.ForeColor = Color.Black
                ToolStripButton34.ForeColor = Color.Black
                ToolStripButton35.ForeColor = Color.Black

                NavCDrv0.ForeColor = Color.Black
                NavCDrv1.ForeColor = Color.Black
                NavCDrv2.ForeColor = Color.Black
                NavCDrv3.ForeColor = Color.Black
                NavCDrv4.ForeColor = Color.Black
                NavCDrv5.ForeColor = Color.Black
                NavCDrv6.ForeColor = Color.Black
                NavCDrv7.ForeColor = Color.Black
                NavCDrv8.ForeColor = Color.Black
                NavCDrv9.ForeColor = Color.Black
                NavCDrv10.ForeColor = Color.Black
                NavCDrv11.ForeColor = Color.Black
                NavCDrv12.ForeColor = Color.Black
                NavCDrv13.ForeColor = Color.Black
                NavCDrv14.ForeColor = Color.Black
                NavCDrv15.ForeColor = Color.Black
                NavCDrv16.ForeColor = Color.Black
                NavCDrv17.ForeColor = Color.Black
                NavCDrv18.ForeColor = Color.Black
                NavCDrv19.ForeColor = Color.Black
                NavCDrv20.ForeColor = Color.Black
                NavCDrv21.ForeColor = Color.Black
                NavCDrv22.ForeColor = Color.Black
                NavCDrv23.ForeColor = Color.Black
                NavCDrv24.ForeColor = Color.Black
                NavCDrv25.ForeColor = Color.Black
                NavCDrv26.ForeColor = Color.Black
                NavCDrv27.ForeColor = Color.Black

                Fav0.ForeColor = Color.Black
                Fav1.ForeColor = Color.Black
                Fav2.ForeColor = Color.Black
                Fav3.ForeColor = Color.Black
                Fav4.ForeColor = Color.Black
                Fav5.ForeColor = Color.Black
                Fav6.ForeColor = Color.Black
                Fav7.ForeColor = Color.Black
                Fav8.ForeColor = Color.Black
                Fav9.ForeColor = Color.Black
                Fav10.ForeColor = Color.Black
                Fav11.ForeColor = Color.Black
                Fav12.ForeColor = Color.Black
                Fav13.ForeColor = Color.Black
                Fav14.ForeColor = Color.Black
                Fav15.ForeColor = Color.Black
                Fav16.ForeColor = Color.Black
                Fav17.ForeColor = Color.Black
                Fav18.ForeColor = Color.Black
                Fav19.ForeColor = Color.Black
                Fav20.ForeColor = Color.Black
                Fav21.ForeColor = Color.Black
                Fav22.ForeColor = Color.Black
                Fav23.ForeColor = Color.Black
                Fav24.ForeColor = Color.Black
                Fav25.ForeColor = Color.Black
                Fav26.ForeColor = Color.Black
                Fav27.ForeColor = Color.Black
                Fav28.ForeColor = Color.Black
                Fav29.ForeColor = Color.Black
                Fav30.ForeColor = Color.Black
                Fav31.ForeColor = Color.Black
                Fav32.ForeColor = Color.Black
                Fav33.ForeColor = Color.Black
                Fav34.ForeColor = Color.Black


                ' Inverted toolbar icons are loaded only for light designs other than Blau, so
                ' Blau keeps the icons already set on these buttons.
                ToolStripButton2.Image = Form2.icon2_inv.Image
                ToolStripButton33.Image = Form2.icon3_inv.Image
                ToolStripButton32.Image = Form2.icon4_inv.Image
                ToolStripButton13.Image = Form2.icon5_inv.Image
                ToolStripButton38.Image = Form2.icon6_inv.Image


                kategRed.BackColor = Color.FromArgb(212, 48, 48)
                kategYellow.BackColor = Color.FromArgb(172, 172, 32)
                kategGreen.BackColor = Color.FromArgb(32, 172, 32)
                kategCyan.BackColor = Color.FromArgb(32, 172, 172)

            End If

            ' Blau again differs from the other light designs by taking white for this label set.
            ' Label5 to Label7 were set to black at the top of this branch, and this assignment
            ' supersedes that.
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                ToolStripLabel1.ForeColor = Color.White
                Label5.ForeColor = Color.White
                Label6.ForeColor = Color.White
                Label7.ForeColor = Color.White
            Else
                ToolStripLabel1.ForeColor = Color.Black
                Label5.ForeColor = Color.Black
                Label6.ForeColor = Color.Black
                Label7.ForeColor = Color.Black
            End If
        Else
            ' Dunkelgrau, Schwarz and any unrecognised name reach this branch. It sets white text
            ' for the same control groups that the light branch sets per design.
            Label2.ForeColor = Color.White

            nav1A.ForeColor = Color.White
            nav1B.ForeColor = Color.White
            nav1C.ForeColor = Color.White
            nav1D.ForeColor = Color.White
            nav1E.ForeColor = Color.White
            nav1F.ForeColor = Color.White

            nav2A.ForeColor = Color.White
            nav2B.ForeColor = Color.White
            nav2C.ForeColor = Color.White
            nav2D.ForeColor = Color.White
            nav2E.ForeColor = Color.White
            nav2F.ForeColor = Color.White

            Verlauf0.ForeColor = Color.White
            Verlauf1.ForeColor = Color.White
            Verlauf2.ForeColor = Color.White
            Verlauf3.ForeColor = Color.White
            Verlauf4.ForeColor = Color.White
            Verlauf5.ForeColor = Color.White
            Verlauf6.ForeColor = Color.White
            Verlauf7.ForeColor = Color.White
            Verlauf8.ForeColor = Color.White
            Verlauf9.ForeColor = Color.White
            Verlauf10.ForeColor = Color.White
            Verlauf11.ForeColor = Color.White
            Verlauf12.ForeColor = Color.White
            Verlauf13.ForeColor = Color.White
            Verlauf14.ForeColor = Color.White
            Verlauf15.ForeColor = Color.White
            Verlauf16.ForeColor = Color.White
            Verlauf17.ForeColor = Color.White
            Verlauf18.ForeColor = Color.White
            Verlauf19.ForeColor = Color.White
            ToolStripButton39.ForeColor = Color.White

            Status1.ForeColor = Color.White
            Status2.ForeColor = Color.White

            Tab1.ForeColor = Color.White
            Tab1b.ForeColor = Color.White
            Tab2.ForeColor = Color.White
            Tab2b.ForeColor = Color.White

            ToolStripButton2.ForeColor = Color.White
            ToolStripButton4.ForeColor = Color.White
            ToolStripButton9.ForeColor = Color.White
            ToolStripButton14.ForeColor = Color.White
            ToolStripButton15.ForeColor = Color.White
            ToolStripButton16.ForeColor = Color.White
            ToolStripButton23.ForeColor = Color.White
            ToolStripButton24.ForeColor = Color.White
            ToolStripButton25.ForeColor = Color.White
            ToolStripButton26.ForeColor = Color.White
            ToolStripButton27.ForeColor = Color.White
            ToolStripButton28.ForeColor = Color.White
            ToolStripButton30.ForeColor = Color.White
            ToolStripButton31.ForeColor = Color.White
            ToolStripButton34.ForeColor = Color.White
            ToolStripButton35.ForeColor = Color.White
            ToolStripButton36.ForeColor = Color.White
            ToolStripButton37.ForeColor = Color.White


            Layout0ToolStripButton.ForeColor = Color.White
            Layout1ToolStripButton.ForeColor = Color.White
            Layout2ToolStripButton.ForeColor = Color.White
            Layout3ToolStripButton.ForeColor = Color.White
            Layout4ToolStripButton.ForeColor = Color.White
            Layout5ToolStripButton.ForeColor = Color.White

            NavCDrv0.ForeColor = Color.White
            NavCDrv1.ForeColor = Color.White
            NavCDrv2.ForeColor = Color.White
            NavCDrv3.ForeColor = Color.White
            NavCDrv4.ForeColor = Color.White
            NavCDrv5.ForeColor = Color.White
            NavCDrv6.ForeColor = Color.White
            NavCDrv7.ForeColor = Color.White
            NavCDrv8.ForeColor = Color.White
            NavCDrv9.ForeColor = Color.White
            NavCDrv10.ForeColor = Color.White
            NavCDrv11.ForeColor = Color.White
            NavCDrv12.ForeColor = Color.White
            NavCDrv13.ForeColor = Color.White
            NavCDrv14.ForeColor = Color.White
            NavCDrv15.ForeColor = Color.White
            NavCDrv16.ForeColor = Color.White
            NavCDrv17.ForeColor = Color.White
            NavCDrv18.ForeColor = Color.White
            NavCDrv19.ForeColor = Color.White
            NavCDrv20.ForeColor = Color.White
            NavCDrv21.ForeColor = Color.White
            NavCDrv22.ForeColor = Color.White
            NavCDrv23.ForeColor = Color.White
            NavCDrv24.ForeColor = Color.White
            NavCDrv25.ForeColor = Color.White
            NavCDrv26.ForeColor = Color.White
            NavCDrv27.ForeColor = Color.White

            LesezeichenHinzufügenToolStripButton.ForeColor = Color.White
            LesezeichenVerwaltenToolStripButton.ForeColor = Color.White
            Fav0.ForeColor = Color.White
            Fav1.ForeColor = Color.White
            Fav2.ForeColor = Color.White
            Fav3.ForeColor = Color.White
            Fav4.ForeColor = Color.White
            Fav5.ForeColor = Color.White
            Fav6.ForeColor = Color.White
            Fav7.ForeColor = Color.White
            Fav8.ForeColor = Color.White
            Fav9.ForeColor = Color.White
            Fav10.ForeColor = Color.White
            Fav11.ForeColor = Color.White
            Fav12.ForeColor = Color.White
            Fav13.ForeColor = Color.White
            Fav14.ForeColor = Color.White
            Fav15.ForeColor = Color.White
            Fav16.ForeColor = Color.White
            Fav17.ForeColor = Color.White
            Fav18.ForeColor = Color.White
            Fav19.ForeColor = Color.White
            Fav20.ForeColor = Color.White
            Fav21.ForeColor = Color.White
            Fav22.ForeColor = Color.White
            Fav23.ForeColor = Color.White
            Fav24.ForeColor = Color.White
            Fav25.ForeColor = Color.White
            Fav26.ForeColor = Color.White
            Fav27.ForeColor = Color.White
            Fav28.ForeColor = Color.White
            Fav29.ForeColor = Color.White
            Fav30.ForeColor = Color.White
            Fav31.ForeColor = Color.White
            Fav32.ForeColor = Color.White
            Fav33.ForeColor = Color.White
            Fav34.ForeColor = Color.White

            ToolStripLabel1.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
        End If

        'Tab
        Dim col1, col2 As Color
        ' col1 and col2 are the two tab shades: by default backCol2 and backCol3. For Dunkelgrau
        ' that gives 43, 43, 48 and 48, 48, 53. The overrides below adjust the designs where these
        ' defaults would not give two distinct shades.
        col1 = Form2.backCol2.BackColor
        col2 = Form2.backCol3.BackColor

        ' Schwarz's backCol2 and backCol3 are both black, so the defaults would be identical. This
        ' override gives two distinct dark greys, 24 and 36.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            col1 = Color.FromArgb(24, 24, 24)
            col2 = Color.FromArgb(36, 36, 36)
        End If
        ' Blau's col1 (51, 64, 113) equals its backCol3 and col2 (57, 72, 125) equals its
        ' backCol2. This swaps the default order, so col1 is the darker shade here too.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
            col1 = Color.FromArgb(51, 64, 113)
            col2 = Color.FromArgb(57, 72, 125)
        End If
        ' Weiß has backCol2 = backCol3 = 252. Setting col1 to 244 makes it slightly darker, and
        ' col2 stays 252.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            col1 = Color.FromArgb(244, 244, 244)
        End If
        ' Hellblau also has equal backCol2 and backCol3 (172, 207, 234). Col1 becomes the darker
        ' 167, 201, 226, and col2 keeps the palette value.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Then
            col1 = Color.FromArgb(167, 201, 226)
        End If

        ' Which control of each pair gets col1 depends on the tab state. When tab1_tab is 2, Tab1b
        ' gets col1 and Tab1 gets col2. Any other value gives Tab1 col1 and Tab1b col2. Tab2
        ' follows the same rule with tab2_tab.
        If tab1_tab = 2 Then
            Tab1b.BackColor = col1
            Tab1.BackColor = col2
        Else
            Tab1.BackColor = col1
            Tab1b.BackColor = col2
        End If
        If tab2_tab = 2 Then
            Tab2b.BackColor = col1
            Tab2.BackColor = col2
        Else
            Tab2.BackColor = col1
            Tab2b.BackColor = col2
        End If

        ' Fenster.Text is compared as a string. Only the exact text "2" swaps the two header
        ' titles; any other text, empty included, gives HeaderTitle1 col1.
        If Form2.Fenster.Text = "2" Then
            HeaderTitle2.BackColor = col1
            HeaderTitle1.BackColor = col2
        Else
            HeaderTitle1.BackColor = col1
            HeaderTitle2.BackColor = col2
        End If


        ' Unlike the list-text branch above, Blau is grouped with the dark designs here, so its
        ' link labels get 224, 224, 255. Zyan gets navy, and every other value, including an
        ' unrecognised name, gets 0, 0, 192.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            USBLink.ForeColor = Color.FromArgb(224, 224, 255)
            networkLink.ForeColor = Color.FromArgb(224, 224, 255)
            taskSel0.ForeColor = Color.FromArgb(224, 224, 255)
            taskSel1.ForeColor = Color.FromArgb(224, 224, 255)
            taskSel2.ForeColor = Color.FromArgb(224, 224, 255)
            taskSel3.ForeColor = Color.FromArgb(224, 224, 255)
            taskSel4.ForeColor = Color.FromArgb(224, 224, 255)
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then
                USBLink.ForeColor = Color.FromArgb(0, 32, 104)
                networkLink.ForeColor = Color.FromArgb(0, 32, 104)
                taskSel0.ForeColor = Color.FromArgb(0, 32, 104)
                taskSel1.ForeColor = Color.FromArgb(0, 32, 104)
                taskSel2.ForeColor = Color.FromArgb(0, 32, 104)
                taskSel3.ForeColor = Color.FromArgb(0, 32, 104)
                taskSel4.ForeColor = Color.FromArgb(0, 32, 104)
            Else
                USBLink.ForeColor = Color.FromArgb(0, 0, 192)
                networkLink.ForeColor = Color.FromArgb(0, 0, 192)
                taskSel0.ForeColor = Color.FromArgb(0, 0, 192)
                taskSel1.ForeColor = Color.FromArgb(0, 0, 192)
                taskSel2.ForeColor = Color.FromArgb(0, 0, 192)
                taskSel3.ForeColor = Color.FromArgb(0, 0, 192)
                taskSel4.ForeColor = Color.FromArgb(0, 0, 192)
            End If
        End If

        ' All fourteen separator lines take lineCol. Line1 must be assigned before the saves
        ' below, because gui_colorR0, G0 and B0 are read from Line1's colour rather than from
        ' Form2 directly.
        Line1.BackColor = Form2.lineCol.BackColor
        Line2.BackColor = Form2.lineCol.BackColor
        Line3.BackColor = Form2.lineCol.BackColor
        Line4.BackColor = Form2.lineCol.BackColor
        Line5.BackColor = Form2.lineCol.BackColor
        Line6.BackColor = Form2.lineCol.BackColor
        Line7.BackColor = Form2.lineCol.BackColor
        Line8.BackColor = Form2.lineCol.BackColor
        Line9.BackColor = Form2.lineCol.BackColor
        Line10.BackColor = Form2.lineCol.BackColor
        Line11.BackColor = Form2.lineCol.BackColor
        Line12.BackColor = Form2.lineCol.BackColor
        Line13.BackColor = Form2.lineCol.BackColor
        Line14.BackColor = Form2.lineCol.BackColor
        'Wallpaper Color-Codes abspeichern 
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", Line1.BackColor.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", Line1.BackColor.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", Line1.BackColor.B)
    End Sub
End Class
