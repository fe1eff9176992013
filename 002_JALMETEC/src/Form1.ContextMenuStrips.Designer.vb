Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents NavCDrv20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv27 As System.Windows.Forms.ToolStripButton

    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents AllesMarkierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents nav1E As System.Windows.Forms.Label
    Friend WithEvents nav1D As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Friend WithEvents networkNoticePanel As System.Windows.Forms.Panel
    Friend WithEvents networkLink As System.Windows.Forms.Label

    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenMitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenUndParameterÜbergebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrdnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiMitEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZIPArchivToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntpackenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
