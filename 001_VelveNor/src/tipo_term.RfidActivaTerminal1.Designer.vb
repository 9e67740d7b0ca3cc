Partial Class tipo_term
    Inherits System.Windows.Forms.Form

    Public WithEvents rfact_1 As System.Windows.Forms.CheckBox

End Class
