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
        Me.dirPath = New System.Windows.Forms.TextBox()
        Me.txtSearchSpec = New System.Windows.Forms.TextBox()
        Me.Action = New System.Windows.Forms.Label()
        Me.CancelSearch = New System.Windows.Forms.Label()
        Me.GoOn = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'dirPath
        '
        Me.dirPath.Location = New System.Drawing.Point(12, 12)
        Me.dirPath.Name = "dirPath"
        Me.dirPath.Size = New System.Drawing.Size(200, 20)
        Me.dirPath.TabIndex = 0
        '
        'txtSearchSpec
        '
        Me.txtSearchSpec.Location = New System.Drawing.Point(12, 38)
        Me.txtSearchSpec.Name = "txtSearchSpec"
        Me.txtSearchSpec.Size = New System.Drawing.Size(200, 20)
        Me.txtSearchSpec.TabIndex = 1
        '
        'Action
        '
        Me.Action.AutoSize = True
        Me.Action.Location = New System.Drawing.Point(12, 64)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(13, 13)
        Me.Action.TabIndex = 2
        Me.Action.Text = "8"
        '
        'CancelSearch
        '
        Me.CancelSearch.AutoSize = True
        Me.CancelSearch.Location = New System.Drawing.Point(40, 64)
        Me.CancelSearch.Name = "CancelSearch"
        Me.CancelSearch.Size = New System.Drawing.Size(13, 13)
        Me.CancelSearch.TabIndex = 3
        Me.CancelSearch.Text = "0"
        '
        'GoOn
        '
        Me.GoOn.AutoSize = True
        Me.GoOn.Location = New System.Drawing.Point(68, 64)
        Me.GoOn.Name = "GoOn"
        Me.GoOn.Size = New System.Drawing.Size(13, 13)
        Me.GoOn.TabIndex = 4
        Me.GoOn.Text = "0"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 86)
        Me.Controls.Add(Me.dirPath)
        Me.Controls.Add(Me.txtSearchSpec)
        Me.Controls.Add(Me.Action)
        Me.Controls.Add(Me.CancelSearch)
        Me.Controls.Add(Me.GoOn)
        Me.Name = "Form3"
        Me.ShowInTaskbar = False
        Me.Text = "Form3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dirPath As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchSpec As System.Windows.Forms.TextBox
    Friend WithEvents Action As System.Windows.Forms.Label
    Friend WithEvents CancelSearch As System.Windows.Forms.Label
    Friend WithEvents GoOn As System.Windows.Forms.Label
End Class
