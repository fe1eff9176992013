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
        Me.addFilesizes = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'dirPath
        '
        Me.dirPath.Location = New System.Drawing.Point(12, 12)
        Me.dirPath.Size = New System.Drawing.Size(260, 20)
        Me.dirPath.TabIndex = 0
        Me.dirPath.Name = "dirPath"
        '
        'txtSearchSpec
        '
        Me.txtSearchSpec.Location = New System.Drawing.Point(12, 38)
        Me.txtSearchSpec.Size = New System.Drawing.Size(260, 20)
        Me.txtSearchSpec.TabIndex = 1
        Me.txtSearchSpec.Name = "txtSearchSpec"
        '
        'Action
        '
        Me.Action.AutoSize = True
        Me.Action.Location = New System.Drawing.Point(12, 64)
        Me.Action.Size = New System.Drawing.Size(0, 13)
        Me.Action.TabIndex = 2
        Me.Action.Name = "Action"
        '
        'addFilesizes
        '
        Me.addFilesizes.AutoSize = True
        Me.addFilesizes.Location = New System.Drawing.Point(12, 84)
        Me.addFilesizes.Size = New System.Drawing.Size(0, 13)
        Me.addFilesizes.TabIndex = 3
        Me.addFilesizes.Name = "addFilesizes"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 106)
        Me.Controls.Add(Me.addFilesizes)
        Me.Controls.Add(Me.Action)
        Me.Controls.Add(Me.txtSearchSpec)
        Me.Controls.Add(Me.dirPath)
        Me.ShowInTaskbar = False
        Me.Text = "Suche"
        Me.Name = "Form3"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dirPath As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchSpec As System.Windows.Forms.TextBox
    Friend WithEvents Action As System.Windows.Forms.Label
    Friend WithEvents addFilesizes As System.Windows.Forms.Label
End Class
