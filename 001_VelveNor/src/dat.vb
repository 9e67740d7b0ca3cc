''' <summary>
''' Log window of the devices being activated or reactivated; form1 adds one line per step to
''' ListBox1 and shows or hides it.
''' </summary>
Public Class dat
End Class
