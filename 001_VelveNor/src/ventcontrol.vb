Partial Public Class ventcontrol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause, not the method name, ties this handler to ap1. Renaming the method is
    ''' harmless, but dropping the clause leaves the button dead.
    ''' </summary>
    Public Sub ap1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ap1.Click

        ' The manual open runs only when the text of form1.estinip1 is anything other than exactly
        ' "2". This is an ordinary string comparison, so "02" or " 2" would not block it. When the
        ' check blocks, the click is ignored without any message. The label checked and the door
        ' number passed here both refer to door 1, so they must change together if this button is
        ' reassigned.
        If form1.estinip1.Text <> "2" Then form1.apertura_puerta_manual(1)

    End Sub

End Class
