Partial Class ventcontrol
    Inherits System.Windows.Forms.Form

End Class
