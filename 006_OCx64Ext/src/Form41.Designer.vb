<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form41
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
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.listBlocked = New System.Windows.Forms.ListBox()
        Me.listDone = New System.Windows.Forms.ListBox()
        Me.listHTML = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBox1.Size = New System.Drawing.Size(200, 270)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.TabIndex = 0
        '
        'listBlocked
        '
        Me.listBlocked.Location = New System.Drawing.Point(218, 12)
        Me.listBlocked.Size = New System.Drawing.Size(86, 270)
        Me.listBlocked.Name = "listBlocked"
        Me.listBlocked.TabIndex = 1
        '
        'listDone
        '
        Me.listDone.Location = New System.Drawing.Point(310, 12)
        Me.listDone.Size = New System.Drawing.Size(86, 270)
        Me.listDone.Name = "listDone"
        Me.listDone.TabIndex = 2
        '
        'listHTML
        '
        Me.listHTML.Location = New System.Drawing.Point(402, 12)
        Me.listHTML.Size = New System.Drawing.Size(86, 270)
        Me.listHTML.Name = "listHTML"
        Me.listHTML.TabIndex = 3
        '
        'Form41
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 300)
        Me.ShowInTaskbar = False
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.listBlocked)
        Me.Controls.Add(Me.listDone)
        Me.Controls.Add(Me.listHTML)
        Me.Name = "Form41"
        Me.Text = "Form41"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents listBlocked As System.Windows.Forms.ListBox
    Friend WithEvents listDone As System.Windows.Forms.ListBox
    Friend WithEvents listHTML As System.Windows.Forms.ListBox
End Class
