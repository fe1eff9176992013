Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer14 As System.Windows.Forms.Timer
    Friend WithEvents Fav20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Fav34 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents kategSelector As System.Windows.Forms.Panel
    Friend WithEvents kategCyan As System.Windows.Forms.PictureBox
    Friend WithEvents kategYellow As System.Windows.Forms.PictureBox
    Friend WithEvents kategGreen As System.Windows.Forms.PictureBox
    Friend WithEvents kategRed As System.Windows.Forms.PictureBox
    Friend WithEvents Header As System.Windows.Forms.Panel
    Friend WithEvents ThreeD6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Mover_T As System.Windows.Forms.Panel
    Friend WithEvents Mover_TL As System.Windows.Forms.Panel
    Friend WithEvents Mover_TR As System.Windows.Forms.Panel
    Friend WithEvents Mover_L As System.Windows.Forms.Panel
    Friend WithEvents Mover_BL2 As System.Windows.Forms.Panel
    Friend WithEvents Mover_TL2 As System.Windows.Forms.Panel
    Friend WithEvents Mover_R As System.Windows.Forms.Panel
    Friend WithEvents Mover_BR2 As System.Windows.Forms.Panel
    Friend WithEvents Mover_TR2 As System.Windows.Forms.Panel
    Friend WithEvents Mover_B As System.Windows.Forms.Panel
    Friend WithEvents Mover_BL As System.Windows.Forms.Panel
    Friend WithEvents Timer13 As System.Windows.Forms.Timer
End Class
