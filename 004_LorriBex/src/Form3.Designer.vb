Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist NICHT möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.NavMenu = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OrdnerlöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.optionFilter = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.ShortcutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DuplicateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFolderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelallToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewFolderToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NavToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.ThreeD7 = New System.Windows.Forms.Panel()
        Me.ThreeD8 = New System.Windows.Forms.Panel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.leftSpace = New System.Windows.Forms.Panel()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Nav = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.lastClickedStatus = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton36 = New System.Windows.Forms.ToolStripButton()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Statusbar = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Panel()
        Me.P0 = New System.Windows.Forms.PictureBox()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.P2 = New System.Windows.Forms.PictureBox()
        Me.P3 = New System.Windows.Forms.PictureBox()
        Me.P4 = New System.Windows.Forms.PictureBox()
        Me.P5 = New System.Windows.Forms.PictureBox()
        Me.P6 = New System.Windows.Forms.PictureBox()
        Me.P7 = New System.Windows.Forms.PictureBox()
        Me.P8 = New System.Windows.Forms.PictureBox()
        Me.P9 = New System.Windows.Forms.PictureBox()
        Me.P10 = New System.Windows.Forms.PictureBox()
        Me.P11 = New System.Windows.Forms.PictureBox()
        Me.P12 = New System.Windows.Forms.PictureBox()
        Me.P13 = New System.Windows.Forms.PictureBox()
        Me.P14 = New System.Windows.Forms.PictureBox()
        Me.P15 = New System.Windows.Forms.PictureBox()
        Me.P16 = New System.Windows.Forms.PictureBox()
        Me.P17 = New System.Windows.Forms.PictureBox()
        Me.P18 = New System.Windows.Forms.PictureBox()
        Me.P19 = New System.Windows.Forms.PictureBox()
        Me.P21 = New System.Windows.Forms.PictureBox()
        Me.P22 = New System.Windows.Forms.PictureBox()
        Me.P23 = New System.Windows.Forms.PictureBox()
        Me.P24 = New System.Windows.Forms.PictureBox()
        Me.P25 = New System.Windows.Forms.PictureBox()
        Me.P26 = New System.Windows.Forms.PictureBox()
        Me.P27 = New System.Windows.Forms.PictureBox()
        Me.P28 = New System.Windows.Forms.PictureBox()
        Me.P29 = New System.Windows.Forms.PictureBox()
        Me.P30 = New System.Windows.Forms.PictureBox()
        Me.P31 = New System.Windows.Forms.PictureBox()
        Me.P32 = New System.Windows.Forms.PictureBox()
        Me.P33 = New System.Windows.Forms.PictureBox()
        Me.P34 = New System.Windows.Forms.PictureBox()
        Me.P35 = New System.Windows.Forms.PictureBox()
        Me.P36 = New System.Windows.Forms.PictureBox()
        Me.P37 = New System.Windows.Forms.PictureBox()
        Me.P38 = New System.Windows.Forms.PictureBox()
        Me.P39 = New System.Windows.Forms.PictureBox()
        Me.P40 = New System.Windows.Forms.PictureBox()
        Me.P41 = New System.Windows.Forms.PictureBox()
        Me.P42 = New System.Windows.Forms.PictureBox()
        Me.P43 = New System.Windows.Forms.PictureBox()
        Me.P44 = New System.Windows.Forms.PictureBox()
        Me.P45 = New System.Windows.Forms.PictureBox()
        Me.P46 = New System.Windows.Forms.PictureBox()
        Me.P47 = New System.Windows.Forms.PictureBox()
        Me.P48 = New System.Windows.Forms.PictureBox()
        Me.P49 = New System.Windows.Forms.PictureBox()
        Me.P50 = New System.Windows.Forms.PictureBox()
        Me.P51 = New System.Windows.Forms.PictureBox()
        Me.P52 = New System.Windows.Forms.PictureBox()
        Me.P53 = New System.Windows.Forms.PictureBox()
        Me.P54 = New System.Windows.Forms.PictureBox()
        Me.P55 = New System.Windows.Forms.PictureBox()
        Me.P56 = New System.Windows.Forms.PictureBox()
        Me.P57 = New System.Windows.Forms.PictureBox()
        Me.P58 = New System.Windows.Forms.PictureBox()
        Me.P59 = New System.Windows.Forms.PictureBox()
        Me.P60 = New System.Windows.Forms.PictureBox()
        Me.P61 = New System.Windows.Forms.PictureBox()
        Me.P62 = New System.Windows.Forms.PictureBox()
        Me.P63 = New System.Windows.Forms.PictureBox()
        Me.P64 = New System.Windows.Forms.PictureBox()
        Me.P65 = New System.Windows.Forms.PictureBox()
        Me.P66 = New System.Windows.Forms.PictureBox()
        Me.P67 = New System.Windows.Forms.PictureBox()
        Me.P68 = New System.Windows.Forms.PictureBox()
        Me.P69 = New System.Windows.Forms.PictureBox()
        Me.P70 = New System.Windows.Forms.PictureBox()
        Me.P71 = New System.Windows.Forms.PictureBox()
        Me.P72 = New System.Windows.Forms.PictureBox()
        Me.P73 = New System.Windows.Forms.PictureBox()
        Me.P74 = New System.Windows.Forms.PictureBox()
        Me.P75 = New System.Windows.Forms.PictureBox()
        Me.P76 = New System.Windows.Forms.PictureBox()
        Me.P77 = New System.Windows.Forms.PictureBox()
        Me.P78 = New System.Windows.Forms.PictureBox()
        Me.P79 = New System.Windows.Forms.PictureBox()
        Me.P80 = New System.Windows.Forms.PictureBox()
        Me.P81 = New System.Windows.Forms.PictureBox()
        Me.P82 = New System.Windows.Forms.PictureBox()
        Me.P83 = New System.Windows.Forms.PictureBox()
        Me.P84 = New System.Windows.Forms.PictureBox()
        Me.P85 = New System.Windows.Forms.PictureBox()
        Me.P86 = New System.Windows.Forms.PictureBox()
        Me.P87 = New System.Windows.Forms.PictureBox()
        Me.P88 = New System.Windows.Forms.PictureBox()
        Me.P89 = New System.Windows.Forms.PictureBox()
        Me.P90 = New System.Windows.Forms.PictureBox()
        Me.P91 = New System.Windows.Forms.PictureBox()
        Me.P92 = New System.Windows.Forms.PictureBox()
        Me.P93 = New System.Windows.Forms.PictureBox()
        Me.P94 = New System.Windows.Forms.PictureBox()
        Me.P95 = New System.Windows.Forms.PictureBox()
        Me.P96 = New System.Windows.Forms.PictureBox()
        Me.P97 = New System.Windows.Forms.PictureBox()
        Me.P98 = New System.Windows.Forms.PictureBox()
        Me.P99 = New System.Windows.Forms.PictureBox()
        Me.P20 = New System.Windows.Forms.PictureBox()
        Me.P100 = New System.Windows.Forms.PictureBox()
        Me.P101 = New System.Windows.Forms.PictureBox()
        Me.P102 = New System.Windows.Forms.PictureBox()
        Me.P103 = New System.Windows.Forms.PictureBox()
        Me.P104 = New System.Windows.Forms.PictureBox()
        Me.P105 = New System.Windows.Forms.PictureBox()
        Me.P106 = New System.Windows.Forms.PictureBox()
        Me.P107 = New System.Windows.Forms.PictureBox()
        Me.P108 = New System.Windows.Forms.PictureBox()
        Me.P109 = New System.Windows.Forms.PictureBox()
        Me.P110 = New System.Windows.Forms.PictureBox()
        Me.P111 = New System.Windows.Forms.PictureBox()
        Me.P112 = New System.Windows.Forms.PictureBox()
        Me.P113 = New System.Windows.Forms.PictureBox()
        Me.P114 = New System.Windows.Forms.PictureBox()
        Me.P115 = New System.Windows.Forms.PictureBox()
        Me.P116 = New System.Windows.Forms.PictureBox()
        Me.P117 = New System.Windows.Forms.PictureBox()
        Me.P118 = New System.Windows.Forms.PictureBox()
        Me.P119 = New System.Windows.Forms.PictureBox()
        Me.P120 = New System.Windows.Forms.PictureBox()
        Me.P121 = New System.Windows.Forms.PictureBox()
        Me.P122 = New System.Windows.Forms.PictureBox()
        Me.P123 = New System.Windows.Forms.PictureBox()
        Me.P124 = New System.Windows.Forms.PictureBox()
        Me.P125 = New System.Windows.Forms.PictureBox()
        Me.P126 = New System.Windows.Forms.PictureBox()
        Me.P128 = New System.Windows.Forms.PictureBox()
        Me.P129 = New System.Windows.Forms.PictureBox()
        Me.P130 = New System.Windows.Forms.PictureBox()
        Me.P131 = New System.Windows.Forms.PictureBox()
        Me.P132 = New System.Windows.Forms.PictureBox()
        Me.P133 = New System.Windows.Forms.PictureBox()
        Me.P134 = New System.Windows.Forms.PictureBox()
        Me.P135 = New System.Windows.Forms.PictureBox()
        Me.P136 = New System.Windows.Forms.PictureBox()
        Me.P137 = New System.Windows.Forms.PictureBox()
        Me.P138 = New System.Windows.Forms.PictureBox()
        Me.P139 = New System.Windows.Forms.PictureBox()
        Me.P140 = New System.Windows.Forms.PictureBox()
        Me.P141 = New System.Windows.Forms.PictureBox()
        Me.P142 = New System.Windows.Forms.PictureBox()
        Me.P143 = New System.Windows.Forms.PictureBox()
        Me.P144 = New System.Windows.Forms.PictureBox()
        Me.P145 = New System.Windows.Forms.PictureBox()
        Me.P146 = New System.Windows.Forms.PictureBox()
        Me.P147 = New System.Windows.Forms.PictureBox()
        Me.P148 = New System.Windows.Forms.PictureBox()
        Me.P149 = New System.Windows.Forms.PictureBox()
        Me.P150 = New System.Windows.Forms.PictureBox()
        Me.P151 = New System.Windows.Forms.PictureBox()
        Me.P152 = New System.Windows.Forms.PictureBox()
        Me.P153 = New System.Windows.Forms.PictureBox()
        Me.P154 = New System.Windows.Forms.PictureBox()
        Me.P155 = New System.Windows.Forms.PictureBox()
        Me.P156 = New System.Windows.Forms.PictureBox()
        Me.P157 = New System.Windows.Forms.PictureBox()
        Me.P158 = New System.Windows.Forms.PictureBox()
        Me.P159 = New System.Windows.Forms.PictureBox()
        Me.P160 = New System.Windows.Forms.PictureBox()
        Me.P161 = New System.Windows.Forms.PictureBox()
        Me.P162 = New System.Windows.Forms.PictureBox()
        Me.P163 = New System.Windows.Forms.PictureBox()
        Me.P164 = New System.Windows.Forms.PictureBox()
        Me.P165 = New System.Windows.Forms.PictureBox()
        Me.P166 = New System.Windows.Forms.PictureBox()
        Me.P167 = New System.Windows.Forms.PictureBox()
        Me.P168 = New System.Windows.Forms.PictureBox()
        Me.P169 = New System.Windows.Forms.PictureBox()
        Me.P170 = New System.Windows.Forms.PictureBox()
        Me.P171 = New System.Windows.Forms.PictureBox()
        Me.P172 = New System.Windows.Forms.PictureBox()
        Me.P173 = New System.Windows.Forms.PictureBox()
        Me.P174 = New System.Windows.Forms.PictureBox()
        Me.P175 = New System.Windows.Forms.PictureBox()
        Me.P176 = New System.Windows.Forms.PictureBox()
        Me.P177 = New System.Windows.Forms.PictureBox()
        Me.P178 = New System.Windows.Forms.PictureBox()
        Me.P179 = New System.Windows.Forms.PictureBox()
        Me.P180 = New System.Windows.Forms.PictureBox()
        Me.P181 = New System.Windows.Forms.PictureBox()
        Me.P182 = New System.Windows.Forms.PictureBox()
        Me.P183 = New System.Windows.Forms.PictureBox()
        Me.P184 = New System.Windows.Forms.PictureBox()
        Me.P185 = New System.Windows.Forms.PictureBox()
        Me.P186 = New System.Windows.Forms.PictureBox()
        Me.P187 = New System.Windows.Forms.PictureBox()
        Me.P188 = New System.Windows.Forms.PictureBox()
        Me.P189 = New System.Windows.Forms.PictureBox()
        Me.P190 = New System.Windows.Forms.PictureBox()
        Me.P191 = New System.Windows.Forms.PictureBox()
        Me.P192 = New System.Windows.Forms.PictureBox()
        Me.P193 = New System.Windows.Forms.PictureBox()
        Me.P194 = New System.Windows.Forms.PictureBox()
        Me.P195 = New System.Windows.Forms.PictureBox()
        Me.P196 = New System.Windows.Forms.PictureBox()
        Me.P197 = New System.Windows.Forms.PictureBox()
        Me.P198 = New System.Windows.Forms.PictureBox()
        Me.P199 = New System.Windows.Forms.PictureBox()
        Me.P127 = New System.Windows.Forms.PictureBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Line2 = New System.Windows.Forms.Panel()
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.LayoutMenu = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ToolStrip5 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton34 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton35 = New System.Windows.Forms.ToolStripButton()
        Me.NavMenu.SuspendLayout
        Me.Panel15.SuspendLayout
        Me.ContextMenuStrip1.SuspendLayout
        Me.Panel20.SuspendLayout
        CType(Me.PictureBox8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.optionFilter,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MenuStrip2.SuspendLayout
        Me.Nav.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.ToolStrip4.SuspendLayout
        Me.ToolStrip3.SuspendLayout
        Me.MainMenu.SuspendLayout
        Me.Panel13.SuspendLayout
        Me.ToolStrip1.SuspendLayout
        Me.Panel17.SuspendLayout
        Me.ToolStrip2.SuspendLayout
        Me.Statusbar.SuspendLayout
        CType(Me.P0,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P19,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P21,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P22,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P23,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P24,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P25,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P26,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P27,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P28,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P29,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P30,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P31,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P32,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P33,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P34,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P35,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P36,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P37,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P38,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P39,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P40,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P41,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P42,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P43,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P44,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P45,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P46,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P47,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P48,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P49,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P50,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P51,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P52,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P53,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P54,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P55,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P56,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P57,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P58,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P59,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P60,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P61,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P62,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P63,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P64,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P65,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P66,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P67,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P68,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P69,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P70,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P71,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P72,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P73,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P74,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P75,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P76,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P77,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P78,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P79,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P80,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P81,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P82,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P83,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P84,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P85,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P86,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P87,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P88,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P89,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P90,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P91,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P92,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P93,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P94,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P95,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P96,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P97,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P98,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P99,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P20,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P100,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P101,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P102,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P103,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P104,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P105,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P106,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P107,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P108,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P109,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P110,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P111,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P112,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P113,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P114,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P115,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P116,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P117,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P118,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P119,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P120,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P121,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P122,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P123,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P124,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P125,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P126,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P128,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P129,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P130,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P131,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P132,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P133,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P134,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P135,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P136,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P137,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P138,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P139,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P140,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P141,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P142,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P143,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P144,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P145,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P146,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P147,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P148,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P149,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P150,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P151,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P152,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P153,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P154,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P155,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P156,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P157,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P158,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P159,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P160,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P161,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P162,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P163,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P164,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P165,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P166,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P167,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P168,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P169,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P170,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P171,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P172,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P173,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P174,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P175,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P176,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P177,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P178,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P179,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P180,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P181,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P182,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P183,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P184,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P185,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P186,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P187,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P188,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P189,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P190,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P191,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P192,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P193,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P194,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P195,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P196,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P197,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P198,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P199,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.P127,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel9.SuspendLayout
        Me.LayoutMenu.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.ToolStrip5.SuspendLayout
        Me.SuspendLayout
        '
        'NavMenu
        '
        Me.NavMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NavMenu.Controls.Add(Me.Panel15)
        Me.NavMenu.Location = New System.Drawing.Point(219, 48)
        Me.NavMenu.Margin = New System.Windows.Forms.Padding(2)
        Me.NavMenu.Name = "NavMenu"
        Me.NavMenu.Size = New System.Drawing.Size(244, 384)
        Me.NavMenu.TabIndex = 27
        Me.NavMenu.Visible = false
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer))
        Me.Panel15.Controls.Add(Me.ListView1)
        Me.Panel15.Controls.Add(Me.Panel20)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(0, 0)
        Me.Panel15.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Padding = New System.Windows.Forms.Padding(1, 8, 1, 0)
        Me.Panel15.Size = New System.Drawing.Size(242, 382)
        Me.Panel15.TabIndex = 22
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ListView1.ForeColor = System.Drawing.Color.White
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView1.HideSelection = false
        Me.ListView1.Location = New System.Drawing.Point(1, 8)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(240, 340)
        Me.ListView1.TabIndex = 2
        Me.ListView1.UseCompatibleStateImageBehavior = false
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 220
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrdnerlöschenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(203, 26)
        '
        'OrdnerlöschenToolStripMenuItem
        '
        Me.OrdnerlöschenToolStripMenuItem.Name = "OrdnerlöschenToolStripMenuItem"
        Me.OrdnerlöschenToolStripMenuItem.Size = New System.Drawing.Size(202, 22)
        Me.OrdnerlöschenToolStripMenuItem.Text = "Diesen Ordner &löschen..."
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.PictureBox8)
        Me.Panel20.Controls.Add(Me.optionFilter)
        Me.Panel20.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel20.Location = New System.Drawing.Point(1, 348)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(240, 34)
        Me.Panel20.TabIndex = 7
        '
        'PictureBox8
        '
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"),System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(5, 3)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(26, 26)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 8
        Me.PictureBox8.TabStop = false
        '
        'optionFilter
        '
        Me.optionFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.optionFilter.Image = CType(resources.GetObject("optionFilter.Image"),System.Drawing.Image)
        Me.optionFilter.Location = New System.Drawing.Point(37, 3)
        Me.optionFilter.Name = "optionFilter"
        Me.optionFilter.Size = New System.Drawing.Size(26, 26)
        Me.optionFilter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.optionFilter.TabIndex = 7
        Me.optionFilter.TabStop = false
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Timer5
        '
        Me.Timer5.Interval = 350
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = true
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.AllowMargins = false
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortcutsToolStripMenuItem})
        Me.MenuStrip2.Location = New System.Drawing.Point(-500, -500)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(202, 24)
        Me.MenuStrip2.TabIndex = 37
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'ShortcutsToolStripMenuItem
        '
        Me.ShortcutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.RenameToolStripMenuItem, Me.ViewToolStripMenuItem, Me.EditToolStripMenuItem, Me.CopyToolStripMenuItem, Me.DuplicateToolStripMenuItem, Me.MoveToolStripMenuItem, Me.NewFolderToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.DeleteToolStripMenuItem1, Me.SelallToolStripMenuItem, Me.PrintToolStripMenuItem, Me.CopyToolStripMenuItem1, Me.EditToolStripMenuItem1, Me.NewFolderToolStripMenuItem1, Me.MoveToolStripMenuItem1, Me.RefreshToolStripMenuItem, Me.SearchToolStripMenuItem, Me.FullScreenToolStripMenuItem, Me.NavToolStripMenuItem})
        Me.ShortcutsToolStripMenuItem.Name = "ShortcutsToolStripMenuItem"
        Me.ShortcutsToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.ShortcutsToolStripMenuItem.Text = "shortcuts"
        Me.ShortcutsToolStripMenuItem.Visible = false
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.HelpToolStripMenuItem.Text = "help"
        '
        'RenameToolStripMenuItem
        '
        Me.RenameToolStripMenuItem.Name = "RenameToolStripMenuItem"
        Me.RenameToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.RenameToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.RenameToolStripMenuItem.Text = "rename"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ViewToolStripMenuItem.Text = "view"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.EditToolStripMenuItem.Text = "edit"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.CopyToolStripMenuItem.Text = "copy"
        '
        'DuplicateToolStripMenuItem
        '
        Me.DuplicateToolStripMenuItem.Name = "DuplicateToolStripMenuItem"
        Me.DuplicateToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F5),System.Windows.Forms.Keys)
        Me.DuplicateToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DuplicateToolStripMenuItem.Text = "duplicate"
        '
        'MoveToolStripMenuItem
        '
        Me.MoveToolStripMenuItem.Name = "MoveToolStripMenuItem"
        Me.MoveToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.MoveToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.MoveToolStripMenuItem.Text = "move"
        '
        'NewFolderToolStripMenuItem
        '
        Me.NewFolderToolStripMenuItem.Name = "NewFolderToolStripMenuItem"
        Me.NewFolderToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.NewFolderToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NewFolderToolStripMenuItem.Text = "new folder"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.DeleteToolStripMenuItem.Text = "delete"
        '
        'DeleteToolStripMenuItem1
        '
        Me.DeleteToolStripMenuItem1.Name = "DeleteToolStripMenuItem1"
        Me.DeleteToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.DeleteToolStripMenuItem1.Text = "delete"
        '
        'SelallToolStripMenuItem
        '
        Me.SelallToolStripMenuItem.Name = "SelallToolStripMenuItem"
        Me.SelallToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A),System.Windows.Forms.Keys)
        Me.SelallToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.SelallToolStripMenuItem.Text = "selall"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P),System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.PrintToolStripMenuItem.Text = "print"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C),System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.CopyToolStripMenuItem1.Text = "copy"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E),System.Windows.Forms.Keys)
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.EditToolStripMenuItem1.Text = "edit"
        '
        'NewFolderToolStripMenuItem1
        '
        Me.NewFolderToolStripMenuItem1.Name = "NewFolderToolStripMenuItem1"
        Me.NewFolderToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N),System.Windows.Forms.Keys)
        Me.NewFolderToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.NewFolderToolStripMenuItem1.Text = "new folder"
        '
        'MoveToolStripMenuItem1
        '
        Me.MoveToolStripMenuItem1.Name = "MoveToolStripMenuItem1"
        Me.MoveToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X),System.Windows.Forms.Keys)
        Me.MoveToolStripMenuItem1.Size = New System.Drawing.Size(225, 22)
        Me.MoveToolStripMenuItem1.Text = "move"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R),System.Windows.Forms.Keys)
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.RefreshToolStripMenuItem.Text = "refresh"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F),System.Windows.Forms.Keys)
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.SearchToolStripMenuItem.Text = "search"
        '
        'FullScreenToolStripMenuItem
        '
        Me.FullScreenToolStripMenuItem.Name = "FullScreenToolStripMenuItem"
        Me.FullScreenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.FullScreenToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.FullScreenToolStripMenuItem.Text = "full screen"
        '
        'NavToolStripMenuItem
        '
        Me.NavToolStripMenuItem.Name = "NavToolStripMenuItem"
        Me.NavToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F1),System.Windows.Forms.Keys)
        Me.NavToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.NavToolStripMenuItem.Text = "nav"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(-900, -900)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = false
        Me.Button1.Text = "ESC"
        Me.Button1.UseVisualStyleBackColor = true
        '
        'Timer6
        '
        Me.Timer6.Interval = 5000
        '
        'ThreeD7
        '
        Me.ThreeD7.Dock = System.Windows.Forms.DockStyle.Left
        Me.ThreeD7.Location = New System.Drawing.Point(50, 39)
        Me.ThreeD7.Name = "ThreeD7"
        Me.ThreeD7.Size = New System.Drawing.Size(1, 724)
        Me.ThreeD7.TabIndex = 39
        '
        'ThreeD8
        '
        Me.ThreeD8.Dock = System.Windows.Forms.DockStyle.Right
        Me.ThreeD8.Location = New System.Drawing.Point(1067, 39)
        Me.ThreeD8.Name = "ThreeD8"
        Me.ThreeD8.Size = New System.Drawing.Size(1, 724)
        Me.ThreeD8.TabIndex = 40
        '
        'leftSpace
        '
        Me.leftSpace.Dock = System.Windows.Forms.DockStyle.Left
        Me.leftSpace.Location = New System.Drawing.Point(0, 39)
        Me.leftSpace.Name = "leftSpace"
        Me.leftSpace.Size = New System.Drawing.Size(50, 724)
        Me.leftSpace.TabIndex = 42
        '
        'Timer4
        '
        Me.Timer4.Enabled = true
        Me.Timer4.Interval = 1000
        '
        'Timer9
        '
        Me.Timer9.Enabled = true
        Me.Timer9.Interval = 1000
        '
        'Nav
        '
        Me.Nav.Controls.Add(Me.Panel4)
        Me.Nav.Dock = System.Windows.Forms.DockStyle.Top
        Me.Nav.Location = New System.Drawing.Point(0, 0)
        Me.Nav.Name = "Nav"
        Me.Nav.Size = New System.Drawing.Size(1068, 38)
        Me.Nav.TabIndex = 43
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ToolStrip4)
        Me.Panel4.Controls.Add(Me.ToolStrip3)
        Me.Panel4.Location = New System.Drawing.Point(14, -1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(609, 38)
        Me.Panel4.TabIndex = 0
        '
        'ToolStrip4
        '
        Me.ToolStrip4.AutoSize = false
        Me.ToolStrip4.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip4.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip4.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip4.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.ToolStripButton32, Me.ToolStripButton7, Me.ToolStripButton19, Me.lastClickedStatus})
        Me.ToolStrip4.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip4.Location = New System.Drawing.Point(0, -2)
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStrip4.Padding = New System.Windows.Forms.Padding(0, 4, 1, 4)
        Me.ToolStrip4.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip4.Size = New System.Drawing.Size(10000, 46)
        Me.ToolStrip4.TabIndex = 2
        Me.ToolStrip4.Text = "ToolStrip4"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripButton8.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"),System.Drawing.Image)
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton8.Size = New System.Drawing.Size(216, 35)
        Me.ToolStripButton8.Text = "Ordner &auswählen"
        Me.ToolStripButton8.ToolTipText = "Ordner auswählen"
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripButton32.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton32.Image = CType(resources.GetObject("ToolStripButton32.Image"),System.Drawing.Image)
        Me.ToolStripButton32.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton32.Size = New System.Drawing.Size(138, 35)
        Me.ToolStripButton32.ToolTipText = "Baumansicht"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripButton7.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"),System.Drawing.Image)
        Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Margin = New System.Windows.Forms.Padding(16, 1, 0, 2)
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton7.Size = New System.Drawing.Size(158, 35)
        Me.ToolStripButton7.Text = "&Optionen"
        Me.ToolStripButton7.ToolTipText = "Optionen"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ToolStripButton19.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"),System.Drawing.Image)
        Me.ToolStripButton19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton19.Size = New System.Drawing.Size(104, 35)
        Me.ToolStripButton19.Text = "&Layout"
        Me.ToolStripButton19.ToolTipText = "Layout"
        '
        'lastClickedStatus
        '
        Me.lastClickedStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lastClickedStatus.ForeColor = System.Drawing.Color.White
        Me.lastClickedStatus.Name = "lastClickedStatus"
        Me.lastClickedStatus.Padding = New System.Windows.Forms.Padding(36, 0, 0, 0)
        Me.lastClickedStatus.Size = New System.Drawing.Size(36, 35)
        '
        'ToolStrip3
        '
        Me.ToolStrip3.AutoSize = false
        Me.ToolStrip3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6})
        Me.ToolStrip3.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip3.Location = New System.Drawing.Point(0, -8)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Padding = New System.Windows.Forms.Padding(0, 4, 1, 4)
        Me.ToolStrip3.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip3.Size = New System.Drawing.Size(10000, 46)
        Me.ToolStrip3.TabIndex = 1
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripButton6.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"),System.Drawing.Image)
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStripButton6.Size = New System.Drawing.Size(191, 35)
        Me.ToolStripButton6.Text = "Ordner"
        Me.ToolStripButton6.ToolTipText = "Ordner"
        '
        'MainMenu
        '
        Me.MainMenu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainMenu.Controls.Add(Me.Panel13)
        Me.MainMenu.Controls.Add(Me.Panel17)
        Me.MainMenu.Location = New System.Drawing.Point(494, 48)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(212, 483)
        Me.MainMenu.TabIndex = 44
        Me.MainMenu.Visible = false
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer))
        Me.Panel13.Controls.Add(Me.ToolStrip1)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(210, 443)
        Me.Panel13.TabIndex = 1
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = false
        Me.ToolStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer), CType(CType(38,Byte),Integer))
        Me.ToolStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton10, Me.ToolStripButton5, Me.ToolStripButton11, Me.ToolStripButton12, Me.ToolStripButton15, Me.ToolStripButton16, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton13, Me.ToolStripButton9, Me.ToolStripButton18, Me.ToolStripButton17, Me.ToolStripButton14, Me.ToolStripButton36})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(210, 497)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.TabStop = true
        Me.ToolStrip1.Text = "ToolStrip1"
        Me.ToolStrip1.Visible = false
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton10.ForeColor = System.Drawing.Color.White
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"),System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Margin = New System.Windows.Forms.Padding(0, 8, 0, 2)
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(207, 20)
        Me.ToolStripButton10.Text = "&Dia-Schau..."
        Me.ToolStripButton10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ToolStripButton5.ForeColor = System.Drawing.Color.White
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
