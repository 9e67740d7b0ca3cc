Public Class entrdat
    Public modo_numeros As Boolean
    Private campo As Control
    Private modo As Integer

    ' On-screen keyboard: copies what is typed into campo. Mode 1 identifies the seller by the
    ' card or number typed.
    Public Sub entdatos(ByVal c As Control, ByVal formulario As Form, ByVal m As Integer)
        campo = c
        modo = m
        TextBox1.Text = IIf(m = 1, "", c.Text)
        If Controls.Count < 10 Then crear_teclas()
        For Each b As Control In Controls
            If TypeOf b Is Button AndAlso b IsNot Button1 Then b.Visible = Not modo_numeros Or IsNumeric(b.Text) Or b.Text = ","
        Next
        Me.ShowDialog()
    End Sub

    Private Sub crear_teclas()
        Dim teclas As String = "1234567890QWERTYUIOPASDFGHJKLÑZXCVBNM@.,-_ "
        For i As Integer = 0 To teclas.Length - 1
            Dim b As New Button
            b.Text = teclas.Substring(i, 1)
            b.SetBounds(10 + (i Mod 10) * 45, 70 + (i \ 10) * 45, 42, 42)
            AddHandler b.Click, Sub(s, ev) TextBox1.Text &= CType(s, Button).Text
            Controls.Add(b)
        Next
        Me.ClientSize = New Size(470, 330)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        campo.Text = TextBox1.Text
        Me.Hide()
        If modo = 1 Then form1.identificacion_usuario_TARJETA(TextBox1.Text)
    End Sub
End Class
