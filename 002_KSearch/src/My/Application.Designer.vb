Namespace My
    Partial Friend Class MyApplication
        ' frmKSearch is the main form: the program ends when it closes.
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.KSearch.frmKSearch
        End Sub
    End Class
End Namespace
