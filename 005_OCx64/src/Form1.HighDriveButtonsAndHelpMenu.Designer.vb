Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents AudioAufzeichnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScreenCaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NavCDrv17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NavCDrv27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents nav1D As System.Windows.Forms.Label
    Friend WithEvents nav2D As System.Windows.Forms.Label
    Friend WithEvents nav1E As System.Windows.Forms.Label
    Friend WithEvents nav2E As System.Windows.Forms.Label
    Friend WithEvents Line5 As System.Windows.Forms.PictureBox
    Friend WithEvents SelbstdiagnoseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DatenschutzerklärungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufAktualisierungenPrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperationCenterImWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FeedbackSendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewsletterAbonnierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents showMenuBar As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SearchMenu As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer10 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Line2 As System.Windows.Forms.Panel
    Friend WithEvents Line1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
    Friend WithEvents Timer12 As System.Windows.Forms.Timer
End Class
