Public Class lec_mod_art_cb

End Class
