Partial Class parametros
    Inherits System.Windows.Forms.Form

    Friend WithEvents ParamInput15 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput14 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput13 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput12 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput11 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput10 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput9 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput8 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput7 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput6 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput5 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput4 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput3 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput2 As System.Windows.Forms.TextBox
    Friend WithEvents ParamInput1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
End Class
