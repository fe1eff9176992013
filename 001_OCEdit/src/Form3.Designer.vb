<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.lang = New System.Windows.Forms.Label()
        Me.insertField = New System.Windows.Forms.RichTextBox()
        Me.editField = New System.Windows.Forms.RichTextBox()
        Me.backCol1 = New System.Windows.Forms.Panel()
        Me.backCol2 = New System.Windows.Forms.Panel()
        Me.backCol3 = New System.Windows.Forms.Panel()
        Me.lineCol = New System.Windows.Forms.Panel()
        Me.Layout_inv = New System.Windows.Forms.PictureBox()
        Me.icon0_inv = New System.Windows.Forms.PictureBox()
        Me.icon1_inv = New System.Windows.Forms.PictureBox()
        Me.icon2_inv = New System.Windows.Forms.PictureBox()
        Me.TempField = New System.Windows.Forms.PictureBox()
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lang
        '
        Me.lang.AutoSize = True
        Me.lang.Location = New System.Drawing.Point(12, 9)
        Me.lang.Name = "lang"
        Me.lang.Size = New System.Drawing.Size(13, 13)
        Me.lang.TabIndex = 0
        Me.lang.Text = "0"
        '
        'insertField
        '
        Me.insertField.Location = New System.Drawing.Point(12, 35)
        Me.insertField.Name = "insertField"
        Me.insertField.Size = New System.Drawing.Size(120, 60)
        Me.insertField.TabIndex = 1
        Me.insertField.Text = ""
        '
        'editField
        '
        Me.editField.Location = New System.Drawing.Point(138, 35)
        Me.editField.Name = "editField"
        Me.editField.Size = New System.Drawing.Size(120, 60)
        Me.editField.TabIndex = 2
        Me.editField.Text = ""
        '
        'backCol1
        '
        Me.backCol1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.backCol1.Location = New System.Drawing.Point(12, 101)
        Me.backCol1.Name = "backCol1"
        Me.backCol1.Size = New System.Drawing.Size(53, 31)
        Me.backCol1.TabIndex = 3
        '
        'backCol2
        '
        Me.backCol2.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.backCol2.Location = New System.Drawing.Point(71, 101)
        Me.backCol2.Name = "backCol2"
        Me.backCol2.Size = New System.Drawing.Size(53, 31)
        Me.backCol2.TabIndex = 4
        '
        'backCol3
        '
        Me.backCol3.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.backCol3.Location = New System.Drawing.Point(130, 101)
        Me.backCol3.Name = "backCol3"
        Me.backCol3.Size = New System.Drawing.Size(53, 31)
        Me.backCol3.TabIndex = 5
        '
        'lineCol
        '
        Me.lineCol.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.lineCol.Location = New System.Drawing.Point(189, 101)
        Me.lineCol.Name = "lineCol"
        Me.lineCol.Size = New System.Drawing.Size(53, 31)
        Me.lineCol.TabIndex = 6
        '
        'Layout_inv
        '
        Me.Layout_inv.Image = CType(resources.GetObject("Layout_inv.Image"), System.Drawing.Image)
        Me.Layout_inv.Location = New System.Drawing.Point(12, 138)
        Me.Layout_inv.Name = "Layout_inv"
        Me.Layout_inv.Size = New System.Drawing.Size(47, 40)
        Me.Layout_inv.TabIndex = 7
        Me.Layout_inv.TabStop = False
        '
        'icon0_inv
        '
        Me.icon0_inv.Image = CType(resources.GetObject("icon0_inv.Image"), System.Drawing.Image)
        Me.icon0_inv.Location = New System.Drawing.Point(65, 138)
        Me.icon0_inv.Name = "icon0_inv"
        Me.icon0_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon0_inv.TabIndex = 8
        Me.icon0_inv.TabStop = False
        '
        'icon1_inv
        '
        Me.icon1_inv.Image = CType(resources.GetObject("icon1_inv.Image"), System.Drawing.Image)
        Me.icon1_inv.Location = New System.Drawing.Point(118, 138)
        Me.icon1_inv.Name = "icon1_inv"
        Me.icon1_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon1_inv.TabIndex = 9
        Me.icon1_inv.TabStop = False
        '
        'icon2_inv
        '
        Me.icon2_inv.Image = CType(resources.GetObject("icon2_inv.Image"), System.Drawing.Image)
        Me.icon2_inv.Location = New System.Drawing.Point(171, 138)
        Me.icon2_inv.Name = "icon2_inv"
        Me.icon2_inv.Size = New System.Drawing.Size(47, 40)
        Me.icon2_inv.TabIndex = 10
        Me.icon2_inv.TabStop = False
        '
        'TempField
        '
        Me.TempField.Location = New System.Drawing.Point(224, 138)
        Me.TempField.Name = "TempField"
        Me.TempField.Size = New System.Drawing.Size(47, 40)
        Me.TempField.TabIndex = 11
        Me.TempField.TabStop = False
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 191)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.icon2_inv)
        Me.Controls.Add(Me.icon1_inv)
        Me.Controls.Add(Me.icon0_inv)
        Me.Controls.Add(Me.Layout_inv)
        Me.Controls.Add(Me.lineCol)
        Me.Controls.Add(Me.backCol3)
        Me.Controls.Add(Me.backCol2)
        Me.Controls.Add(Me.backCol1)
        Me.Controls.Add(Me.editField)
        Me.Controls.Add(Me.insertField)
        Me.Controls.Add(Me.lang)
        Me.Name = "Form3"
        Me.ShowInTaskbar = False
        Me.Text = "Res"
        CType(Me.Layout_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon0_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon1_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icon2_inv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lang As System.Windows.Forms.Label
    Friend WithEvents insertField As System.Windows.Forms.RichTextBox
    Friend WithEvents editField As System.Windows.Forms.RichTextBox
    Friend WithEvents backCol1 As System.Windows.Forms.Panel
    Friend WithEvents backCol2 As System.Windows.Forms.Panel
    Friend WithEvents backCol3 As System.Windows.Forms.Panel
    Friend WithEvents lineCol As System.Windows.Forms.Panel
    Friend WithEvents Layout_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon0_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon1_inv As System.Windows.Forms.PictureBox
    Friend WithEvents icon2_inv As System.Windows.Forms.PictureBox
    Friend WithEvents TempField As System.Windows.Forms.PictureBox
End Class
