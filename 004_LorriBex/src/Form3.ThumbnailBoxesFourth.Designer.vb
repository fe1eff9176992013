Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents P125 As System.Windows.Forms.PictureBox
    Friend WithEvents P126 As System.Windows.Forms.PictureBox
    Friend WithEvents P128 As System.Windows.Forms.PictureBox
    Friend WithEvents P129 As System.Windows.Forms.PictureBox
    Friend WithEvents P130 As System.Windows.Forms.PictureBox
    Friend WithEvents P131 As System.Windows.Forms.PictureBox
    Friend WithEvents P132 As System.Windows.Forms.PictureBox
    Friend WithEvents P133 As System.Windows.Forms.PictureBox
    Friend WithEvents P134 As System.Windows.Forms.PictureBox
    Friend WithEvents P135 As System.Windows.Forms.PictureBox
    Friend WithEvents P136 As System.Windows.Forms.PictureBox
    Friend WithEvents P137 As System.Windows.Forms.PictureBox
    Friend WithEvents P138 As System.Windows.Forms.PictureBox
    Friend WithEvents P139 As System.Windows.Forms.PictureBox
    Friend WithEvents P140 As System.Windows.Forms.PictureBox
    Friend WithEvents P141 As System.Windows.Forms.PictureBox
    Friend WithEvents P142 As System.Windows.Forms.PictureBox
    Friend WithEvents P143 As System.Windows.Forms.PictureBox
    Friend WithEvents P144 As System.Windows.Forms.PictureBox
    Friend WithEvents P145 As System.Windows.Forms.PictureBox
    Friend WithEvents P146 As System.Windows.Forms.PictureBox
    Friend WithEvents P147 As System.Windows.Forms.PictureBox
    Friend WithEvents P148 As System.Windows.Forms.PictureBox
    Friend WithEvents P149 As System.Windows.Forms.PictureBox
    Friend WithEvents P150 As System.Windows.Forms.PictureBox
    Friend WithEvents P151 As System.Windows.Forms.PictureBox
    Friend WithEvents P152 As System.Windows.Forms.PictureBox
    Friend WithEvents P153 As System.Windows.Forms.PictureBox
    Friend WithEvents P154 As System.Windows.Forms.PictureBox
    Friend WithEvents P155 As System.Windows.Forms.PictureBox
    Friend WithEvents P156 As System.Windows.Forms.PictureBox
    Friend WithEvents P157 As System.Windows.Forms.PictureBox
    Friend WithEvents P158 As System.Windows.Forms.PictureBox
    Friend WithEvents P159 As System.Windows.Forms.PictureBox
    Friend WithEvents P160 As System.Windows.Forms.PictureBox
    Friend WithEvents P161 As System.Windows.Forms.PictureBox
    Friend WithEvents P162 As System.Windows.Forms.PictureBox
    Friend WithEvents P163 As System.Windows.Forms.PictureBox
End Class
