' Saves the edits made on the mod_Art_cod_bar form back to one row of the MySQL articulos table.
' Modificar_articulo_cb reads the form's fields and reduces each family box to the text before its
' first space. It turns check boxes into "1"/"0" and the unit radio buttons into a unit label,
' then binds everything as named ?parameters of a single UPDATE keyed by ID. After that statement
' runs, whether it succeeded or not, the method can also store an image for the same row through
' UpdateBD, depending on condicion and on the nom2 field. It relies on the class-level members
' dbCon, cm and sql, which it reopens, replaces and overwrites on each call.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.Win32
Imports NITGEN.SDK.NBioBSP
Imports System.Data.SqlTypes
Imports DxVBLib
Imports System.Security
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Object
Imports System.Console
Imports System.DirectoryServices
Imports System.DateTime
Imports System.Threading.Thread
Imports System.Runtime.InteropServices.Marshal
Imports MySql.Data.MySqlClient


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Public r As Integer


    ''' <summary>
    ''' ID picks the row to change, and nombre is stored in the filename column, with Nothing
    ''' becoming an empty string. When condicion is exactly "No", only the field update is done.
    ''' Outcomes are not returned. They are shown to the user in message boxes and recorded through
    ''' insertar_notificacion.
    ''' </summary>
    Public Sub Modificar_articulo_cb(ByVal ID As Integer, ByVal nombre As String, ByVal condicion As String)

        ' Closing before opening means a connection left open by an earlier call does not make
        ' Open throw, so the update always runs on a freshly opened dbCon.
        If dbCon IsNot Nothing Then dbCon.Close()

        dbCon.Open()
        With mod_Art_cod_bar
            ' An empty or single-space primary family falls back to rf1's text, so the first
            ' family can still be derived when the fam1 box was left blank.
            If .fam1.Text = "" Or .fam1.Text = " " Then
                .fam1.Text = .rf1.Text
            End If
            Dim k3 As Integer
            Dim longitud2 As Integer
            Dim tiene As String
            Dim fam1 As String
            ' Keeps only the characters before the first space. For example, "12 Bebidas" has
            ' length 10, the space is found at k3 = 3, K2 = 2, and Mid$ returns "12". Text with no
            ' space leaves fam1 as Nothing, which is later sent as an empty string. A leading
            ' space gives an empty string, because Mid$ is asked for length 0.
            Dim longitud1 As Integer = Len(.fam1.Text)
            For k3 = 1 To longitud1
                tiene = Mid$(.fam1.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam1 = Mid$(.fam1.Text, 1, K2)
                    Exit For
                End If
            Next

            Dim fam2 As String
            ' If reading fam2 throws, the error is swallowed and longitud2 keeps its default of 0.
            ' The loop below then does not run, fam2 stays Nothing, and familia2 is written as an
            ' empty string.
            Try
                longitud2 = Len(.fam2.Text)
            Catch ex As Exception

            End Try
            For k3 = 1 To longitud2
                tiene = Mid$(.fam2.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam2 = Mid$(.fam2.Text, 1, K2)
                    Exit For
                End If
            Next


            ' fam3 through fam10 repeat the same cut at the first space, each on its own box, and
            ' feed the familia3 to familia10 parameters one to one.
            Dim fam3 As String
            Dim longitud3 As Integer = Len(.fam3.Text)
            For k3 = 1 To longitud3
                tiene = Mid$(.fam3.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam3 = Mid$(.fam3.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam4 As String
            Dim longitud4 As Integer = Len(.fam4.Text)
            For k3 = 1 To longitud4
                tiene = Mid$(.fam4.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam4 = Mid$(.fam4.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam5 As String
            Dim longitud5 As Integer = Len(.fam5.Text)
            For k3 = 1 To longitud5
                tiene = Mid$(.fam5.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam5 = Mid$(.fam5.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam6 As String
            Dim longitud6 As Integer = Len(.fam6.Text)
            For k3 = 1 To longitud6
                tiene = Mid$(.fam6.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam6 = Mid$(.fam6.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam7 As String
            Dim longitud7 As Integer = Len(.fam7.Text)
            For k3 = 1 To longitud7
                tiene = Mid$(.fam7.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam7 = Mid$(.fam7.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam8 As String
            Dim longitud8 As Integer = Len(.fam8.Text)
            For k3 = 1 To longitud8
                tiene = Mid$(.fam8.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam8 = Mid$(.fam8.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam9 As String
            Dim longitud9 As Integer = Len(.fam9.Text)
            For k3 = 1 To longitud9
                tiene = Mid$(.fam9.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam9 = Mid$(.fam9.Text, 1, K2)
                    Exit For
                End If
            Next
            Dim fam10 As String
            Dim longitud10 As Integer = Len(.fam10.Text)
            For k3 = 1 To longitud10
                tiene = Mid$(.fam10.Text, k3, 1)
                If tiene = " " Then
                    Dim K2 As Integer = k3 - 1
                    fam10 = Mid$(.fam10.Text, 1, K2)
                    Exit For
                End If
            Next
            ' Each check box becomes the text "1" or "0", which is what the activo, combinable,
            ' chupito and copa parameters receive.
            Dim activo As String
            Dim combinable As String
            Dim chupito As String
            Dim copa As String
            If .CheckBox1.Checked = True Then
                activo = "1"
            Else
                activo = "0"
            End If
            If .CheckBox2.Checked = True Then
                combinable = "1"
            Else
                combinable = "0"
            End If
            If .CheckBox3.Checked = True Then
                chupito = "1"
            Else
                chupito = "0"
            End If
            If .CheckBox4.Checked = True Then
                copa = "1"
            Else
                copa = "0"
            End If
            ' The three unit radio buttons are tested in order, so if more than one reads Checked
            ' the last one wins (Kg over ltr over Unidades). With none checked, um stays Nothing
            ' and unidad_medida is written as an empty string.
            Dim um As String
            If .Unidades.Checked = True Then
                um = "Unidad/es"
            End If
            If .ltr.Checked = True Then
                um = "Ltr/s"
            End If
            If .Kg.Checked = True Then
                um = "Kg/s"
            End If

            ' One UPDATE rewrites the editable columns of the row selected by ID. The ?name
            ' markers are MySQL connector named parameters, filled by the AddWithValue calls below
            ' by name rather than by position. Each marker therefore needs a parameter added under
            ' the same name, and a new column needs both a marker here and an AddWithValue call.
            sql = "update articulos set Fabricante = ?Fabricante, unidad_medida = ?unidad_medida, unidades_o_medida = ?unidades_o_medida, codigo_de_barras = ?codigo_de_barras, familia10 = ?familia10, posicion10 = ?posicion10, pagina10 = ?pagina10,familia9 = ?familia9, posicion9 = ?posicion9, pagina9 = ?pagina9,familia8 = ?familia8, posicion8 = ?posicion8, pagina8 = ?pagina8,familia7= ?familia7, posicion7 = ?posicion7, pagina7 = ?pagina7,familia6 = ?familia6, posicion6 = ?posicion6, pagina6 = ?pagina6,familia5 = ?familia5, posicion5 = ?posicion5, pagina5 = ?pagina5,familia4 = ?familia4, posicion4 = ?posicion4, pagina4 = ?pagina4,familia3 = ?familia3, posicion3 = ?posicion3, pagina3 = ?pagina3,familia2 = ?familia2, posicion2 = ?posicion2, pagina2 = ?pagina2,codigo= ?codigo, descripcion = ?descripcion, pagina = ?pagina, posicion = ?posicion, familia = ?familia, " & _
                   "ps1 = ?ps1, ps2 = ?ps2, ps3 = ?ps3, ps4 = ?ps4, ps5 = ?ps5, ps6 = ?ps6, ps7 = ?ps7, ps8 = ?ps8, ps9 = ?ps9, pc1 = ?pc1, pc2 = ?pc2, pc3 = ?pc3, pc4 = ?pc4, pc5 = ?pc5, pc6 = ?pc6, pc7 = ?pc7, pc8 = ?pc8, pc9 = ?pc9, " & _
                   "ingpos1 = ?ingpos1, ingpos2 = ?ingpos2, ingpos3 = ?ingpos3, ingpos4 = ?ingpos4, ingpos5 = ?ingpos5, ingpos6 = ?ingpos6, ingpos7 = ?ingpos7, ingpos8 = ?ingpos8, ingpos9 = ?ingpos9, ingpos10 = ?ingpos10, ingpos11 = ?ingpos11, ingpos12 = ?ingpos12, ingpos13 = ?ingpos13, ingpos14 = ?ingpos14, ingpos15 = ?ingpos15, ingpos16 = ?ingpos16, ingpos17 = ?ingpos17, " & _
                   "ingcant1 = ?ingcant1, ingcant2 = ?ingcant2, ingcant3 = ?ingcant3, ingcant4 = ?ingcant4, ingcant5 = ?ingcant5, ingcant6 = ?ingcant6, ingcant7 = ?ingcant7, ingcant8 = ?ingcant8, ingcant8 = ?ingcant8, ingcant9 = ?ingcant9, ingcant10 = ?ingcant10, ingcant11 = ?ingcant11, ingcant12 = ?ingcant12, ingcant13 = ?ingcant13, ingcant15 = ?ingcant15, ingcant16 = ?ingcant16, ingcant17 = ?ingcant17, combinable= ?combinable, " & _
                   "tps1 = ?tps1, tps2 = ?tps2, tps3 = ?tps3, tps4 = ?tps4, tps5 = ?tps5, tps6 = ?tps6, tps7 = ?tps7, tps8 = ?tps8, tps9 = ?tps9, tpc1 = ?tpc1, tpc2 = ?tpc2, tpc3 = ?tpc3, tpc4 = ?tpc4, tpc5 = ?tpc5, tpc6 = ?tpc6, tpc7 = ?tpc7, tpc8 = ?tpc8, tpc9 = ?tpc9, chupito = ?chupito, " & _
                   "cps1 = ?cps1, cps2 = ?cps2, cps3 = ?cps3, cps4 = ?cps4, cps5 = ?cps5, cps6 = ?cps6, cps7 = ?cps7, cps8 = ?cps8, cps9 = ?cps9, cpc1 = ?cpc1, cpc2 = ?cpc2, cpc3 = ?cpc3, cpc4 = ?cpc4, cpc5 = ?cpc5, cpc6 = ?cpc6, cpc7 = ?cpc7, cpc8 = ?cpc8, cpc9 = ?cpc9,copa = ?copa,ingrediente = ?ingrediente,cant_ingrediente = ?cant_ingrediente,iva = ?iva,activo = ?activo,filename = ?filename " & _
                   "Where ID = ?ID"
            ' A new command replaces whatever cm held, so parameters from a previous call do not
            ' carry over into this one.
            cm = New MySql.Data.MySqlClient.MySqlCommand

            cm.CommandText = sql

            cm.CommandType = CommandType.Text

            cm.Connection = dbCon

            ' Text box values are sent as the strings typed on the form; no parsing or validation
            ' is done before they are bound.
            cm.Parameters.AddWithValue("?Fabricante", .Fabricante.Text)
            ' If(x, "") turns a variable that was never assigned into an empty string, so none of
            ' these parameters is bound to Nothing.
            cm.Parameters.AddWithValue("?unidad_medida", If(um, ""))
            cm.Parameters.AddWithValue("?unidades_o_medida", .medida.Text)
            cm.Parameters.AddWithValue("?codigo_de_barras", .codigo_de_barras.Text)
            cm.Parameters.AddWithValue("?familia10", If(fam10, ""))
            cm.Parameters.AddWithValue("?posicion10", .pos10.Text)
            cm.Parameters.AddWithValue("?pagina10", .pag10.Text)
            cm.Parameters.AddWithValue("?familia9", If(fam9, ""))
            cm.Parameters.AddWithValue("?posicion9", .pos9.Text)
            cm.Parameters.AddWithValue("?pagina9", .pag9.Text)
            cm.Parameters.AddWithValue("?familia8", If(fam8, ""))
            cm.Parameters.AddWithValue("?posicion8", .pos8.Text)
            cm.Parameters.AddWithValue("?pagina8", .pag8.Text)
            cm.Parameters.AddWithValue("?familia7", If(fam7, ""))
            cm.Parameters.AddWithValue("?posicion7", .pos7.Text)
            cm.Parameters.AddWithValue("?pagina7", .pag7.Text)
            cm.Parameters.AddWithValue("?familia6", If(fam6, ""))
            cm.Parameters.AddWithValue("?posicion6", .pos6.Text)
            cm.Parameters.AddWithValue("?pagina6", .pag6.Text)
            cm.Parameters.AddWithValue("?familia5", If(fam5, ""))
            cm.Parameters.AddWithValue("?posicion5", .pos5.Text)
            cm.Parameters.AddWithValue("?pagina5", .pag5.Text)
            cm.Parameters.AddWithValue("?familia4", If(fam4, ""))
            cm.Parameters.AddWithValue("?posicion4", .pos4.Text)
            cm.Parameters.AddWithValue("?pagina4", .pag4.Text)
            cm.Parameters.AddWithValue("?familia3", If(fam3, ""))
            cm.Parameters.AddWithValue("?posicion3", .pos3.Text)
            cm.Parameters.AddWithValue("?pagina3", .pag3.Text)
            cm.Parameters.AddWithValue("?familia2", If(fam2, ""))
            cm.Parameters.AddWithValue("?posicion2", .pos2.Text)
            cm.Parameters.AddWithValue("?pagina2", .pag2.Text)
            cm.Parameters.AddWithValue("?codigo", .Ncod.Text)
            cm.Parameters.AddWithValue("?descripcion", .desc.Text)
            cm.Parameters.AddWithValue("?pagina", .PAG.Text)
            cm.Parameters.AddWithValue("?posicion", .POS.Text)
            cm.Parameters.AddWithValue("?familia", If(fam1, ""))
            ' The ps, pc, tps, tpc, cps and cpc groups each send nine boxes, numbered 1 to 9, to
            ' the columns with the same names.
            cm.Parameters.AddWithValue("?ps1", .ps1.Text)
            cm.Parameters.AddWithValue("?ps2", .ps2.Text)
            cm.Parameters.AddWithValue("?ps3", .ps3.Text)
            cm.Parameters.AddWithValue("?ps4", .ps4.Text)
            cm.Parameters.AddWithValue("?ps5", .ps5.Text)
            cm.Parameters.AddWithValue("?ps6", .ps6.Text)
            cm.Parameters.AddWithValue("?ps7", .ps7.Text)
            cm.Parameters.AddWithValue("?ps8", .ps8.Text)
            cm.Parameters.AddWithValue("?ps9", .ps9.Text)
            cm.Parameters.AddWithValue("?pc1", .pc1.Text)
            cm.Parameters.AddWithValue("?pc2", .pc2.Text)
            cm.Parameters.AddWithValue("?pc3", .pc3.Text)
            cm.Parameters.AddWithValue("?pc4", .pc4.Text)
            cm.Parameters.AddWithValue("?pc5", .pc5.Text)
            cm.Parameters.AddWithValue("?pc6", .pc6.Text)
            cm.Parameters.AddWithValue("?pc7", .pc7.Text)
            cm.Parameters.AddWithValue("?pc8", .pc8.Text)
            cm.Parameters.AddWithValue("?pc9", .pc9.Text)
            ' SelectedIndex is sent as text, so a combo box with no selection stores "-1" and its
            ' first item stores "0". The ingpos numbering does not follow the control numbers:
            ' ingpos1 to ingpos9 read ComboBox3 to ComboBox11, while ingpos10 to ingpos17 read
            ' ComboBox20 down to ComboBox13.
            cm.Parameters.AddWithValue("?ingpos1", CStr(.ComboBox3.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos2", CStr(.ComboBox4.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos3", CStr(.ComboBox5.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos4", CStr(.ComboBox6.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos5", CStr(.ComboBox7.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos6", CStr(.ComboBox8.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos7", CStr(.ComboBox9.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos8", CStr(.ComboBox10.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos9", CStr(.ComboBox11.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos10", CStr(.ComboBox20.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos11", CStr(.ComboBox19.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos12", CStr(.ComboBox18.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos13", CStr(.ComboBox17.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos14", CStr(.ComboBox16.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos15", CStr(.ComboBox15.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos16", CStr(.ComboBox14.SelectedIndex))
            cm.Parameters.AddWithValue("?ingpos17", CStr(.ComboBox13.SelectedIndex))
            ' The ingcantN parameters take the cN box with the same number.
            cm.Parameters.AddWithValue("?ingcant1", .c1.Text)
            cm.Parameters.AddWithValue("?ingcant2", .c2.Text)
            cm.Parameters.AddWithValue("?ingcant3", .c3.Text)
            cm.Parameters.AddWithValue("?ingcant4", .c4.Text)
            cm.Parameters.AddWithValue("?ingcant5", .c5.Text)
            cm.Parameters.AddWithValue("?ingcant6", .c6.Text)
            cm.Parameters.AddWithValue("?ingcant7", .c7.Text)
            cm.Parameters.AddWithValue("?ingcant8", .c8.Text)
            cm.Parameters.AddWithValue("?ingcant9", .c9.Text)
            cm.Parameters.AddWithValue("?ingcant10", .c10.Text)
            cm.Parameters.AddWithValue("?ingcant11", .c11.Text)
            cm.Parameters.AddWithValue("?ingcant12", .c12.Text)
            cm.Parameters.AddWithValue("?ingcant13", .c13.Text)
            cm.Parameters.AddWithValue("?ingcant15", .c15.Text)
            cm.Parameters.AddWithValue("?ingcant16", .c16.Text)
            cm.Parameters.AddWithValue("?ingcant17", .c17.Text)
            ' combinable, chupito and copa sit between the groups in the same order as in the SQL
            ' text, although binding is by name, so their place in this list does not matter.
            cm.Parameters.AddWithValue("?combinable", combinable)
            cm.Parameters.AddWithValue("?tps1", .tps1.Text)
            cm.Parameters.AddWithValue("?tps2", .tps2.Text)
            cm.Parameters.AddWithValue("?tps3", .tps3.Text)
            cm.Parameters.AddWithValue("?tps4", .tps4.Text)
            cm.Parameters.AddWithValue("?tps5", .tps5.Text)
            cm.Parameters.AddWithValue("?tps6", .tps6.Text)
            cm.Parameters.AddWithValue("?tps7", .tps7.Text)
            cm.Parameters.AddWithValue("?tps8", .tps8.Text)
            cm.Parameters.AddWithValue("?tps9", .tps9.Text)
            cm.Parameters.AddWithValue("?tpc1", .tpc1.Text)
            cm.Parameters.AddWithValue("?tpc2", .tpc2.Text)
            cm.Parameters.AddWithValue("?tpc3", .tpc3.Text)
            cm.Parameters.AddWithValue("?tpc4", .tpc4.Text)
            cm.Parameters.AddWithValue("?tpc5", .tpc5.Text)
            cm.Parameters.AddWithValue("?tpc6", .tpc6.Text)
            cm.Parameters.AddWithValue("?tpc7", .tpc7.Text)
            cm.Parameters.AddWithValue("?tpc8", .tpc8.Text)
            cm.Parameters.AddWithValue("?tpc9", .tpc9.Text)
            cm.Parameters.AddWithValue("?chupito", chupito)
            cm.Parameters.AddWithValue("?cps1", .cps1.Text)
            cm.Parameters.AddWithValue("?cps2", .cps2.Text)
            cm.Parameters.AddWithValue("?cps3", .cps3.Text)
            cm.Parameters.AddWithValue("?cps4", .cps4.Text)
            cm.Parameters.AddWithValue("?cps5", .cps5.Text)
            cm.Parameters.AddWithValue("?cps6", .cps6.Text)
            cm.Parameters.AddWithValue("?cps7", .cps7.Text)
            cm.Parameters.AddWithValue("?cps8", .cps8.Text)
            cm.Parameters.AddWithValue("?cps9", .cps9.Text)
            cm.Parameters.AddWithValue("?cpc1", .cpc1.Text)
            cm.Parameters.AddWithValue("?cpc2", .cpc2.Text)
            cm.Parameters.AddWithValue("?cpc3", .cpc3.Text)
            cm.Parameters.AddWithValue("?cpc4", .cpc4.Text)
            cm.Parameters.AddWithValue("?cpc5", .cpc5.Text)
            cm.Parameters.AddWithValue("?cpc6", .cpc6.Text)
            cm.Parameters.AddWithValue("?cpc7", .cpc7.Text)
            cm.Parameters.AddWithValue("?cpc8", .cpc8.Text)
            cm.Parameters.AddWithValue("?cpc9", .cpc9.Text)
            cm.Parameters.AddWithValue("?copa", copa)
            ' ingrediente and iva are stored as the selected index rather than the item text.
            ' Reordering the items of ComboBox2 or ComboBox1 therefore changes what an already
            ' stored value refers to.
            cm.Parameters.AddWithValue("?ingrediente", CStr(.ComboBox2.SelectedIndex))
            cm.Parameters.AddWithValue("?cant_ingrediente", .cant_ingre.Text)
            cm.Parameters.AddWithValue("?iva", CStr(.ComboBox1.SelectedIndex))
            cm.Parameters.AddWithValue("?activo", activo)
            cm.Parameters.AddWithValue("?filename", If(nombre, ""))
            ' ID is sent as text and matches the row named in the WHERE clause.
            cm.Parameters.AddWithValue("?ID", CStr(ID))

            'Ejecutamos la consulta que tiene la sentecia del SQL UPDATE
            Try
                ' On success the user is told, a notification is logged with "0" as its second
                ' argument, and the edit form is hidden. On failure the form stays open. Either
                ' way, execution carries on to the image step below.
                cm.ExecuteNonQuery()
                MsgBox("Datos Guardados")
                insertar_notificacion("Modificar Articulo CB - Datos guardados. ", "0")
                mod_Art_cod_bar.Hide()
            Catch ex As Exception
                ' The message and the notification both include ex.ToString, so the full exception
                ' text, stack trace included, is shown and logged.
                MsgBox("Error Guardando Datos" & vbNewLine & ex.ToString)

                insertar_notificacion("Modificar Articulo CB - Error guardar datos. " & ex.ToString, "0")
            End Try

            ' Only a condicion of exactly "No" skips the image step. Any other value, including an
            ' empty string, goes on to save an image.
            If condicion = "No" Then
                Exit Sub
            Else
                ' imagen_red is untyped and holds the current image from imagenred.
                imagen_red = .imagenred.Image

                ' When nom2 holds exactly "---", the method returns without touching the imagen
                ' column, so whatever image the row already had is kept.
                Dim cadena4 = .nom2.Text
                If cadena4 = "---" Then
                    Exit Sub
                Else
                    ' imagen_Bytes receives nom2's text, and its result is kept in imagenByte,
                    ' which is what UpdateBD is given below.
                    imagenByte = imagen_Bytes(cadena4)
                End If

                Dim consulta1 As String

                ' A second statement updates the same row. The bytes go in as the ?archivo value,
                ' and the ID is written into the WHERE text.
                consulta1 = UpdateBD("UPDATE articulos SET imagen = ?archivo WHERE id='" & ID & "'", imagenByte)

                ' A return of "1" from UpdateBD is treated as saved, and any other value as not
                ' saved. Each outcome gets its own message and notification.
                If consulta1 = "1" Then
                    MsgBox("Archivo guardado")
                    insertar_notificacion("Modificar Articulo CB - Archivo de imagen guardado. ", "0")
                Else
                    MsgBox("Archivo no se guardó")
                    insertar_notificacion("Modificar Articulo CB - Archivo de imagen NO guardado. ", "0")
                End If
            End If
        End With
        ' The connection opened at the start is closed once the field update and any image update
        ' are done.
        dbCon.Close()
    End Sub


End Class
