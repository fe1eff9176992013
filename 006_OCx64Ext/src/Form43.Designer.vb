<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form43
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form43))
        Me.DateiOps = New System.Windows.Forms.ListBox()
        Me.TempField = New System.Windows.Forms.PictureBox()
        Me.Clear = New System.Windows.Forms.PictureBox()
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateiOps
        '
        Me.DateiOps.Location = New System.Drawing.Point(12, 12)
        Me.DateiOps.Size = New System.Drawing.Size(150, 80)
        Me.DateiOps.Name = "DateiOps"
        Me.DateiOps.TabIndex = 0
        '
        'TempField
        '
        Me.TempField.Location = New System.Drawing.Point(170, 12)
        Me.TempField.Size = New System.Drawing.Size(50, 50)
        Me.TempField.TabStop = False
        Me.TempField.Name = "TempField"
        Me.TempField.TabIndex = 1
        '
        'Clear
        '
        Me.Clear.Image = CType(resources.GetObject("Clear.Image"), System.Drawing.Image)
        Me.Clear.Location = New System.Drawing.Point(230, 12)
        Me.Clear.Size = New System.Drawing.Size(50, 50)
        Me.Clear.TabStop = False
        Me.Clear.Name = "Clear"
        Me.Clear.TabIndex = 2
        '
        'Form43
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 100)
        Me.ShowInTaskbar = False
        Me.Controls.Add(Me.DateiOps)
        Me.Controls.Add(Me.TempField)
        Me.Controls.Add(Me.Clear)
        Me.Name = "Form43"
        Me.Text = "Form43"
        CType(Me.TempField, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Clear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DateiOps As System.Windows.Forms.ListBox
    Friend WithEvents TempField As System.Windows.Forms.PictureBox
    Friend WithEvents Clear As System.Windows.Forms.PictureBox
End Class
