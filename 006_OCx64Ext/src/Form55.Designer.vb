<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form55
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form55))
        Me.F00 = New System.Windows.Forms.PictureBox()
        Me.F01 = New System.Windows.Forms.PictureBox()
        Me.F02 = New System.Windows.Forms.PictureBox()
        Me.F03 = New System.Windows.Forms.PictureBox()
        Me.F04 = New System.Windows.Forms.PictureBox()
        Me.F09 = New System.Windows.Forms.PictureBox()
        Me.F08 = New System.Windows.Forms.PictureBox()
        Me.F07 = New System.Windows.Forms.PictureBox()
        Me.F06 = New System.Windows.Forms.PictureBox()
        Me.F05 = New System.Windows.Forms.PictureBox()
        Me.F19 = New System.Windows.Forms.PictureBox()
        Me.F18 = New System.Windows.Forms.PictureBox()
        Me.F17 = New System.Windows.Forms.PictureBox()
        Me.F16 = New System.Windows.Forms.PictureBox()
        Me.F15 = New System.Windows.Forms.PictureBox()
        Me.F14 = New System.Windows.Forms.PictureBox()
        Me.F13 = New System.Windows.Forms.PictureBox()
        Me.F12 = New System.Windows.Forms.PictureBox()
        Me.F11 = New System.Windows.Forms.PictureBox()
        Me.F10 = New System.Windows.Forms.PictureBox()
        Me.F29 = New System.Windows.Forms.PictureBox()
        Me.F28 = New System.Windows.Forms.PictureBox()
        Me.F27 = New System.Windows.Forms.PictureBox()
        Me.F26 = New System.Windows.Forms.PictureBox()
        Me.F25 = New System.Windows.Forms.PictureBox()
        Me.F24 = New System.Windows.Forms.PictureBox()
        Me.F23 = New System.Windows.Forms.PictureBox()
        Me.F22 = New System.Windows.Forms.PictureBox()
        Me.F21 = New System.Windows.Forms.PictureBox()
        Me.F20 = New System.Windows.Forms.PictureBox()
        Me.F39 = New System.Windows.Forms.PictureBox()
        Me.F38 = New System.Windows.Forms.PictureBox()
        Me.F37 = New System.Windows.Forms.PictureBox()
        Me.F36 = New System.Windows.Forms.PictureBox()
        Me.F35 = New System.Windows.Forms.PictureBox()
        Me.F34 = New System.Windows.Forms.PictureBox()
        Me.F33 = New System.Windows.Forms.PictureBox()
        Me.F32 = New System.Windows.Forms.PictureBox()
        Me.F31 = New System.Windows.Forms.PictureBox()
        Me.F30 = New System.Windows.Forms.PictureBox()
        Me.F49 = New System.Windows.Forms.PictureBox()
        Me.F48 = New System.Windows.Forms.PictureBox()
        Me.F47 = New System.Windows.Forms.PictureBox()
        Me.F46 = New System.Windows.Forms.PictureBox()
        Me.F45 = New System.Windows.Forms.PictureBox()
        Me.F44 = New System.Windows.Forms.PictureBox()
        Me.F43 = New System.Windows.Forms.PictureBox()
        Me.F42 = New System.Windows.Forms.PictureBox()
        Me.F41 = New System.Windows.Forms.PictureBox()
        Me.F40 = New System.Windows.Forms.PictureBox()
        Me.F59 = New System.Windows.Forms.PictureBox()
        Me.F58 = New System.Windows.Forms.PictureBox()
        Me.F57 = New System.Windows.Forms.PictureBox()
        Me.F56 = New System.Windows.Forms.PictureBox()
        Me.F55 = New System.Windows.Forms.PictureBox()
        Me.F54 = New System.Windows.Forms.PictureBox()
        Me.F53 = New System.Windows.Forms.PictureBox()
        Me.F52 = New System.Windows.Forms.PictureBox()
        Me.F51 = New System.Windows.Forms.PictureBox()
        Me.F50 = New System.Windows.Forms.PictureBox()
        Me.F68 = New System.Windows.Forms.PictureBox()
        Me.F67 = New System.Windows.Forms.PictureBox()
        Me.F66 = New System.Windows.Forms.PictureBox()
        Me.F65 = New System.Windows.Forms.PictureBox()
        Me.F64 = New System.Windows.Forms.PictureBox()
        Me.F63 = New System.Windows.Forms.PictureBox()
        Me.F62 = New System.Windows.Forms.PictureBox()
        Me.F61 = New System.Windows.Forms.PictureBox()
        Me.F60 = New System.Windows.Forms.PictureBox()
        CType(Me.F00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F60, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'F00
        '
        Me.F00.Image = CType(resources.GetObject("F00.Image"), System.Drawing.Image)
        Me.F00.Location = New System.Drawing.Point(12, 12)
        Me.F00.Name = "F00"
        Me.F00.Size = New System.Drawing.Size(147, 97)
        Me.F00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F00.TabIndex = 0
        Me.F00.TabStop = False
        '
        'F01
        '
        Me.F01.Image = CType(resources.GetObject("F01.Image"), System.Drawing.Image)
        Me.F01.Location = New System.Drawing.Point(165, 12)
        Me.F01.Name = "F01"
        Me.F01.Size = New System.Drawing.Size(147, 97)
        Me.F01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F01.TabIndex = 1
        Me.F01.TabStop = False
        '
        'F02
        '
        Me.F02.Image = CType(resources.GetObject("F02.Image"), System.Drawing.Image)
        Me.F02.Location = New System.Drawing.Point(318, 12)
        Me.F02.Name = "F02"
        Me.F02.Size = New System.Drawing.Size(147, 97)
        Me.F02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F02.TabIndex = 2
        Me.F02.TabStop = False
        '
        'F03
        '
        Me.F03.Image = CType(resources.GetObject("F03.Image"), System.Drawing.Image)
        Me.F03.Location = New System.Drawing.Point(471, 12)
        Me.F03.Name = "F03"
        Me.F03.Size = New System.Drawing.Size(147, 97)
        Me.F03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F03.TabIndex = 3
        Me.F03.TabStop = False
        '
        'F04
        '
        Me.F04.Image = CType(resources.GetObject("F04.Image"), System.Drawing.Image)
        Me.F04.Location = New System.Drawing.Point(624, 12)
        Me.F04.Name = "F04"
        Me.F04.Size = New System.Drawing.Size(147, 97)
        Me.F04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F04.TabIndex = 4
        Me.F04.TabStop = False
        '
        'F09
        '
        Me.F09.Image = CType(resources.GetObject("F09.Image"), System.Drawing.Image)
        Me.F09.Location = New System.Drawing.Point(1389, 12)
        Me.F09.Name = "F09"
        Me.F09.Size = New System.Drawing.Size(147, 97)
        Me.F09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F09.TabIndex = 9
        Me.F09.TabStop = False
        '
        'F08
        '
        Me.F08.Image = CType(resources.GetObject("F08.Image"), System.Drawing.Image)
        Me.F08.Location = New System.Drawing.Point(1236, 12)
        Me.F08.Name = "F08"
        Me.F08.Size = New System.Drawing.Size(147, 97)
        Me.F08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F08.TabIndex = 8
        Me.F08.TabStop = False
        '
        'F07
        '
        Me.F07.Image = CType(resources.GetObject("F07.Image"), System.Drawing.Image)
        Me.F07.Location = New System.Drawing.Point(1083, 12)
        Me.F07.Name = "F07"
        Me.F07.Size = New System.Drawing.Size(147, 97)
        Me.F07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F07.TabIndex = 7
        Me.F07.TabStop = False
        '
        'F06
        '
        Me.F06.Image = CType(resources.GetObject("F06.Image"), System.Drawing.Image)
        Me.F06.Location = New System.Drawing.Point(930, 12)
        Me.F06.Name = "F06"
        Me.F06.Size = New System.Drawing.Size(147, 97)
        Me.F06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F06.TabIndex = 6
        Me.F06.TabStop = False
        '
        'F05
        '
        Me.F05.Image = CType(resources.GetObject("F05.Image"), System.Drawing.Image)
        Me.F05.Location = New System.Drawing.Point(777, 12)
        Me.F05.Name = "F05"
        Me.F05.Size = New System.Drawing.Size(147, 97)
        Me.F05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F05.TabIndex = 5
        Me.F05.TabStop = False
        '
        'F19
        '
        Me.F19.Image = CType(resources.GetObject("F19.Image"), System.Drawing.Image)
        Me.F19.Location = New System.Drawing.Point(1389, 115)
        Me.F19.Name = "F19"
        Me.F19.Size = New System.Drawing.Size(147, 97)
        Me.F19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F19.TabIndex = 19
        Me.F19.TabStop = False
        '
        'F18
        '
        Me.F18.Image = CType(resources.GetObject("F18.Image"), System.Drawing.Image)
        Me.F18.Location = New System.Drawing.Point(1236, 115)
        Me.F18.Name = "F18"
        Me.F18.Size = New System.Drawing.Size(147, 97)
        Me.F18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F18.TabIndex = 18
        Me.F18.TabStop = False
        '
        'F17
        '
        Me.F17.Image = CType(resources.GetObject("F17.Image"), System.Drawing.Image)
        Me.F17.Location = New System.Drawing.Point(1083, 115)
        Me.F17.Name = "F17"
        Me.F17.Size = New System.Drawing.Size(147, 97)
        Me.F17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F17.TabIndex = 17
        Me.F17.TabStop = False
        '
        'F16
        '
        Me.F16.Image = CType(resources.GetObject("F16.Image"), System.Drawing.Image)
        Me.F16.Location = New System.Drawing.Point(930, 115)
        Me.F16.Name = "F16"
        Me.F16.Size = New System.Drawing.Size(147, 97)
        Me.F16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F16.TabIndex = 16
        Me.F16.TabStop = False
        '
        'F15
        '
        Me.F15.Image = CType(resources.GetObject("F15.Image"), System.Drawing.Image)
        Me.F15.Location = New System.Drawing.Point(777, 115)
        Me.F15.Name = "F15"
        Me.F15.Size = New System.Drawing.Size(147, 97)
        Me.F15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F15.TabIndex = 15
        Me.F15.TabStop = False
        '
        'F14
        '
        Me.F14.Image = CType(resources.GetObject("F14.Image"), System.Drawing.Image)
        Me.F14.Location = New System.Drawing.Point(624, 115)
        Me.F14.Name = "F14"
        Me.F14.Size = New System.Drawing.Size(147, 97)
        Me.F14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F14.TabIndex = 14
        Me.F14.TabStop = False
        '
        'F13
        '
        Me.F13.Image = CType(resources.GetObject("F13.Image"), System.Drawing.Image)
        Me.F13.Location = New System.Drawing.Point(471, 115)
        Me.F13.Name = "F13"
        Me.F13.Size = New System.Drawing.Size(147, 97)
        Me.F13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F13.TabIndex = 13
        Me.F13.TabStop = False
        '
        'F12
        '
        Me.F12.Image = CType(resources.GetObject("F12.Image"), System.Drawing.Image)
        Me.F12.Location = New System.Drawing.Point(318, 115)
        Me.F12.Name = "F12"
        Me.F12.Size = New System.Drawing.Size(147, 97)
        Me.F12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F12.TabIndex = 12
        Me.F12.TabStop = False
        '
        'F11
        '
        Me.F11.Image = CType(resources.GetObject("F11.Image"), System.Drawing.Image)
        Me.F11.Location = New System.Drawing.Point(165, 115)
        Me.F11.Name = "F11"
        Me.F11.Size = New System.Drawing.Size(147, 97)
        Me.F11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F11.TabIndex = 11
        Me.F11.TabStop = False
        '
        'F10
        '
        Me.F10.Image = CType(resources.GetObject("F10.Image"), System.Drawing.Image)
        Me.F10.Location = New System.Drawing.Point(12, 115)
        Me.F10.Name = "F10"
        Me.F10.Size = New System.Drawing.Size(147, 97)
        Me.F10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F10.TabIndex = 10
        Me.F10.TabStop = False
        '
        'F29
        '
        Me.F29.Image = CType(resources.GetObject("F29.Image"), System.Drawing.Image)
        Me.F29.Location = New System.Drawing.Point(1389, 218)
        Me.F29.Name = "F29"
        Me.F29.Size = New System.Drawing.Size(147, 97)
        Me.F29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F29.TabIndex = 29
        Me.F29.TabStop = False
        '
        'F28
        '
        Me.F28.Image = CType(resources.GetObject("F28.Image"), System.Drawing.Image)
        Me.F28.Location = New System.Drawing.Point(1236, 218)
        Me.F28.Name = "F28"
        Me.F28.Size = New System.Drawing.Size(147, 97)
        Me.F28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F28.TabIndex = 28
        Me.F28.TabStop = False
        '
        'F27
        '
        Me.F27.Image = CType(resources.GetObject("F27.Image"), System.Drawing.Image)
        Me.F27.Location = New System.Drawing.Point(1083, 218)
        Me.F27.Name = "F27"
        Me.F27.Size = New System.Drawing.Size(147, 97)
        Me.F27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F27.TabIndex = 27
        Me.F27.TabStop = False
        '
        'F26
        '
        Me.F26.Image = CType(resources.GetObject("F26.Image"), System.Drawing.Image)
        Me.F26.Location = New System.Drawing.Point(930, 218)
        Me.F26.Name = "F26"
        Me.F26.Size = New System.Drawing.Size(147, 97)
        Me.F26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F26.TabIndex = 26
        Me.F26.TabStop = False
        '
        'F25
        '
        Me.F25.Image = CType(resources.GetObject("F25.Image"), System.Drawing.Image)
        Me.F25.Location = New System.Drawing.Point(777, 218)
        Me.F25.Name = "F25"
        Me.F25.Size = New System.Drawing.Size(147, 97)
        Me.F25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F25.TabIndex = 25
        Me.F25.TabStop = False
        '
        'F24
        '
        Me.F24.Image = CType(resources.GetObject("F24.Image"), System.Drawing.Image)
        Me.F24.Location = New System.Drawing.Point(624, 218)
        Me.F24.Name = "F24"
        Me.F24.Size = New System.Drawing.Size(147, 97)
        Me.F24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F24.TabIndex = 24
        Me.F24.TabStop = False
        '
        'F23
        '
        Me.F23.Image = CType(resources.GetObject("F23.Image"), System.Drawing.Image)
        Me.F23.Location = New System.Drawing.Point(471, 218)
        Me.F23.Name = "F23"
        Me.F23.Size = New System.Drawing.Size(147, 97)
        Me.F23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F23.TabIndex = 23
        Me.F23.TabStop = False
        '
        'F22
        '
        Me.F22.Image = CType(resources.GetObject("F22.Image"), System.Drawing.Image)
        Me.F22.Location = New System.Drawing.Point(318, 218)
        Me.F22.Name = "F22"
        Me.F22.Size = New System.Drawing.Size(147, 97)
        Me.F22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F22.TabIndex = 22
        Me.F22.TabStop = False
        '
        'F21
        '
        Me.F21.Image = CType(resources.GetObject("F21.Image"), System.Drawing.Image)
        Me.F21.Location = New System.Drawing.Point(165, 218)
        Me.F21.Name = "F21"
        Me.F21.Size = New System.Drawing.Size(147, 97)
        Me.F21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F21.TabIndex = 21
        Me.F21.TabStop = False
        '
        'F20
        '
        Me.F20.Image = CType(resources.GetObject("F20.Image"), System.Drawing.Image)
        Me.F20.Location = New System.Drawing.Point(12, 218)
        Me.F20.Name = "F20"
        Me.F20.Size = New System.Drawing.Size(147, 97)
        Me.F20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F20.TabIndex = 20
        Me.F20.TabStop = False
        '
        'F39
        '
        Me.F39.Image = CType(resources.GetObject("F39.Image"), System.Drawing.Image)
        Me.F39.Location = New System.Drawing.Point(1389, 321)
        Me.F39.Name = "F39"
        Me.F39.Size = New System.Drawing.Size(147, 97)
        Me.F39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F39.TabIndex = 39
        Me.F39.TabStop = False
        '
        'F38
        '
        Me.F38.Image = CType(resources.GetObject("F38.Image"), System.Drawing.Image)
        Me.F38.Location = New System.Drawing.Point(1236, 321)
        Me.F38.Name = "F38"
        Me.F38.Size = New System.Drawing.Size(147, 97)
        Me.F38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F38.TabIndex = 38
        Me.F38.TabStop = False
        '
        'F37
        '
        Me.F37.Image = CType(resources.GetObject("F37.Image"), System.Drawing.Image)
        Me.F37.Location = New System.Drawing.Point(1083, 321)
        Me.F37.Name = "F37"
        Me.F37.Size = New System.Drawing.Size(147, 97)
        Me.F37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F37.TabIndex = 37
        Me.F37.TabStop = False
        '
        'F36
        '
        Me.F36.Image = CType(resources.GetObject("F36.Image"), System.Drawing.Image)
        Me.F36.Location = New System.Drawing.Point(930, 321)
        Me.F36.Name = "F36"
        Me.F36.Size = New System.Drawing.Size(147, 97)
        Me.F36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F36.TabIndex = 36
        Me.F36.TabStop = False
        '
        'F35
        '
        Me.F35.Image = CType(resources.GetObject("F35.Image"), System.Drawing.Image)
        Me.F35.Location = New System.Drawing.Point(777, 321)
        Me.F35.Name = "F35"
        Me.F35.Size = New System.Drawing.Size(147, 97)
        Me.F35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F35.TabIndex = 35
        Me.F35.TabStop = False
        '
        'F34
        '
        Me.F34.Image = CType(resources.GetObject("F34.Image"), System.Drawing.Image)
        Me.F34.Location = New System.Drawing.Point(624, 321)
        Me.F34.Name = "F34"
        Me.F34.Size = New System.Drawing.Size(147, 97)
        Me.F34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F34.TabIndex = 34
        Me.F34.TabStop = False
        '
        'F33
        '
        Me.F33.Image = CType(resources.GetObject("F33.Image"), System.Drawing.Image)
        Me.F33.Location = New System.Drawing.Point(471, 321)
        Me.F33.Name = "F33"
        Me.F33.Size = New System.Drawing.Size(147, 97)
        Me.F33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F33.TabIndex = 33
        Me.F33.TabStop = False
        '
        'F32
        '
        Me.F32.Image = CType(resources.GetObject("F32.Image"), System.Drawing.Image)
        Me.F32.Location = New System.Drawing.Point(318, 321)
        Me.F32.Name = "F32"
        Me.F32.Size = New System.Drawing.Size(147, 97)
        Me.F32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F32.TabIndex = 32
        Me.F32.TabStop = False
        '
        'F31
        '
        Me.F31.Image = CType(resources.GetObject("F31.Image"), System.Drawing.Image)
        Me.F31.Location = New System.Drawing.Point(165, 321)
        Me.F31.Name = "F31"
        Me.F31.Size = New System.Drawing.Size(147, 97)
        Me.F31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F31.TabIndex = 31
        Me.F31.TabStop = False
        '
        'F30
        '
        Me.F30.Image = CType(resources.GetObject("F30.Image"), System.Drawing.Image)
        Me.F30.Location = New System.Drawing.Point(12, 321)
        Me.F30.Name = "F30"
        Me.F30.Size = New System.Drawing.Size(147, 97)
        Me.F30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F30.TabIndex = 30
        Me.F30.TabStop = False
        '
        'F49
        '
        Me.F49.Image = CType(resources.GetObject("F49.Image"), System.Drawing.Image)
        Me.F49.Location = New System.Drawing.Point(1389, 424)
        Me.F49.Name = "F49"
        Me.F49.Size = New System.Drawing.Size(147, 97)
        Me.F49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F49.TabIndex = 49
        Me.F49.TabStop = False
        '
        'F48
        '
        Me.F48.Image = CType(resources.GetObject("F48.Image"), System.Drawing.Image)
        Me.F48.Location = New System.Drawing.Point(1236, 424)
        Me.F48.Name = "F48"
        Me.F48.Size = New System.Drawing.Size(147, 97)
        Me.F48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F48.TabIndex = 48
        Me.F48.TabStop = False
        '
        'F47
        '
        Me.F47.Image = CType(resources.GetObject("F47.Image"), System.Drawing.Image)
        Me.F47.Location = New System.Drawing.Point(1083, 424)
        Me.F47.Name = "F47"
        Me.F47.Size = New System.Drawing.Size(147, 97)
        Me.F47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F47.TabIndex = 47
        Me.F47.TabStop = False
        '
        'F46
        '
        Me.F46.Image = CType(resources.GetObject("F46.Image"), System.Drawing.Image)
        Me.F46.Location = New System.Drawing.Point(930, 424)
        Me.F46.Name = "F46"
        Me.F46.Size = New System.Drawing.Size(147, 97)
        Me.F46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F46.TabIndex = 46
        Me.F46.TabStop = False
        '
        'F45
        '
        Me.F45.Image = CType(resources.GetObject("F45.Image"), System.Drawing.Image)
        Me.F45.Location = New System.Drawing.Point(777, 424)
        Me.F45.Name = "F45"
        Me.F45.Size = New System.Drawing.Size(147, 97)
        Me.F45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F45.TabIndex = 45
        Me.F45.TabStop = False
        '
        'F44
        '
        Me.F44.Image = CType(resources.GetObject("F44.Image"), System.Drawing.Image)
        Me.F44.Location = New System.Drawing.Point(624, 424)
        Me.F44.Name = "F44"
        Me.F44.Size = New System.Drawing.Size(147, 97)
        Me.F44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F44.TabIndex = 44
        Me.F44.TabStop = False
        '
        'F43
        '
        Me.F43.Image = CType(resources.GetObject("F43.Image"), System.Drawing.Image)
        Me.F43.Location = New System.Drawing.Point(471, 424)
        Me.F43.Name = "F43"
        Me.F43.Size = New System.Drawing.Size(147, 97)
        Me.F43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F43.TabIndex = 43
        Me.F43.TabStop = False
        '
        'F42
        '
        Me.F42.Image = CType(resources.GetObject("F42.Image"), System.Drawing.Image)
        Me.F42.Location = New System.Drawing.Point(318, 424)
        Me.F42.Name = "F42"
        Me.F42.Size = New System.Drawing.Size(147, 97)
        Me.F42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F42.TabIndex = 42
        Me.F42.TabStop = False
        '
        'F41
        '
        Me.F41.Image = CType(resources.GetObject("F41.Image"), System.Drawing.Image)
        Me.F41.Location = New System.Drawing.Point(165, 424)
        Me.F41.Name = "F41"
        Me.F41.Size = New System.Drawing.Size(147, 97)
        Me.F41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F41.TabIndex = 41
        Me.F41.TabStop = False
        '
        'F40
        '
        Me.F40.Image = CType(resources.GetObject("F40.Image"), System.Drawing.Image)
        Me.F40.Location = New System.Drawing.Point(12, 424)
        Me.F40.Name = "F40"
        Me.F40.Size = New System.Drawing.Size(147, 97)
        Me.F40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F40.TabIndex = 40
        Me.F40.TabStop = False
        '
        'F59
        '
        Me.F59.Image = CType(resources.GetObject("F59.Image"), System.Drawing.Image)
        Me.F59.Location = New System.Drawing.Point(1389, 527)
        Me.F59.Name = "F59"
        Me.F59.Size = New System.Drawing.Size(147, 97)
        Me.F59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F59.TabIndex = 59
        Me.F59.TabStop = False
        '
        'F58
        '
        Me.F58.Image = CType(resources.GetObject("F58.Image"), System.Drawing.Image)
        Me.F58.Location = New System.Drawing.Point(1236, 527)
        Me.F58.Name = "F58"
        Me.F58.Size = New System.Drawing.Size(147, 97)
        Me.F58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F58.TabIndex = 58
        Me.F58.TabStop = False
        '
        'F57
        '
        Me.F57.Image = CType(resources.GetObject("F57.Image"), System.Drawing.Image)
        Me.F57.Location = New System.Drawing.Point(1083, 527)
        Me.F57.Name = "F57"
        Me.F57.Size = New System.Drawing.Size(147, 97)
        Me.F57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F57.TabIndex = 57
        Me.F57.TabStop = False
        '
        'F56
        '
        Me.F56.Image = CType(resources.GetObject("F56.Image"), System.Drawing.Image)
        Me.F56.Location = New System.Drawing.Point(930, 527)
        Me.F56.Name = "F56"
        Me.F56.Size = New System.Drawing.Size(147, 97)
        Me.F56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F56.TabIndex = 56
        Me.F56.TabStop = False
        '
        'F55
        '
        Me.F55.Image = CType(resources.GetObject("F55.Image"), System.Drawing.Image)
        Me.F55.Location = New System.Drawing.Point(777, 527)
        Me.F55.Name = "F55"
        Me.F55.Size = New System.Drawing.Size(147, 97)
        Me.F55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F55.TabIndex = 55
        Me.F55.TabStop = False
        '
        'F54
        '
        Me.F54.Image = CType(resources.GetObject("F54.Image"), System.Drawing.Image)
        Me.F54.Location = New System.Drawing.Point(624, 527)
        Me.F54.Name = "F54"
        Me.F54.Size = New System.Drawing.Size(147, 97)
        Me.F54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F54.TabIndex = 54
        Me.F54.TabStop = False
        '
        'F53
        '
        Me.F53.Image = CType(resources.GetObject("F53.Image"), System.Drawing.Image)
        Me.F53.Location = New System.Drawing.Point(471, 527)
        Me.F53.Name = "F53"
        Me.F53.Size = New System.Drawing.Size(147, 97)
        Me.F53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F53.TabIndex = 53
        Me.F53.TabStop = False
        '
        'F52
        '
        Me.F52.Image = CType(resources.GetObject("F52.Image"), System.Drawing.Image)
        Me.F52.Location = New System.Drawing.Point(318, 527)
        Me.F52.Name = "F52"
        Me.F52.Size = New System.Drawing.Size(147, 97)
        Me.F52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F52.TabIndex = 52
        Me.F52.TabStop = False
        '
        'F51
        '
        Me.F51.Image = CType(resources.GetObject("F51.Image"), System.Drawing.Image)
        Me.F51.Location = New System.Drawing.Point(165, 527)
        Me.F51.Name = "F51"
        Me.F51.Size = New System.Drawing.Size(147, 97)
        Me.F51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F51.TabIndex = 51
        Me.F51.TabStop = False
        '
        'F50
        '
        Me.F50.Image = CType(resources.GetObject("F50.Image"), System.Drawing.Image)
        Me.F50.Location = New System.Drawing.Point(12, 527)
        Me.F50.Name = "F50"
        Me.F50.Size = New System.Drawing.Size(147, 97)
        Me.F50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F50.TabIndex = 50
        Me.F50.TabStop = False
        '
        'F68
        '
        Me.F68.Image = CType(resources.GetObject("F68.Image"), System.Drawing.Image)
        Me.F68.Location = New System.Drawing.Point(1236, 630)
        Me.F68.Name = "F68"
        Me.F68.Size = New System.Drawing.Size(147, 97)
        Me.F68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F68.TabIndex = 68
        Me.F68.TabStop = False
        '
        'F67
        '
        Me.F67.Image = CType(resources.GetObject("F67.Image"), System.Drawing.Image)
        Me.F67.Location = New System.Drawing.Point(1083, 630)
        Me.F67.Name = "F67"
        Me.F67.Size = New System.Drawing.Size(147, 97)
        Me.F67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F67.TabIndex = 67
        Me.F67.TabStop = False
        '
        'F66
        '
        Me.F66.Image = CType(resources.GetObject("F66.Image"), System.Drawing.Image)
        Me.F66.Location = New System.Drawing.Point(930, 630)
        Me.F66.Name = "F66"
        Me.F66.Size = New System.Drawing.Size(147, 97)
        Me.F66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F66.TabIndex = 66
        Me.F66.TabStop = False
        '
        'F65
        '
        Me.F65.Image = CType(resources.GetObject("F65.Image"), System.Drawing.Image)
        Me.F65.Location = New System.Drawing.Point(777, 630)
        Me.F65.Name = "F65"
        Me.F65.Size = New System.Drawing.Size(147, 97)
        Me.F65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F65.TabIndex = 65
        Me.F65.TabStop = False
        '
        'F64
        '
        Me.F64.Image = CType(resources.GetObject("F64.Image"), System.Drawing.Image)
        Me.F64.Location = New System.Drawing.Point(624, 630)
        Me.F64.Name = "F64"
        Me.F64.Size = New System.Drawing.Size(147, 97)
        Me.F64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F64.TabIndex = 64
        Me.F64.TabStop = False
        '
        'F63
        '
        Me.F63.Image = CType(resources.GetObject("F63.Image"), System.Drawing.Image)
        Me.F63.Location = New System.Drawing.Point(471, 630)
        Me.F63.Name = "F63"
        Me.F63.Size = New System.Drawing.Size(147, 97)
        Me.F63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F63.TabIndex = 63
        Me.F63.TabStop = False
        '
        'F62
        '
        Me.F62.Image = CType(resources.GetObject("F62.Image"), System.Drawing.Image)
        Me.F62.Location = New System.Drawing.Point(318, 630)
        Me.F62.Name = "F62"
        Me.F62.Size = New System.Drawing.Size(147, 97)
        Me.F62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F62.TabIndex = 62
        Me.F62.TabStop = False
        '
        'F61
        '
        Me.F61.Image = CType(resources.GetObject("F61.Image"), System.Drawing.Image)
        Me.F61.Location = New System.Drawing.Point(165, 630)
        Me.F61.Name = "F61"
        Me.F61.Size = New System.Drawing.Size(147, 97)
        Me.F61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F61.TabIndex = 61
        Me.F61.TabStop = False
        '
        'F60
        '
        Me.F60.Image = CType(resources.GetObject("F60.Image"), System.Drawing.Image)
        Me.F60.Location = New System.Drawing.Point(12, 630)
        Me.F60.Name = "F60"
        Me.F60.Size = New System.Drawing.Size(147, 97)
        Me.F60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.F60.TabIndex = 60
        Me.F60.TabStop = False
        '
        'Form55
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1575, 748)
        Me.Controls.Add(Me.F68)
        Me.Controls.Add(Me.F67)
        Me.Controls.Add(Me.F66)
        Me.Controls.Add(Me.F65)
        Me.Controls.Add(Me.F64)
        Me.Controls.Add(Me.F63)
        Me.Controls.Add(Me.F62)
        Me.Controls.Add(Me.F61)
        Me.Controls.Add(Me.F60)
        Me.Controls.Add(Me.F59)
        Me.Controls.Add(Me.F58)
        Me.Controls.Add(Me.F57)
        Me.Controls.Add(Me.F56)
        Me.Controls.Add(Me.F55)
        Me.Controls.Add(Me.F54)
        Me.Controls.Add(Me.F53)
        Me.Controls.Add(Me.F52)
        Me.Controls.Add(Me.F51)
        Me.Controls.Add(Me.F50)
        Me.Controls.Add(Me.F49)
        Me.Controls.Add(Me.F48)
        Me.Controls.Add(Me.F47)
        Me.Controls.Add(Me.F46)
        Me.Controls.Add(Me.F45)
        Me.Controls.Add(Me.F44)
        Me.Controls.Add(Me.F43)
        Me.Controls.Add(Me.F42)
        Me.Controls.Add(Me.F41)
        Me.Controls.Add(Me.F40)
        Me.Controls.Add(Me.F39)
        Me.Controls.Add(Me.F38)
        Me.Controls.Add(Me.F37)
        Me.Controls.Add(Me.F36)
        Me.Controls.Add(Me.F35)
        Me.Controls.Add(Me.F34)
        Me.Controls.Add(Me.F33)
        Me.Controls.Add(Me.F32)
        Me.Controls.Add(Me.F31)
        Me.Controls.Add(Me.F30)
        Me.Controls.Add(Me.F29)
        Me.Controls.Add(Me.F28)
        Me.Controls.Add(Me.F27)
        Me.Controls.Add(Me.F26)
        Me.Controls.Add(Me.F25)
        Me.Controls.Add(Me.F24)
        Me.Controls.Add(Me.F23)
        Me.Controls.Add(Me.F22)
        Me.Controls.Add(Me.F21)
        Me.Controls.Add(Me.F20)
        Me.Controls.Add(Me.F19)
        Me.Controls.Add(Me.F18)
        Me.Controls.Add(Me.F17)
        Me.Controls.Add(Me.F16)
        Me.Controls.Add(Me.F15)
        Me.Controls.Add(Me.F14)
        Me.Controls.Add(Me.F13)
        Me.Controls.Add(Me.F12)
        Me.Controls.Add(Me.F11)
        Me.Controls.Add(Me.F10)
        Me.Controls.Add(Me.F09)
        Me.Controls.Add(Me.F08)
        Me.Controls.Add(Me.F07)
        Me.Controls.Add(Me.F06)
        Me.Controls.Add(Me.F05)
        Me.Controls.Add(Me.F04)
        Me.Controls.Add(Me.F03)
        Me.Controls.Add(Me.F02)
        Me.Controls.Add(Me.F01)
        Me.Controls.Add(Me.F00)
        Me.Name = "Form55"
        Me.Text = "Res"
        CType(Me.F00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F60, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents F00 As System.Windows.Forms.PictureBox
    Friend WithEvents F01 As System.Windows.Forms.PictureBox
    Friend WithEvents F02 As System.Windows.Forms.PictureBox
    Friend WithEvents F03 As System.Windows.Forms.PictureBox
    Friend WithEvents F04 As System.Windows.Forms.PictureBox
    Friend WithEvents F09 As System.Windows.Forms.PictureBox
    Friend WithEvents F08 As System.Windows.Forms.PictureBox
    Friend WithEvents F07 As System.Windows.Forms.PictureBox
    Friend WithEvents F06 As System.Windows.Forms.PictureBox
    Friend WithEvents F05 As System.Windows.Forms.PictureBox
    Friend WithEvents F19 As System.Windows.Forms.PictureBox
    Friend WithEvents F18 As System.Windows.Forms.PictureBox
    Friend WithEvents F17 As System.Windows.Forms.PictureBox
    Friend WithEvents F16 As System.Windows.Forms.PictureBox
    Friend WithEvents F15 As System.Windows.Forms.PictureBox
    Friend WithEvents F14 As System.Windows.Forms.PictureBox
    Friend WithEvents F13 As System.Windows.Forms.PictureBox
    Friend WithEvents F12 As System.Windows.Forms.PictureBox
    Friend WithEvents F11 As System.Windows.Forms.PictureBox
    Friend WithEvents F10 As System.Windows.Forms.PictureBox
    Friend WithEvents F29 As System.Windows.Forms.PictureBox
    Friend WithEvents F28 As System.Windows.Forms.PictureBox
    Friend WithEvents F27 As System.Windows.Forms.PictureBox
    Friend WithEvents F26 As System.Windows.Forms.PictureBox
    Friend WithEvents F25 As System.Windows.Forms.PictureBox
    Friend WithEvents F24 As System.Windows.Forms.PictureBox
    Friend WithEvents F23 As System.Windows.Forms.PictureBox
    Friend WithEvents F22 As System.Windows.Forms.PictureBox
    Friend WithEvents F21 As System.Windows.Forms.PictureBox
    Friend WithEvents F20 As System.Windows.Forms.PictureBox
    Friend WithEvents F39 As System.Windows.Forms.PictureBox
    Friend WithEvents F38 As System.Windows.Forms.PictureBox
    Friend WithEvents F37 As System.Windows.Forms.PictureBox
    Friend WithEvents F36 As System.Windows.Forms.PictureBox
    Friend WithEvents F35 As System.Windows.Forms.PictureBox
    Friend WithEvents F34 As System.Windows.Forms.PictureBox
    Friend WithEvents F33 As System.Windows.Forms.PictureBox
    Friend WithEvents F32 As System.Windows.Forms.PictureBox
    Friend WithEvents F31 As System.Windows.Forms.PictureBox
    Friend WithEvents F30 As System.Windows.Forms.PictureBox
    Friend WithEvents F49 As System.Windows.Forms.PictureBox
    Friend WithEvents F48 As System.Windows.Forms.PictureBox
    Friend WithEvents F47 As System.Windows.Forms.PictureBox
    Friend WithEvents F46 As System.Windows.Forms.PictureBox
    Friend WithEvents F45 As System.Windows.Forms.PictureBox
    Friend WithEvents F44 As System.Windows.Forms.PictureBox
    Friend WithEvents F43 As System.Windows.Forms.PictureBox
    Friend WithEvents F42 As System.Windows.Forms.PictureBox
    Friend WithEvents F41 As System.Windows.Forms.PictureBox
    Friend WithEvents F40 As System.Windows.Forms.PictureBox
    Friend WithEvents F59 As System.Windows.Forms.PictureBox
    Friend WithEvents F58 As System.Windows.Forms.PictureBox
    Friend WithEvents F57 As System.Windows.Forms.PictureBox
    Friend WithEvents F56 As System.Windows.Forms.PictureBox
    Friend WithEvents F55 As System.Windows.Forms.PictureBox
    Friend WithEvents F54 As System.Windows.Forms.PictureBox
    Friend WithEvents F53 As System.Windows.Forms.PictureBox
    Friend WithEvents F52 As System.Windows.Forms.PictureBox
    Friend WithEvents F51 As System.Windows.Forms.PictureBox
    Friend WithEvents F50 As System.Windows.Forms.PictureBox
    Friend WithEvents F68 As System.Windows.Forms.PictureBox
    Friend WithEvents F67 As System.Windows.Forms.PictureBox
    Friend WithEvents F66 As System.Windows.Forms.PictureBox
    Friend WithEvents F65 As System.Windows.Forms.PictureBox
    Friend WithEvents F64 As System.Windows.Forms.PictureBox
    Friend WithEvents F63 As System.Windows.Forms.PictureBox
    Friend WithEvents F62 As System.Windows.Forms.PictureBox
    Friend WithEvents F61 As System.Windows.Forms.PictureBox
    Friend WithEvents F60 As System.Windows.Forms.PictureBox
End Class
