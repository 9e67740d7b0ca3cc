''' <summary>
''' "Regenerating, please wait" notice that form1.regenerar_DK shows while it waits.
''' </summary>
Public Class regdk
End Class
