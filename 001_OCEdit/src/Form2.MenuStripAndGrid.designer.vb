Partial Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernunterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RückgängigToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusschneidenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SuchenToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErsetzenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeheZuToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnomalienKorrigierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ASCIICodeTabelleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErweiterteZwischenablageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextbausteineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AufzählungszeichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatumUhrzeitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BildToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeichenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchriftartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbsatzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusrichtungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinksbündigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RechtsbündigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
