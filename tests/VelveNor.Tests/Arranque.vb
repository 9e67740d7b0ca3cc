' V1: the start, behind the licence check: settings give the connection and the database answers.
Public Class Arranque
    <Fact>
    Public Sub V1_ConexionAbreLaBaseDeDatos()
        Dim f As form1 = F1()
        Assert.Contains("uid=root;", f.constr)
        Assert.Equal(CLng(1), CLng(Valor("SELECT COUNT(*) FROM CONFIGURACION WHERE id = 26")))
    End Sub
End Class
