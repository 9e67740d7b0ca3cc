''' <summary>
''' Viewer of the state of RFID terminals 1 to 6: form1 copies their names into desc1-6 and
''' colours e_p1-6 (green online, red offline) in solo_Estado_terminales.
''' </summary>
Public Class Ventana_RFID_Activa_3
End Class
