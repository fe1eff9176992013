Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents taskSel3 As System.Windows.Forms.Label
    Friend WithEvents taskSel2 As System.Windows.Forms.Label
    Friend WithEvents taskSel1 As System.Windows.Forms.Label
    Friend WithEvents taskSel0 As System.Windows.Forms.Label
    Friend WithEvents qTaskSel0 As System.Windows.Forms.Label
    Friend WithEvents qTaskSel1 As System.Windows.Forms.Label
    Friend WithEvents AnsichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZweitesDateifensterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufgabenVorschauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateifensterÜbereinanderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GanzerBildschirmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateifensterAusrichtenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateifenstertauschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WechselnZuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜbergeordneterOrdnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StammordnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DesktopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DokumenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EingabeaufforderungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProgrammDeinstallierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SystemsteuerungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuEinlesenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents favSpacer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents navSpacer As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents posOrg As System.Windows.Forms.PictureBox
    Friend WithEvents SchriftgrößeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AssistentenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenrettungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenmengenUmrechnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FarbwertErmittelnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
