Partial Class listusu
    Inherits System.Windows.Forms.Form

End Class
