''' <summary>
''' Declares the form class; no members or event handlers are declared here.
''' </summary>
Public Class Form2

End Class
