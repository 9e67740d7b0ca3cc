Partial Class tipo_term
    Inherits System.Windows.Forms.Form


End Class
