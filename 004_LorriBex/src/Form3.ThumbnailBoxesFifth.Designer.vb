Partial Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents P164 As System.Windows.Forms.PictureBox
    Friend WithEvents P165 As System.Windows.Forms.PictureBox
    Friend WithEvents P166 As System.Windows.Forms.PictureBox
    Friend WithEvents P167 As System.Windows.Forms.PictureBox
    Friend WithEvents P168 As System.Windows.Forms.PictureBox
    Friend WithEvents P169 As System.Windows.Forms.PictureBox
    Friend WithEvents P170 As System.Windows.Forms.PictureBox
    Friend WithEvents P171 As System.Windows.Forms.PictureBox
    Friend WithEvents P172 As System.Windows.Forms.PictureBox
    Friend WithEvents P173 As System.Windows.Forms.PictureBox
    Friend WithEvents P174 As System.Windows.Forms.PictureBox
    Friend WithEvents P175 As System.Windows.Forms.PictureBox
    Friend WithEvents P176 As System.Windows.Forms.PictureBox
    Friend WithEvents P177 As System.Windows.Forms.PictureBox
    Friend WithEvents P178 As System.Windows.Forms.PictureBox
    Friend WithEvents P179 As System.Windows.Forms.PictureBox
    Friend WithEvents P180 As System.Windows.Forms.PictureBox
    Friend WithEvents P181 As System.Windows.Forms.PictureBox
    Friend WithEvents P182 As System.Windows.Forms.PictureBox
    Friend WithEvents P183 As System.Windows.Forms.PictureBox
    Friend WithEvents P184 As System.Windows.Forms.PictureBox
    Friend WithEvents P185 As System.Windows.Forms.PictureBox
    Friend WithEvents P186 As System.Windows.Forms.PictureBox
    Friend WithEvents P187 As System.Windows.Forms.PictureBox
    Friend WithEvents P188 As System.Windows.Forms.PictureBox
    Friend WithEvents P189 As System.Windows.Forms.PictureBox
    Friend WithEvents P190 As System.Windows.Forms.PictureBox
    Friend WithEvents P191 As System.Windows.Forms.PictureBox
    Friend WithEvents P192 As System.Windows.Forms.PictureBox
    Friend WithEvents P193 As System.Windows.Forms.PictureBox
    Friend WithEvents P194 As System.Windows.Forms.PictureBox
    Friend WithEvents P195 As System.Windows.Forms.PictureBox
    Friend WithEvents P196 As System.Windows.Forms.PictureBox
    Friend WithEvents P197 As System.Windows.Forms.PictureBox
    Friend WithEvents P198 As System.Windows.Forms.PictureBox
    Friend WithEvents P199 As System.Windows.Forms.PictureBox
    Friend WithEvents P127 As System.Windows.Forms.PictureBox
End Class
