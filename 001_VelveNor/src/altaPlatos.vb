''' <summary>
''' New dish: its ingredient list is filled by form1.llenaringaltaplat.
''' </summary>
Public Class altaPlatos

End Class
