Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton35 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents Timer17 As System.Windows.Forms.Timer
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FotoverwaltungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer18 As System.Windows.Forms.Timer
    Friend WithEvents sizeNotice As System.Windows.Forms.Label
    Friend WithEvents Timer19 As System.Windows.Forms.Timer
    Friend WithEvents Line10 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkWechselnLinksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaufwerkWechselnRechtsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrganisierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenUndParameterÜbergebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents networkNoticePanel As System.Windows.Forms.Panel
    Friend WithEvents networkLink As System.Windows.Forms.Label
    Friend WithEvents Jahreszahl As System.Windows.Forms.Label
    Friend WithEvents SecondMonitorSymbolDisplay As System.Windows.Forms.PictureBox
    Friend WithEvents Timer20 As System.Windows.Forms.Timer
    Friend WithEvents taskSel4 As System.Windows.Forms.Label
    Friend WithEvents BildschirmAufStandbySchaltenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer21 As System.Windows.Forms.Timer
    Friend WithEvents monitorOffField As System.Windows.Forms.PictureBox
    Friend WithEvents Timer22 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DateifensterAngleichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrdnervergleichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WebsiteHerunterladenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortierenNachToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrößeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TypToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZuletztGeändertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttributeÄndernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
