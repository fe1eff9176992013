Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PluginK2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginK5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SicherLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MehrfachVorhandeneDateienAuffindenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Timer16 As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents SpeicherbedarfBerechnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenmitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mover_Tb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_Bb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_Lb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_Rb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BL2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TL2b As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BR2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TR2b As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TRb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_TLb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BLb As System.Windows.Forms.PictureBox
    Friend WithEvents Mover_BRb As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton33 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton34 As System.Windows.Forms.ToolStripButton

End Class
