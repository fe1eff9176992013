Imports OCx64.Dialogs
Imports System.Data.OleDb
Imports System.IO.StringReader
Imports System.Security.Permissions
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports VB = Microsoft.VisualBasic
Imports OCx64.ListView

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Fav0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav0.ForeColor = System.Drawing.Color.Black
        Me.Fav0.Image = CType(resources.GetObject("Fav0.Image"), System.Drawing.Image)
        Me.Fav0.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav0.Name = "Fav0"
        Me.Fav0.Size = New System.Drawing.Size(211, 17)
        Me.Fav0.Text = "-"
        Me.Fav0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav0.Visible = False
        '
        'Fav1
        '
        Me.Fav1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav1.ForeColor = System.Drawing.Color.Black
        Me.Fav1.Image = CType(resources.GetObject("Fav1.Image"), System.Drawing.Image)
        Me.Fav1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav1.Name = "Fav1"
        Me.Fav1.Size = New System.Drawing.Size(211, 17)
        Me.Fav1.Text = "-"
        Me.Fav1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav1.Visible = False
        '
        'Fav2
        '
        Me.Fav2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav2.ForeColor = System.Drawing.Color.Black
        Me.Fav2.Image = CType(resources.GetObject("Fav2.Image"), System.Drawing.Image)
        Me.Fav2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav2.Name = "Fav2"
        Me.Fav2.Size = New System.Drawing.Size(211, 17)
        Me.Fav2.Text = "-"
        Me.Fav2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav2.Visible = False
        '
        'Fav3
        '
        Me.Fav3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav3.ForeColor = System.Drawing.Color.Black
        Me.Fav3.Image = CType(resources.GetObject("Fav3.Image"), System.Drawing.Image)
        Me.Fav3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav3.Name = "Fav3"
        Me.Fav3.Size = New System.Drawing.Size(211, 17)
        Me.Fav3.Text = "-"
        Me.Fav3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav3.Visible = False
        '
        'Fav4
        '
        Me.Fav4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav4.ForeColor = System.Drawing.Color.Black
        Me.Fav4.Image = CType(resources.GetObject("Fav4.Image"), System.Drawing.Image)
        Me.Fav4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav4.Name = "Fav4"
        Me.Fav4.Size = New System.Drawing.Size(211, 17)
        Me.Fav4.Text = "-"
        Me.Fav4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav4.Visible = False
        '
        'Fav5
        '
        Me.Fav5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav5.ForeColor = System.Drawing.Color.Black
        Me.Fav5.Image = CType(resources.GetObject("Fav5.Image"), System.Drawing.Image)
        Me.Fav5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav5.Name = "Fav5"
        Me.Fav5.Size = New System.Drawing.Size(211, 17)
        Me.Fav5.Text = "-"
        Me.Fav5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav5.Visible = False
        '
        'Fav6
        '
        Me.Fav6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav6.ForeColor = System.Drawing.Color.Black
        Me.Fav6.Image = CType(resources.GetObject("Fav6.Image"), System.Drawing.Image)
        Me.Fav6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav6.Name = "Fav6"
        Me.Fav6.Size = New System.Drawing.Size(211, 17)
        Me.Fav6.Text = "-"
        Me.Fav6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav6.Visible = False
        '
        'Fav7
        '
        Me.Fav7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav7.ForeColor = System.Drawing.Color.Black
        Me.Fav7.Image = CType(resources.GetObject("Fav7.Image"), System.Drawing.Image)
        Me.Fav7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav7.Name = "Fav7"
        Me.Fav7.Size = New System.Drawing.Size(211, 17)
        Me.Fav7.Text = "-"
        Me.Fav7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav7.Visible = False
        '
        'Fav8
        '
        Me.Fav8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav8.ForeColor = System.Drawing.Color.Black
        Me.Fav8.Image = CType(resources.GetObject("Fav8.Image"), System.Drawing.Image)
        Me.Fav8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav8.Name = "Fav8"
        Me.Fav8.Size = New System.Drawing.Size(211, 17)
        Me.Fav8.Text = "-"
        Me.Fav8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav8.Visible = False
        '
        'Fav9
        '
        Me.Fav9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav9.ForeColor = System.Drawing.Color.Black
        Me.Fav9.Image = CType(resources.GetObject("Fav9.Image"), System.Drawing.Image)
        Me.Fav9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav9.Name = "Fav9"
        Me.Fav9.Size = New System.Drawing.Size(211, 17)
        Me.Fav9.Text = "-"
        Me.Fav9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav9.Visible = False
        '
        'Fav10
        '
        Me.Fav10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav10.ForeColor = System.Drawing.Color.Black
        Me.Fav10.Image = CType(resources.GetObject("Fav10.Image"), System.Drawing.Image)
        Me.Fav10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav10.Name = "Fav10"
        Me.Fav10.Size = New System.Drawing.Size(211, 17)
        Me.Fav10.Text = "-"
        Me.Fav10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav10.Visible = False
        '
        'Fav11
        '
        Me.Fav11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav11.ForeColor = System.Drawing.Color.Black
        Me.Fav11.Image = CType(resources.GetObject("Fav11.Image"), System.Drawing.Image)
        Me.Fav11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav11.Name = "Fav11"
        Me.Fav11.Size = New System.Drawing.Size(211, 17)
        Me.Fav11.Text = "-"
        Me.Fav11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav11.Visible = False
        '
        'Fav12
        '
        Me.Fav12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav12.ForeColor = System.Drawing.Color.Black
        Me.Fav12.Image = CType(resources.GetObject("Fav12.Image"), System.Drawing.Image)
        Me.Fav12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav12.Name = "Fav12"
        Me.Fav12.Size = New System.Drawing.Size(211, 17)
        Me.Fav12.Text = "-"
        Me.Fav12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav12.Visible = False
        '
        'Fav13
        '
        Me.Fav13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav13.ForeColor = System.Drawing.Color.Black
        Me.Fav13.Image = CType(resources.GetObject("Fav13.Image"), System.Drawing.Image)
        Me.Fav13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav13.Name = "Fav13"
        Me.Fav13.Size = New System.Drawing.Size(211, 17)
        Me.Fav13.Text = "-"
        Me.Fav13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav13.Visible = False
        '
        'Fav14
        '
        Me.Fav14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav14.ForeColor = System.Drawing.Color.Black
        Me.Fav14.Image = CType(resources.GetObject("Fav14.Image"), System.Drawing.Image)
        Me.Fav14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav14.Name = "Fav14"
        Me.Fav14.Size = New System.Drawing.Size(211, 17)
        Me.Fav14.Text = "-"
        Me.Fav14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav14.Visible = False
        '
        'Fav15
        '
        Me.Fav15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav15.ForeColor = System.Drawing.Color.Black
        Me.Fav15.Image = CType(resources.GetObject("Fav15.Image"), System.Drawing.Image)
        Me.Fav15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav15.Name = "Fav15"
        Me.Fav15.Size = New System.Drawing.Size(211, 17)
        Me.Fav15.Text = "-"
        Me.Fav15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav15.Visible = False
        '
        'Fav16
        '
        Me.Fav16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav16.ForeColor = System.Drawing.Color.Black
        Me.Fav16.Image = CType(resources.GetObject("Fav16.Image"), System.Drawing.Image)
        Me.Fav16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav16.Name = "Fav16"
        Me.Fav16.Size = New System.Drawing.Size(211, 17)
        Me.Fav16.Text = "-"
        Me.Fav16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav16.Visible = False
        '
        'Fav17
        '
        Me.Fav17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav17.ForeColor = System.Drawing.Color.Black
        Me.Fav17.Image = CType(resources.GetObject("Fav17.Image"), System.Drawing.Image)
        Me.Fav17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav17.Name = "Fav17"
        Me.Fav17.Size = New System.Drawing.Size(211, 17)
        Me.Fav17.Text = "-"
        Me.Fav17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav17.Visible = False
        '
        'Fav18
        '
        Me.Fav18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav18.ForeColor = System.Drawing.Color.Black
        Me.Fav18.Image = CType(resources.GetObject("Fav18.Image"), System.Drawing.Image)
        Me.Fav18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav18.Name = "Fav18"
        Me.Fav18.Size = New System.Drawing.Size(211, 17)
        Me.Fav18.Text = "-"
        Me.Fav18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav18.Visible = False
        '
        'Fav19
        '
        Me.Fav19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav19.ForeColor = System.Drawing.Color.Black
        Me.Fav19.Image = CType(resources.GetObject("Fav19.Image"), System.Drawing.Image)
        Me.Fav19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav19.Name = "Fav19"
        Me.Fav19.Size = New System.Drawing.Size(211, 17)
        Me.Fav19.Text = "-"
        Me.Fav19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav19.Visible = False
        '
        'Fav20
        '
        Me.Fav20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav20.ForeColor = System.Drawing.Color.Black
        Me.Fav20.Image = CType(resources.GetObject("Fav20.Image"), System.Drawing.Image)
        Me.Fav20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav20.Name = "Fav20"
        Me.Fav20.Size = New System.Drawing.Size(211, 17)
        Me.Fav20.Text = "-"
        Me.Fav20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav20.Visible = False
        '
        'Fav21
        '
        Me.Fav21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav21.ForeColor = System.Drawing.Color.Black
        Me.Fav21.Image = CType(resources.GetObject("Fav21.Image"), System.Drawing.Image)
        Me.Fav21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav21.Name = "Fav21"
        Me.Fav21.Size = New System.Drawing.Size(211, 17)
        Me.Fav21.Text = "-"
        Me.Fav21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav21.Visible = False
        '
        'Fav22
        '
        Me.Fav22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav22.ForeColor = System.Drawing.Color.Black
        Me.Fav22.Image = CType(resources.GetObject("Fav22.Image"), System.Drawing.Image)
        Me.Fav22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav22.Name = "Fav22"
        Me.Fav22.Size = New System.Drawing.Size(211, 17)
        Me.Fav22.Text = "-"
        Me.Fav22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav22.Visible = False
        '
        'Fav23
        '
        Me.Fav23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav23.ForeColor = System.Drawing.Color.Black
        Me.Fav23.Image = CType(resources.GetObject("Fav23.Image"), System.Drawing.Image)
        Me.Fav23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav23.Name = "Fav23"
        Me.Fav23.Size = New System.Drawing.Size(211, 17)
        Me.Fav23.Text = "-"
        Me.Fav23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav23.Visible = False
        '
        'Fav24
        '
        Me.Fav24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav24.ForeColor = System.Drawing.Color.Black
        Me.Fav24.Image = CType(resources.GetObject("Fav24.Image"), System.Drawing.Image)
        Me.Fav24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav24.Name = "Fav24"
        Me.Fav24.Size = New System.Drawing.Size(211, 17)
        Me.Fav24.Text = "-"
        Me.Fav24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav24.Visible = False
        '
        'Fav25
        '
        Me.Fav25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav25.ForeColor = System.Drawing.Color.Black
        Me.Fav25.Image = CType(resources.GetObject("Fav25.Image"), System.Drawing.Image)
        Me.Fav25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav25.Name = "Fav25"
        Me.Fav25.Size = New System.Drawing.Size(211, 17)
        Me.Fav25.Text = "-"
        Me.Fav25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav25.Visible = False
        '
        'Fav26
        '
        Me.Fav26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav26.ForeColor = System.Drawing.Color.Black
        Me.Fav26.Image = CType(resources.GetObject("Fav26.Image"), System.Drawing.Image)
        Me.Fav26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav26.Name = "Fav26"
        Me.Fav26.Size = New System.Drawing.Size(211, 17)
        Me.Fav26.Text = "-"
        Me.Fav26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav26.Visible = False
        '
        'Fav27
        '
        Me.Fav27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav27.ForeColor = System.Drawing.Color.Black
        Me.Fav27.Image = CType(resources.GetObject("Fav27.Image"), System.Drawing.Image)
        Me.Fav27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav27.Name = "Fav27"
        Me.Fav27.Size = New System.Drawing.Size(211, 17)
        Me.Fav27.Text = "-"
        Me.Fav27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav27.Visible = False
        '
        'Fav28
        '
        Me.Fav28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav28.ForeColor = System.Drawing.Color.Black
        Me.Fav28.Image = CType(resources.GetObject("Fav28.Image"), System.Drawing.Image)
        Me.Fav28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav28.Name = "Fav28"
        Me.Fav28.Size = New System.Drawing.Size(211, 17)
        Me.Fav28.Text = "-"
        Me.Fav28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav28.Visible = False
        '
        'Fav29
        '
        Me.Fav29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav29.ForeColor = System.Drawing.Color.Black
        Me.Fav29.Image = CType(resources.GetObject("Fav29.Image"), System.Drawing.Image)
        Me.Fav29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav29.Name = "Fav29"
        Me.Fav29.Size = New System.Drawing.Size(211, 17)
        Me.Fav29.Text = "-"
        Me.Fav29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav29.Visible = False
        '
        'Fav30
        '
        Me.Fav30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav30.ForeColor = System.Drawing.Color.Black
        Me.Fav30.Image = CType(resources.GetObject("Fav30.Image"), System.Drawing.Image)
        Me.Fav30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav30.Name = "Fav30"
        Me.Fav30.Size = New System.Drawing.Size(211, 17)
        Me.Fav30.Text = "-"
        Me.Fav30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav30.Visible = False
        '
        'Fav31
        '
        Me.Fav31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav31.ForeColor = System.Drawing.Color.Black
        Me.Fav31.Image = CType(resources.GetObject("Fav31.Image"), System.Drawing.Image)
        Me.Fav31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav31.Name = "Fav31"
        Me.Fav31.Size = New System.Drawing.Size(211, 17)
        Me.Fav31.Text = "-"
        Me.Fav31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav31.Visible = False
        '
        'Fav32
        '
        Me.Fav32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav32.ForeColor = System.Drawing.Color.Black
        Me.Fav32.Image = CType(resources.GetObject("Fav32.Image"), System.Drawing.Image)
        Me.Fav32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav32.Name = "Fav32"
        Me.Fav32.Size = New System.Drawing.Size(211, 17)
        Me.Fav32.Text = "-"
        Me.Fav32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav32.Visible = False
        '
        'Fav33
        '
        Me.Fav33.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav33.ForeColor = System.Drawing.Color.Black
        Me.Fav33.Image = CType(resources.GetObject("Fav33.Image"), System.Drawing.Image)
        Me.Fav33.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav33.Name = "Fav33"
        Me.Fav33.Size = New System.Drawing.Size(211, 17)
        Me.Fav33.Text = "-"
        Me.Fav33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav33.Visible = False
        '
        'Fav34
        '
        Me.Fav34.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Fav34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Fav34.ForeColor = System.Drawing.Color.Black
        Me.Fav34.Image = CType(resources.GetObject("Fav34.Image"), System.Drawing.Image)
        Me.Fav34.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Fav34.Name = "Fav34"
        Me.Fav34.Size = New System.Drawing.Size(211, 17)
        Me.Fav34.Text = "-"
        Me.Fav34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Fav34.Visible = False
        '
        'favSpacer
        '
        Me.favSpacer.Name = "favSpacer"
        Me.favSpacer.Size = New System.Drawing.Size(211, 15)
        Me.favSpacer.Text = " "
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(11, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(1226, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "F1: Hilfe     F2: Umbenennen     F3: Anzeigen     F4: Bearbeiten     F5: Ko" & _
            "pieren     F6: Verschieben     F7: Neuer Ordner     F8: Löschen     F9: Fot" & _
            "overwaltung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tastenbelegung
        '
        Me.Tastenbelegung.Controls.Add(Me.Label3)
        Me.Tastenbelegung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Tastenbelegung.Location = New System.Drawing.Point(0, 571)
        Me.Tastenbelegung.Name = "Tastenbelegung"
        Me.Tastenbelegung.Size = New System.Drawing.Size(1447, 26)
        Me.Tastenbelegung.TabIndex = 32
        '
        'Line4
        '
        Me.Line4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Line4.Location = New System.Drawing.Point(220, 570)
        Me.Line4.Name = "Line4"
        Me.Line4.Size = New System.Drawing.Size(905, 1)
        Me.Line4.TabIndex = 41
        Me.Line4.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.AnsichtToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.LaufwerkToolStripMenuItem, Me.FotosToolStripMenuItem, Me.AssistentenToolStripMenuItem, Me.WechselnZuToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1449, 24)
        Me.MenuStrip1.TabIndex = 42
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AttributeÄndernToolStripMenuItem, Me.DuplizierenToolStripMenuItem1, Me.SicherLöschenToolStripMenuItem, Me.SpeicherbedarfBerechnenToolStripMenuItem, Me.DateienvergleichenToolStripMenuItem, Me.InZIPArchivPackenToolStripMenuItem, Me.MD5ZeigenToolStripMenuItem, Me.DruckenToolStripMenuItem1, Me.ToolStripMenuItem15, Me.FTPToolStripMenuItem, Me.ToolStripMenuItem8, Me.NeuToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ToolStripMenuItem17, Me.PluginD1ToolStripMenuItem, Me.PluginD2ToolStripMenuItem, Me.PluginD3ToolStripMenuItem, Me.PluginD4ToolStripMenuItem, Me.PluginD5ToolStripMenuItem, Me.ToolStripMenuItem9, Me.BildschirmAufStandbySchaltenToolStripMenuItem, Me.SchließenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'AttributeÄndernToolStripMenuItem
        '
        Me.AttributeÄndernToolStripMenuItem.Name = "AttributeÄndernToolStripMenuItem"
        Me.AttributeÄndernToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.AttributeÄndernToolStripMenuItem.Text = "&Attribute ändern..."
        '
        'DuplizierenToolStripMenuItem1
        '
        Me.DuplizierenToolStripMenuItem1.Name = "DuplizierenToolStripMenuItem1"
        Me.DuplizierenToolStripMenuItem1.Size = New System.Drawing.Size(243, 22)
        Me.DuplizierenToolStripMenuItem1.Text = "&Duplizieren"
        '
        'SicherLöschenToolStripMenuItem
        '
        Me.SicherLöschenToolStripMenuItem.Name = "SicherLöschenToolStripMenuItem"
        Me.SicherLöschenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.SicherLöschenToolStripMenuItem.ShowShortcutKeys = False
        Me.SicherLöschenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SicherLöschenToolStripMenuItem.Text = "&Sicher löschen..."
        '
        'SpeicherbedarfBerechnenToolStripMenuItem
        '
        Me.SpeicherbedarfBerechnenToolStripMenuItem.Name = "SpeicherbedarfBerechnenToolStripMenuItem"
        Me.SpeicherbedarfBerechnenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SpeicherbedarfBerechnenToolStripMenuItem.Text = "S&peicherbedarf berechnen"
        '
        'DateienvergleichenToolStripMenuItem
        '
        Me.DateienvergleichenToolStripMenuItem.Name = "DateienvergleichenToolStripMenuItem"
        Me.DateienvergleichenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.DateienvergleichenToolStripMenuItem.Text = "Dateien &vergleichen..."
        '
        'InZIPArchivPackenToolStripMenuItem
        '
        Me.InZIPArchivPackenToolStripMenuItem.Name = "InZIPArchivPackenToolStripMenuItem"
        Me.InZIPArchivPackenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.InZIPArchivPackenToolStripMenuItem.Text = "In &ZIP-Archiv packen..."
        '
        'MD5ZeigenToolStripMenuItem
        '
        Me.MD5ZeigenToolStripMenuItem.Name = "MD5ZeigenToolStripMenuItem"
        Me.MD5ZeigenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.MD5ZeigenToolStripMenuItem.Text = "MD&5 zeigen"
        '
        'DruckenToolStripMenuItem1
        '
        Me.DruckenToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiinhaltToolStripMenuItem, Me.DateilisteToolStripMenuItem})
        Me.DruckenToolStripMenuItem1.Name = "DruckenToolStripMenuItem1"
        Me.DruckenToolStripMenuItem1.Size = New System.Drawing.Size(243, 22)
        Me.DruckenToolStripMenuItem1.Text = "D&rucken"
        '
        'DateiinhaltToolStripMenuItem
        '
        Me.DateiinhaltToolStripMenuItem.Name = "DateiinhaltToolStripMenuItem"
        Me.DateiinhaltToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.DateiinhaltToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DateiinhaltToolStripMenuItem.Text = "&Dateiinhalt"
        '
        'DateilisteToolStripMenuItem
        '
        Me.DateilisteToolStripMenuItem.Name = "DateilisteToolStripMenuItem"
        Me.DateilisteToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.DateilisteToolStripMenuItem.Text = "Datei&liste"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(240, 6)
        '
        'FTPToolStripMenuItem
        '
        Me.FTPToolStripMenuItem.Name = "FTPToolStripMenuItem"
        Me.FTPToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.FTPToolStripMenuItem.Text = "&FTP"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(240, 6)
        Me.ToolStripMenuItem8.Visible = False
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerToolStripMenuItem, Me.DateiMitEditorToolStripMenuItem, Me.ZIPArchivToolStripMenuItem})
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'OrdnerToolStripMenuItem
        '
        Me.OrdnerToolStripMenuItem.Name = "OrdnerToolStripMenuItem"
        Me.OrdnerToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.OrdnerToolStripMenuItem.ShowShortcutKeys = False
        Me.OrdnerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.OrdnerToolStripMenuItem.Text = "&Ordner..."
        '
        'DateiMitEditorToolStripMenuItem
        '
        Me.DateiMitEditorToolStripMenuItem.Name = "DateiMitEditorToolStripMenuItem"
        Me.DateiMitEditorToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.DateiMitEditorToolStripMenuItem.Text = "&Datei mit Editor"
        '
        'ZIPArchivToolStripMenuItem
        '
        Me.ZIPArchivToolStripMenuItem.Name = "ZIPArchivToolStripMenuItem"
        Me.ZIPArchivToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ZIPArchivToolStripMenuItem.Text = "&ZIP-Archiv"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.BearbeitenToolStripMenuItem.ShowShortcutKeys = False
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(240, 6)
        Me.ToolStripMenuItem17.Visible = False
        '
        'PluginD1ToolStripMenuItem
        '
        Me.PluginD1ToolStripMenuItem.Name = "PluginD1ToolStripMenuItem"
        Me.PluginD1ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD1ToolStripMenuItem.Text = "PluginD1"
        Me.PluginD1ToolStripMenuItem.Visible = False
        '
        'PluginD2ToolStripMenuItem
        '
        Me.PluginD2ToolStripMenuItem.Name = "PluginD2ToolStripMenuItem"
        Me.PluginD2ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD2ToolStripMenuItem.Text = "PluginD2"
        Me.PluginD2ToolStripMenuItem.Visible = False
        '
        'PluginD3ToolStripMenuItem
        '
        Me.PluginD3ToolStripMenuItem.Name = "PluginD3ToolStripMenuItem"
        Me.PluginD3ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD3ToolStripMenuItem.Text = "PluginD3"
        Me.PluginD3ToolStripMenuItem.Visible = False
        '
        'PluginD4ToolStripMenuItem
        '
        Me.PluginD4ToolStripMenuItem.Name = "PluginD4ToolStripMenuItem"
        Me.PluginD4ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD4ToolStripMenuItem.Text = "PluginD4"
        Me.PluginD4ToolStripMenuItem.Visible = False
        '
        'PluginD5ToolStripMenuItem
        '
        Me.PluginD5ToolStripMenuItem.Name = "PluginD5ToolStripMenuItem"
        Me.PluginD5ToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PluginD5ToolStripMenuItem.Text = "PluginD5"
        Me.PluginD5ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(240, 6)
        '
        'BildschirmAufStandbySchaltenToolStripMenuItem
        '
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Name = "BildschirmAufStandbySchaltenToolStripMenuItem"
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.BildschirmAufStandbySchaltenToolStripMenuItem.Text = "Bildschirm auf Standb&y schalten"
        '
        'SchließenToolStripMenuItem
        '
        Me.SchließenToolStripMenuItem.Name = "SchließenToolStripMenuItem"
        Me.SchließenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.SchließenToolStripMenuItem.Text = "S&chließen"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden..."
        '
        'AnsichtToolStripMenuItem
        '
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZweitesDateifensterToolStripMenuItem1, Me.AufgabenVorschauToolStripMenuItem, Me.LesezeichenAnwendungenToolStripMenuItem, Me.BatteriestandToolStripMenuItem, Me.MenüleisteNichtAusblendenToolStripMenuItem, Me.DateifensterÜbereinanderToolStripMenuItem, Me.SortierenNachToolStripMenuItem, Me.SchriftgrößeToolStripMenuItem, Me.ToolStripMenuItem19, Me.DateifensterAusrichtenToolStripMenuItem, Me.DateifensterAngleichenToolStripMenuItem, Me.DateifenstertauschenToolStripMenuItem, Me.ToolStripMenuItem18, Me.NeuEinlesenToolStripMenuItem, Me.GanzerBildschirmToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.AnsichtToolStripMenuItem.Text = "&Ansicht"
        '
        'ZweitesDateifensterToolStripMenuItem1
        '
        Me.ZweitesDateifensterToolStripMenuItem1.Checked = True
        Me.ZweitesDateifensterToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZweitesDateifensterToolStripMenuItem1.Name = "ZweitesDateifensterToolStripMenuItem1"
        Me.ZweitesDateifensterToolStripMenuItem1.Size = New System.Drawing.Size(231, 22)
        Me.ZweitesDateifensterToolStripMenuItem1.Text = "&Zweites Dateifenster"
        '
        'AufgabenVorschauToolStripMenuItem
        '
        Me.AufgabenVorschauToolStripMenuItem.Checked = True
        Me.AufgabenVorschauToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AufgabenVorschauToolStripMenuItem.Name = "AufgabenVorschauToolStripMenuItem"
        Me.AufgabenVorschauToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.AufgabenVorschauToolStripMenuItem.Text = "&Aufgaben && Vorschau"
        '
        'LesezeichenAnwendungenToolStripMenuItem
        '
        Me.LesezeichenAnwendungenToolStripMenuItem.Name = "LesezeichenAnwendungenToolStripMenuItem"
        Me.LesezeichenAnwendungenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.LesezeichenAnwendungenToolStripMenuItem.Text = "&Lesezeichen && Anwendungen"
        '
        'BatteriestandToolStripMenuItem
        '
        Me.BatteriestandToolStripMenuItem.Name = "BatteriestandToolStripMenuItem"
        Me.BatteriestandToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.BatteriestandToolStripMenuItem.Text = "&Batteriestand"
        '
        'MenüleisteNichtAusblendenToolStripMenuItem
        '
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Name = "MenüleisteNichtAusblendenToolStripMenuItem"
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MenüleisteNichtAusblendenToolStripMenuItem.Text = "&Menüleiste nicht ausblenden"
        '
        'DateifensterÜbereinanderToolStripMenuItem
        '
        Me.DateifensterÜbereinanderToolStripMenuItem.Name = "DateifensterÜbereinanderToolStripMenuItem"
        Me.DateifensterÜbereinanderToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifensterÜbereinanderToolStripMenuItem.Text = "Dateifenster ü&bereinander"
        '
        'SortierenNachToolStripMenuItem
        '
        Me.SortierenNachToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NameToolStripMenuItem, Me.GrößeToolStripMenuItem, Me.TypToolStripMenuItem, Me.ZuletztGeändertToolStripMenuItem, Me.BeschreibungToolStripMenuItem})
        Me.SortierenNachToolStripMenuItem.Name = "SortierenNachToolStripMenuItem"
        Me.SortierenNachToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SortierenNachToolStripMenuItem.Text = "&Sortieren nach"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.NameToolStripMenuItem.Text = "&Name"
        '
        'GrößeToolStripMenuItem
        '
        Me.GrößeToolStripMenuItem.Name = "GrößeToolStripMenuItem"
        Me.GrößeToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.GrößeToolStripMenuItem.Text = "&Größe"
        '
        'TypToolStripMenuItem
        '
        Me.TypToolStripMenuItem.Name = "TypToolStripMenuItem"
        Me.TypToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TypToolStripMenuItem.Text = "&Typ"
        '
        'ZuletztGeändertToolStripMenuItem
        '
        Me.ZuletztGeändertToolStripMenuItem.Name = "ZuletztGeändertToolStripMenuItem"
        Me.ZuletztGeändertToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ZuletztGeändertToolStripMenuItem.Text = "&Zuletzt geändert"
        '
        'BeschreibungToolStripMenuItem
        '
        Me.BeschreibungToolStripMenuItem.Name = "BeschreibungToolStripMenuItem"
        Me.BeschreibungToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.BeschreibungToolStripMenuItem.Text = "&Beschreibung"
        '
        'SchriftgrößeToolStripMenuItem
        '
        Me.SchriftgrößeToolStripMenuItem.Name = "SchriftgrößeToolStripMenuItem"
        Me.SchriftgrößeToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SchriftgrößeToolStripMenuItem.Text = "S&chriftgröße..."
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(228, 6)
        '
        'DateifensterAusrichtenToolStripMenuItem
        '
        Me.DateifensterAusrichtenToolStripMenuItem.Name = "DateifensterAusrichtenToolStripMenuItem"
        Me.DateifensterAusrichtenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifensterAusrichtenToolStripMenuItem.Text = "&Dateifenster ausrichten"
        '
        'DateifensterAngleichenToolStripMenuItem
        '
        Me.DateifensterAngleichenToolStripMenuItem.Name = "DateifensterAngleichenToolStripMenuItem"
        Me.DateifensterAngleichenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifensterAngleichenToolStripMenuItem.Text = "Dateif&enster angleichen"
        '
        'DateifenstertauschenToolStripMenuItem
        '
        Me.DateifenstertauschenToolStripMenuItem.Name = "DateifenstertauschenToolStripMenuItem"
        Me.DateifenstertauschenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.DateifenstertauschenToolStripMenuItem.Text = "Dateifenster &tauschen"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(228, 6)
        '
        'NeuEinlesenToolStripMenuItem
        '
        Me.NeuEinlesenToolStripMenuItem.Name = "NeuEinlesenToolStripMenuItem"
        Me.NeuEinlesenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.NeuEinlesenToolStripMenuItem.ShowShortcutKeys = False
        Me.NeuEinlesenToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.NeuEinlesenToolStripMenuItem.Text = "&Neu einlesen"
        '
        'GanzerBildschirmToolStripMenuItem
        '
        Me.GanzerBildschirmToolStripMenuItem.Name = "GanzerBildschirmToolStripMenuItem"
        Me.GanzerBildschirmToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.GanzerBildschirmToolStripMenuItem.ShowShortcutKeys = False
        Me.GanzerBildschirmToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.GanzerBildschirmToolStripMenuItem.Text = "&Ganzer Bildschirm"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeschreibungBearbeitenToolStripMenuItem, Me.ToolStripMenuItem20, Me.BaumansichtToolStripMenuItem, Me.OrdnergrößenBerechnenToolStripMenuItem, Me.OrdnervergleichenToolStripMenuItem, Me.ToolStripMenuItem21, Me.ASCIICodeTabelleToolStripMenuItem, Me.ErweiterteZwischenablageToolStripMenuItem, Me.IPAdresseUndStandortErmittelnToolStripMenuItem, Me.InformationenZuDiesemPCToolStripMenuItem, Me.ToolStripMenuItem10, Me.PluginE1ToolStripMenuItem, Me.PluginE2ToolStripMenuItem, Me.PluginE3ToolStripMenuItem, Me.PluginE4ToolStripMenuItem, Me.PluginE5ToolStripMenuItem, Me.ToolStripMenuItem11, Me.OptionenToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ExtrasToolStripMenuItem.Text = "&Extras"
        '
        'BeschreibungBearbeitenToolStripMenuItem
        '
        Me.BeschreibungBearbeitenToolStripMenuItem.Name = "BeschreibungBearbeitenToolStripMenuItem"
        Me.BeschreibungBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.BeschreibungBearbeitenToolStripMenuItem.Text = "&Beschreibung bearbeiten..."
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(250, 6)
        '
        'BaumansichtToolStripMenuItem
        '
        Me.BaumansichtToolStripMenuItem.Name = "BaumansichtToolStripMenuItem"
        Me.BaumansichtToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.BaumansichtToolStripMenuItem.Text = "B&aumansicht"
        '
        'OrdnergrößenBerechnenToolStripMenuItem
        '
        Me.OrdnergrößenBerechnenToolStripMenuItem.Name = "OrdnergrößenBerechnenToolStripMenuItem"
        Me.OrdnergrößenBerechnenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OrdnergrößenBerechnenToolStripMenuItem.Text = "&Ordnergrößen berechnen"
        '
        'OrdnervergleichenToolStripMenuItem
        '
        Me.OrdnervergleichenToolStripMenuItem.Name = "OrdnervergleichenToolStripMenuItem"
        Me.OrdnervergleichenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OrdnervergleichenToolStripMenuItem.Text = "Ordner &vergleichen"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(250, 6)
        '
        'ASCIICodeTabelleToolStripMenuItem
        '
        Me.ASCIICodeTabelleToolStripMenuItem.Name = "ASCIICodeTabelleToolStripMenuItem"
        Me.ASCIICodeTabelleToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII-Code-Tabelle"
        '
        'ErweiterteZwischenablageToolStripMenuItem
        '
        Me.ErweiterteZwischenablageToolStripMenuItem.Name = "ErweiterteZwischenablageToolStripMenuItem"
        Me.ErweiterteZwischenablageToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ErweiterteZwischenablageToolStripMenuItem.Text = "Erweiterte &Zwischenablage"
        '
        'IPAdresseUndStandortErmittelnToolStripMenuItem
        '
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Name = "IPAdresseUndStandortErmittelnToolStripMenuItem"
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IPAdresseUndStandortErmittelnToolStripMenuItem.Text = "&IP-Adresse und Standort ermitteln"
        '
        'InformationenZuDiesemPCToolStripMenuItem
        '
        Me.InformationenZuDiesemPCToolStripMenuItem.Name = "InformationenZuDiesemPCToolStripMenuItem"
        Me.InformationenZuDiesemPCToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.InformationenZuDiesemPCToolStripMenuItem.Text = "I&nformationen zu diesem PC"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(250, 6)
        Me.ToolStripMenuItem10.Visible = False
        '
        'PluginE1ToolStripMenuItem
        '
        Me.PluginE1ToolStripMenuItem.Name = "PluginE1ToolStripMenuItem"
        Me.PluginE1ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE1ToolStripMenuItem.Text = "PluginE1"
        Me.PluginE1ToolStripMenuItem.Visible = False
        '
        'PluginE2ToolStripMenuItem
        '
        Me.PluginE2ToolStripMenuItem.Name = "PluginE2ToolStripMenuItem"
        Me.PluginE2ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE2ToolStripMenuItem.Text = "PluginE2"
        Me.PluginE2ToolStripMenuItem.Visible = False
        '
        'PluginE3ToolStripMenuItem
        '
        Me.PluginE3ToolStripMenuItem.Name = "PluginE3ToolStripMenuItem"
        Me.PluginE3ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE3ToolStripMenuItem.Text = "PluginE3"
        Me.PluginE3ToolStripMenuItem.Visible = False
        '
        'PluginE4ToolStripMenuItem
        '
        Me.PluginE4ToolStripMenuItem.Name = "PluginE4ToolStripMenuItem"
        Me.PluginE4ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE4ToolStripMenuItem.Text = "PluginE4"
        Me.PluginE4ToolStripMenuItem.Visible = False
        '
        'PluginE5ToolStripMenuItem
        '
        Me.PluginE5ToolStripMenuItem.Name = "PluginE5ToolStripMenuItem"
        Me.PluginE5ToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.PluginE5ToolStripMenuItem.Text = "PluginE5"
        Me.PluginE5ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(250, 6)
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.OptionenToolStripMenuItem.Text = "O&ptionen..."
        '
        'LaufwerkToolStripMenuItem
        '
        Me.LaufwerkToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem1, Me.FormatierenToolStripMenuItem, Me.BenennenToolStripMenuItem, Me.PrüfenToolStripMenuItem, Me.ToolStripMenuItem6, Me.SpeicherbelegungAnalysierenToolStripMenuItem, Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem, Me.NetzlaufwerkVerbindenToolStripMenuItem, Me.BereinigenToolStripMenuItem, Me.OptimierenToolStripMenuItem})
        Me.LaufwerkToolStripMenuItem.Name = "LaufwerkToolStripMenuItem"
        Me.LaufwerkToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.LaufwerkToolStripMenuItem.Text = "Lau&fwerk"
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(264, 22)
        Me.KopierenToolStripMenuItem1.Text = "&Kopieren..."
        '
        'FormatierenToolStripMenuItem
        '
        Me.FormatierenToolStripMenuItem.Name = "FormatierenToolStripMenuItem"
        Me.FormatierenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.FormatierenToolStripMenuItem.Text = "&Formatieren..."
        '
        'BenennenToolStripMenuItem
        '
        Me.BenennenToolStripMenuItem.Name = "BenennenToolStripMenuItem"
        Me.BenennenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.BenennenToolStripMenuItem.Text = "&Benennen..."
        '
        'PrüfenToolStripMenuItem
        '
        Me.PrüfenToolStripMenuItem.Name = "PrüfenToolStripMenuItem"
        Me.PrüfenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.PrüfenToolStripMenuItem.Text = "&Prüfen..."
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(261, 6)
        '
        'SpeicherbelegungAnalysierenToolStripMenuItem
        '
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Name = "SpeicherbelegungAnalysierenToolStripMenuItem"
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.SpeicherbelegungAnalysierenToolStripMenuItem.Text = "&Speicherbelegung analysieren..."
        '
        'LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem
        '
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Name = "LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem"
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Text = "&Diesen Ordner als Laufwerk öffnen..."
        '
        'NetzlaufwerkVerbindenToolStripMenuItem
        '
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Name = "NetzlaufwerkVerbindenToolStripMenuItem"
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.NetzlaufwerkVerbindenToolStripMenuItem.Text = "&Netzlaufwerk verbinden..."
        '
        'BereinigenToolStripMenuItem
        '
        Me.BereinigenToolStripMenuItem.Name = "BereinigenToolStripMenuItem"
        Me.BereinigenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.BereinigenToolStripMenuItem.Text = "Be&reinigen..."
        '
        'OptimierenToolStripMenuItem
        '
        Me.OptimierenToolStripMenuItem.Name = "OptimierenToolStripMenuItem"
        Me.OptimierenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.OptimierenToolStripMenuItem.Text = "&Optimieren..."
        '
        'FotosToolStripMenuItem
        '
        Me.FotosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DiaSchauToolStripMenuItem, Me.WebcamBetrachtenToolStripMenuItem, Me.ToolStripMenuItem14, Me.FotoverwaltungToolStripMenuItem})
        Me.FotosToolStripMenuItem.Name = "FotosToolStripMenuItem"
        Me.FotosToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.FotosToolStripMenuItem.Text = "Fo&tos"
        '
        'DiaSchauToolStripMenuItem
        '
        Me.DiaSchauToolStripMenuItem.Name = "DiaSchauToolStripMenuItem"
        Me.DiaSchauToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DiaSchauToolStripMenuItem.Text = "&Dia-Schau..."
        '
        'WebcamBetrachtenToolStripMenuItem
        '
        Me.WebcamBetrachtenToolStripMenuItem.Name = "WebcamBetrachtenToolStripMenuItem"
        Me.WebcamBetrachtenToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.WebcamBetrachtenToolStripMenuItem.Text = "&Webcam betrachten..."
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(187, 6)
        '
        'FotoverwaltungToolStripMenuItem
        '
        Me.FotoverwaltungToolStripMenuItem.Name = "FotoverwaltungToolStripMenuItem"
        Me.FotoverwaltungToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F9
        Me.FotoverwaltungToolStripMenuItem.ShowShortcutKeys = False
        Me.FotoverwaltungToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.FotoverwaltungToolStripMenuItem.Text = "&Fotoverwaltung"
        '
        'AssistentenToolStripMenuItem
        '
        Me.AssistentenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatenrettungToolStripMenuItem, Me.DatenmengenUmrechnenToolStripMenuItem, Me.DownloadManagerToolStripMenuItem, Me.ToolStripMenuItem26, Me.DateilisteExportierenToolStripMenuItem, Me.MehrfachVorhandeneDateienAuffindenToolStripMenuItem, Me.DateienVonUSBGerätHerunterladenToolStripMenuItem, Me.ToolStripMenuItem5, Me.FarbwertErmittelnToolStripMenuItem, Me.WebsiteHerunterladenToolStripMenuItem, Me.AudioAufzeichnenToolStripMenuItem, Me.ScreenCaptureToolStripMenuItem})
        Me.AssistentenToolStripMenuItem.Name = "AssistentenToolStripMenuItem"
        Me.AssistentenToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.AssistentenToolStripMenuItem.Text = "Assiste&nten"
        '
        'DatenrettungToolStripMenuItem
        '
        Me.DatenrettungToolStripMenuItem.Name = "DatenrettungToolStripMenuItem"
        Me.DatenrettungToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DatenrettungToolStripMenuItem.Text = "&Datenrettung"
        '
        'DatenmengenUmrechnenToolStripMenuItem
        '
        Me.DatenmengenUmrechnenToolStripMenuItem.Name = "DatenmengenUmrechnenToolStripMenuItem"
        Me.DatenmengenUmrechnenToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DatenmengenUmrechnenToolStripMenuItem.Text = "Dat&enmengen umrechnen"
        '
        'DownloadManagerToolStripMenuItem
        '
        Me.DownloadManagerToolStripMenuItem.Name = "DownloadManagerToolStripMenuItem"
        Me.DownloadManagerToolStripMenuItem.Size = New System.Drawing.Size(288, 22)
        Me.DownloadManagerToolStripMenuItem.Text = "Do&wnload-Manager"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
    End Sub

End Class
