' Loads lookup lists from the database into combo boxes on two other forms: the form reached as
' listart and the one reached as mod_Art_cod_bar. Each form gets two fills: ten family boxes from
' the familias table, and eighteen ingredient boxes from the ingredientes table. Every method
' follows the same steps: clear the boxes, add a blank first item, reopen the shared dbCon
' connection, add one "id - descripcion" entry per row, then close the connection. Because dbCon
' is shared, each call leaves it closed. Callers must assign dbCon before calling any of these
' methods.
Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills fam1 to fam10 on listart with identical family entries, so any of the ten boxes can
    ''' hold any family. After the fill, each box shows the blank choice.
    ''' </summary>
    Public Sub llenarfamartmod()
        With listart
            ' Clearing first means repeated calls replace the lists instead of appending a second
            ' copy of every family.
            .fam1.Items.Clear()
            .fam2.Items.Clear()
            .fam3.Items.Clear()
            .fam4.Items.Clear()
            .fam5.Items.Clear()
            .fam6.Items.Clear()
            .fam7.Items.Clear()
            .fam8.Items.Clear()
            .fam9.Items.Clear()
            .fam10.Items.Clear()
            ' The blank item is added before any rows so it always sits at index 0. This gives the
            ' user a way to leave a family slot empty.
            .fam1.Items.Add("")
            .fam2.Items.Add("")
            .fam3.Items.Add("")
            .fam4.Items.Add("")
            .fam5.Items.Add("")
            .fam6.Items.Add("")
            .fam7.Items.Add("")
            .fam8.Items.Add("")
            .fam9.Items.Add("")
            .fam10.Items.Add("")

            ' Closing first lets Open succeed whether an earlier caller left dbCon open or closed.
            ' Opening a connection that is already open would throw.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            Dim qr1 As New MySql.Data.MySqlClient.MySqlCommand
            qr1.Connection = dbCon
            ' There is no ORDER BY, so items follow whatever row order the server returns.
            qr1.CommandText = "SELECT * FROM familias"
            qr1.CommandType = CommandType.Text
            qr1.Connection = dbCon
            ' The reader is tied to dbCon and is not closed separately. It ends when the
            ' connection is closed after the loop.
            Dim dr1 As IDataReader = qr1.ExecuteReader()
            While dr1.Read()
                ' The & operator turns both columns into text. A row with id 3 and descripcion
                ' "Quesos" becomes "3 - Quesos", and the id can later be read back from the part
                ' before " - ".
                .fam1.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam2.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam3.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam4.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam5.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam6.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam7.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam8.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam9.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam10.Items.Add(dr1("id") & " - " & dr1("descripcion"))
            End While
            ' Closing here, before any selection is set, returns dbCon to the closed state the
            ' other methods expect to find.
            dbCon.Close()
            ' Index 0 always exists because the blank item was added first, even when familias has
            ' no rows. Every family box therefore starts on the empty choice.
            .fam1.SelectedIndex = 0
            .fam2.SelectedIndex = 0
            .fam3.SelectedIndex = 0
            .fam4.SelectedIndex = 0
            .fam5.SelectedIndex = 0
            .fam6.SelectedIndex = 0
            .fam7.SelectedIndex = 0
            .fam8.SelectedIndex = 0
            .fam9.SelectedIndex = 0
            .fam10.SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Fills the eighteen ingredient boxes on listart from the ingredientes table, using the same
    ''' clear, blank, read and close steps as the family fill.
    ''' </summary>
    Public Sub llenarmodaltaart()
        With listart
            ' The boxes cleared are ComboBox2 to ComboBox11 and ComboBox13 to ComboBox20. Any box
            ' added to or removed from this set must be changed in all three groups: clear, blank
            ' item and loop.
            .ComboBox2.Items.Clear()
            .ComboBox3.Items.Clear()
            .ComboBox4.Items.Clear()
            .ComboBox5.Items.Clear()
            .ComboBox6.Items.Clear()
            .ComboBox7.Items.Clear()
            .ComboBox8.Items.Clear()
            .ComboBox9.Items.Clear()
            .ComboBox10.Items.Clear()
            .ComboBox11.Items.Clear()
            .ComboBox13.Items.Clear()
            .ComboBox14.Items.Clear()
            .ComboBox15.Items.Clear()
            .ComboBox16.Items.Clear()
            .ComboBox17.Items.Clear()
            .ComboBox18.Items.Clear()
            .ComboBox19.Items.Clear()
            .ComboBox20.Items.Clear()

            .ComboBox2.Items.Add("")
            .ComboBox3.Items.Add("")
            .ComboBox4.Items.Add("")
            .ComboBox5.Items.Add("")
            .ComboBox6.Items.Add("")
            .ComboBox7.Items.Add("")
            .ComboBox8.Items.Add("")
            .ComboBox9.Items.Add("")
            .ComboBox10.Items.Add("")
            .ComboBox11.Items.Add("")
            .ComboBox13.Items.Add("")
            .ComboBox14.Items.Add("")
            .ComboBox15.Items.Add("")
            .ComboBox16.Items.Add("")
            .ComboBox17.Items.Add("")
            .ComboBox18.Items.Add("")
            .ComboBox19.Items.Add("")
            .ComboBox20.Items.Add("")
            ' Opening dbCon here also closes any connection left open by a family fill that ran
            ' just before.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            Dim qr1 As New MySql.Data.MySqlClient.MySqlCommand
            qr1.Connection = dbCon
            ' Each ingredient becomes one entry in every box, so eighteen boxes with five
            ' ingredients hold ninety-eight items in total, counting the blank ones.
            qr1.CommandText = "SELECT * FROM ingredientes"
            qr1.CommandType = CommandType.Text
            qr1.Connection = dbCon
            Dim dr1 As IDataReader = qr1.ExecuteReader()
            ' Each row is formatted the same way as the families, "id - descripcion".
            While dr1.Read()
                .ComboBox2.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox3.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox4.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox5.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox6.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox7.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox8.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox9.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox10.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox11.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox13.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox14.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox15.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox16.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox17.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox18.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox19.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox20.Items.Add(dr1("id") & " - " & dr1("descripcion"))

            End While
            ' No SelectedIndex is set after this fill. Clear leaves each box with nothing selected
            ' until the user or other code picks an item.
            dbCon.Close()

        End With
    End Sub
    ''' <summary>
    ''' Does the same work as the listart family fill, but targets mod_Art_cod_bar. A change to one
    ''' should be mirrored in the other, so both forms offer the same families.
    ''' </summary>
    Public Sub llenarfamartmod_cb()
        With mod_Art_cod_bar
            ' Clearing and then adding the blank item keeps the blank at index 0 on this form too.
            .fam1.Items.Clear()
            .fam2.Items.Clear()
            .fam3.Items.Clear()
            .fam4.Items.Clear()
            .fam5.Items.Clear()
            .fam6.Items.Clear()
            .fam7.Items.Clear()
            .fam8.Items.Clear()
            .fam9.Items.Clear()
            .fam10.Items.Clear()
            .fam1.Items.Add("")
            .fam2.Items.Add("")
            .fam3.Items.Add("")
            .fam4.Items.Add("")
            .fam5.Items.Add("")
            .fam6.Items.Add("")
            .fam7.Items.Add("")
            .fam8.Items.Add("")
            .fam9.Items.Add("")
            .fam10.Items.Add("")

            ' The same close-then-open step as above. It makes the call work whatever state the
            ' previous user of dbCon left it in.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            Dim qr1 As New MySql.Data.MySqlClient.MySqlCommand
            qr1.Connection = dbCon
            qr1.CommandText = "SELECT * FROM familias"
            qr1.CommandType = CommandType.Text
            qr1.Connection = dbCon
            Dim dr1 As IDataReader = qr1.ExecuteReader()
            ' Every family row goes into all ten boxes in the same "id - descripcion" form.
            While dr1.Read()
                .fam1.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam2.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam3.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam4.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam5.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam6.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam7.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam8.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam9.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .fam10.Items.Add(dr1("id") & " - " & dr1("descripcion"))
            End While
            dbCon.Close()
            ' Selecting index 0 sets each box to the blank choice. Because the blank item is added
            ' before any rows, this works even with no families.
            .fam1.SelectedIndex = 0
            .fam2.SelectedIndex = 0
            .fam3.SelectedIndex = 0
            .fam4.SelectedIndex = 0
            .fam5.SelectedIndex = 0
            .fam6.SelectedIndex = 0
            .fam7.SelectedIndex = 0
            .fam8.SelectedIndex = 0
            .fam9.SelectedIndex = 0
            .fam10.SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Fills the eighteen ingredient boxes on mod_Art_cod_bar from ingredientes, in step with the
    ''' matching listart method.
    ''' </summary>
    Public Sub llenarmodaltaart_cb()
        With mod_Art_cod_bar
            .ComboBox2.Items.Clear()
            .ComboBox3.Items.Clear()
            .ComboBox4.Items.Clear()
            .ComboBox5.Items.Clear()
            .ComboBox6.Items.Clear()
            .ComboBox7.Items.Clear()
            .ComboBox8.Items.Clear()
            .ComboBox9.Items.Clear()
            .ComboBox10.Items.Clear()
            .ComboBox11.Items.Clear()
            .ComboBox13.Items.Clear()
            .ComboBox14.Items.Clear()
            .ComboBox15.Items.Clear()
            .ComboBox16.Items.Clear()
            .ComboBox17.Items.Clear()
            .ComboBox18.Items.Clear()
            .ComboBox19.Items.Clear()
            .ComboBox20.Items.Clear()

            .ComboBox2.Items.Add("")
            .ComboBox3.Items.Add("")
            .ComboBox4.Items.Add("")
            .ComboBox5.Items.Add("")
            .ComboBox6.Items.Add("")
            .ComboBox7.Items.Add("")
            .ComboBox8.Items.Add("")
            .ComboBox9.Items.Add("")
            .ComboBox10.Items.Add("")
            .ComboBox11.Items.Add("")
            .ComboBox13.Items.Add("")
            .ComboBox14.Items.Add("")
            .ComboBox15.Items.Add("")
            .ComboBox16.Items.Add("")
            .ComboBox17.Items.Add("")
            .ComboBox18.Items.Add("")
            .ComboBox19.Items.Add("")
            .ComboBox20.Items.Add("")
            ' dbCon is closed and reopened here for the same reason as in the other three methods.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon.Open()
            Dim qr1 As New MySql.Data.MySqlClient.MySqlCommand
            qr1.Connection = dbCon
            qr1.CommandText = "SELECT * FROM ingredientes"
            qr1.CommandType = CommandType.Text
            qr1.Connection = dbCon
            Dim dr1 As IDataReader = qr1.ExecuteReader()
            ' Every ingredient row is added to every box in the set, after the blank item.
            While dr1.Read()
                .ComboBox2.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox3.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox4.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox5.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox6.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox7.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox8.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox9.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox10.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox11.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox13.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox14.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox15.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox16.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox17.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox18.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox19.Items.Add(dr1("id") & " - " & dr1("descripcion"))
                .ComboBox20.Items.Add(dr1("id") & " - " & dr1("descripcion"))

            End While
            ' Closing leaves dbCon closed for the next caller. As with the listart ingredient
            ' fill, no selection is set afterwards.
            dbCon.Close()

        End With
    End Sub
End Class
