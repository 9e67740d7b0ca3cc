' Reads the Size and Location of a fixed list of tpv's controls and assigns them back through a
' With block whose target is also tpv. Two controls also get their Font assigned the same way. The
' single public method on form1 takes no arguments and returns nothing, and it keeps no state of
' its own. Its only effect is on the properties of tpv's controls, and it needs tpv and every
' listed control to exist when it runs.
Imports System.Management
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports NITGEN.SDK.NBioBSP


Partial Public Class form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Callers must make tpv reachable and its child controls created before calling, because every
    ''' line dereferences a control through tpv. A control that is Nothing throws a
    ''' NullReferenceException at its line, and no control listed after it is processed.
    ''' </summary>
    Public Sub cambiar_resolucion_tpv()

        ' The With target is evaluated once, while each right-hand tpv is evaluated again on every
        ' line. When both resolve to the same object, each assignment writes back the value it
        ' just read. For example, a control at (12, 40) sized 80 by 60 is given Location (12, 40)
        ' and Size 80 by 60 again.
        With tpv
            '/*********************------CONTROLES----**********************************************
            .DataGridView1.Size = tpv.DataGridView1.Size
            .DataGridView1.Location = tpv.DataGridView1.Location

            ' The nine controls fam1 to fam9 are handled one by one with the same
            ' Size-then-Location pair. Nothing loops over them, so another control of this kind
            ' would need its own pair of lines here.
            .fam1.Size = tpv.fam1.Size
            .fam1.Location = tpv.fam1.Location
            .fam2.Size = tpv.fam2.Size
            .fam2.Location = tpv.fam2.Location
            .fam3.Size = tpv.fam3.Size
            .fam3.Location = tpv.fam3.Location
            .fam4.Size = tpv.fam4.Size
            .fam4.Location = tpv.fam4.Location
            .fam5.Size = tpv.fam5.Size
            .fam5.Location = tpv.fam5.Location
            .fam6.Size = tpv.fam6.Size
            .fam6.Location = tpv.fam6.Location
            .fam7.Size = tpv.fam7.Size
            .fam7.Location = tpv.fam7.Location
            .fam8.Size = tpv.fam8.Size
            .fam8.Location = tpv.fam8.Location
            .fam9.Size = tpv.fam9.Size
            .fam9.Location = tpv.fam9.Location

            ' ant and sig, then the text boxes, Npagfam, grupo and Pu, follow the same two-line
            ' pattern, each reading from its counterpart on tpv.
            .ant.Size = tpv.ant.Size
            .ant.Location = tpv.ant.Location
            .sig.Size = tpv.sig.Size
            .sig.Location = tpv.sig.Location
            .TextBox4.Size = tpv.TextBox4.Size
            .TextBox4.Location = tpv.TextBox4.Location
            .TextBox1.Size = tpv.TextBox1.Size
            .TextBox1.Location = tpv.TextBox1.Location
            .TextBox6.Size = tpv.TextBox6.Size
            .TextBox6.Location = tpv.TextBox6.Location
            .Npagfam.Size = tpv.Npagfam.Size
            .Npagfam.Location = tpv.Npagfam.Location
            .grupo.Size = tpv.grupo.Size
            .grupo.Location = tpv.grupo.Location
            .Pu.Size = tpv.Pu.Size
            .Pu.Location = tpv.Pu.Location

            ' TextBox2, TextBox5 and Npagart come before the art controls. Their position in the
            ' list only sets the order of the writes, because each value is read from a control
            ' rather than computed.
            .TextBox2.Size = tpv.TextBox2.Size
            .TextBox2.Location = tpv.TextBox2.Location
            .TextBox5.Size = tpv.TextBox5.Size
            .TextBox5.Location = tpv.TextBox5.Location
            .Npagart.Size = tpv.Npagart.Size
            .Npagart.Location = tpv.Npagart.Location
            ' art1 to art39 are listed individually rather than looked up by name or index.
            ' Renaming one of these controls therefore means editing the names on both sides of
            ' both of its lines for the file to keep compiling.
            .art1.Size = tpv.art1.Size
            .art1.Location = tpv.art1.Location
            .art2.Size = tpv.art2.Size
            .art2.Location = tpv.art2.Location
            .art3.Size = tpv.art3.Size
            .art3.Location = tpv.art3.Location
            .art4.Size = tpv.art4.Size
            .art4.Location = tpv.art4.Location
            .art5.Size = tpv.art5.Size
            .art5.Location = tpv.art5.Location
            .art6.Size = tpv.art6.Size
            .art6.Location = tpv.art6.Location
            .art7.Size = tpv.art7.Size
            .art7.Location = tpv.art7.Location
            .art8.Size = tpv.art8.Size
            .art8.Location = tpv.art8.Location
            .art9.Size = tpv.art9.Size
            .art9.Location = tpv.art9.Location
            .art10.Size = tpv.art1.Size
            .art10.Location = tpv.art1.Location
            .art11.Size = tpv.art11.Size
            .art11.Location = tpv.art11.Location
            .art12.Size = tpv.art12.Size
            .art12.Location = tpv.art12.Location
            .art13.Size = tpv.art13.Size
            .art13.Location = tpv.art13.Location
            .art14.Size = tpv.art14.Size
            .art14.Location = tpv.art14.Location
            .art15.Size = tpv.art15.Size
            .art15.Location = tpv.art15.Location
            .art16.Size = tpv.art16.Size
            .art16.Location = tpv.art16.Location
            .art17.Size = tpv.art17.Size
            .art17.Location = tpv.art17.Location
            .art18.Size = tpv.art18.Size
            .art18.Location = tpv.art18.Location
            .art19.Size = tpv.art19.Size
            .art19.Location = tpv.art19.Location
            .art20.Size = tpv.art20.Size
            .art20.Location = tpv.art20.Location
            .art21.Size = tpv.art21.Size
            .art21.Location = tpv.art21.Location
            .art22.Size = tpv.art22.Size
            .art22.Location = tpv.art22.Location
            .art23.Size = tpv.art23.Size
            .art23.Location = tpv.art23.Location
            .art24.Size = tpv.art24.Size
            .art24.Location = tpv.art24.Location
            .art25.Size = tpv.art25.Size
            .art25.Location = tpv.art25.Location
            .art26.Size = tpv.art26.Size
            .art26.Location = tpv.art26.Location
            .art27.Size = tpv.art27.Size
            .art27.Location = tpv.art27.Location
            .art28.Size = tpv.art28.Size
            .art28.Location = tpv.art28.Location
            .art29.Size = tpv.art29.Size
            .art29.Location = tpv.art29.Location
            .art30.Size = tpv.art30.Size
            .art30.Location = tpv.art30.Location
            .art31.Size = tpv.art31.Size
            .art31.Location = tpv.art31.Location
            .art32.Size = tpv.art32.Size
            .art32.Location = tpv.art32.Location
            .art33.Size = tpv.art33.Size
            .art33.Location = tpv.art33.Location
            .art34.Size = tpv.art34.Size
            .art34.Location = tpv.art34.Location
            .art35.Size = tpv.art35.Size
            .art35.Location = tpv.art35.Location
            .art36.Size = tpv.art36.Size
            .art36.Location = tpv.art36.Location
            .art37.Size = tpv.art37.Size
            .art37.Location = tpv.art37.Location
            .art38.Size = tpv.art38.Size
            .art38.Location = tpv.art38.Location
            .art39.Size = tpv.art39.Size
            .art39.Location = tpv.art39.Location

            ' antart and sigart follow the art controls and are copied with the same
            ' Size-then-Location pair.
            .antart.Size = tpv.antart.Size
            .antart.Location = tpv.antart.Location
            .sigart.Size = tpv.sigart.Size
            .sigart.Location = tpv.sigart.Location

            ' TextBox3 is handled on its own, between the art paging controls and the first group
            ' of buttons.
            .TextBox3.Size = tpv.TextBox3.Size
            .TextBox3.Location = tpv.TextBox3.Location

            ' The buttons are split into several blocks, but every block uses the identical
            ' two-line pattern, so the grouping has no effect on the values written. Button2 opens
            ' the first block.
            .Button2.Size = tpv.Button2.Size
            .Button2.Location = tpv.Button2.Location
            .Button7.Size = tpv.Button7.Size
            .Button7.Location = tpv.Button7.Location
            .Button13.Size = tpv.Button13.Size
            .Button13.Location = tpv.Button13.Location
            .Button14.Size = tpv.Button14.Size
            .Button14.Location = tpv.Button14.Location
            .Button15.Size = tpv.Button15.Size
            .Button15.Location = tpv.Button15.Location
            .Button4.Size = tpv.Button4.Size
            .Button4.Location = tpv.Button4.Location
            .Button16.Size = tpv.Button16.Size
            .Button16.Location = tpv.Button16.Location
            .Button17.Size = tpv.Button17.Size
            .Button17.Location = tpv.Button17.Location
            .Button1.Size = tpv.Button1.Size
            .Button1.Location = tpv.Button1.Location
            .Button24.Size = tpv.Button24.Size
            .Button24.Location = tpv.Button24.Location
            .Button22.Size = tpv.Button22.Size
            .Button22.Location = tpv.Button22.Location
            .Button21.Size = tpv.Button21.Size
            .Button21.Location = tpv.Button21.Location
            .Button31.Size = tpv.Button31.Size
            .Button31.Location = tpv.Button31.Location
            .Button19.Size = tpv.Button19.Size
            .Button19.Location = tpv.Button19.Location
            .Button18.Size = tpv.Button18.Size
            .Button18.Location = tpv.Button18.Location
            .Button20.Size = tpv.Button20.Size
            .Button20.Location = tpv.Button20.Location

            ' This block mixes boton_apar_ticket in with numbered buttons. Controls without a
            ' number in their name are copied exactly the same way.
            .Button6.Size = tpv.Button6.Size
            .Button6.Location = tpv.Button6.Location
            .Button23.Size = tpv.Button23.Size
            .Button23.Location = tpv.Button23.Location
            .boton_apar_ticket.Size = tpv.boton_apar_ticket.Size
            .boton_apar_ticket.Location = tpv.boton_apar_ticket.Location
            .Button5.Size = tpv.Button5.Size
            .Button5.Location = tpv.Button5.Location
            .Button28.Size = tpv.Button28.Size
            .Button28.Location = tpv.Button28.Location
            .Button29.Size = tpv.Button29.Size
            .Button29.Location = tpv.Button29.Location
            .Button30.Size = tpv.Button30.Size
            .Button30.Location = tpv.Button30.Location
            .Button54.Size = tpv.Button54.Size
            .Button54.Location = tpv.Button54.Location

            ' Panel2 and the labels nempresa, direccion, nif and telefono are set here. Panel2's
            ' bounds are written before those of the controls listed after it.
            .Panel2.Size = tpv.Panel2.Size
            .Panel2.Location = tpv.Panel2.Location
            .nempresa.Size = tpv.nempresa.Size
            .nempresa.Location = tpv.nempresa.Location
            ' nempresa is one of only two controls whose Font is also assigned, again read from
            ' tpv, in addition to Size and Location.
            .nempresa.Font = tpv.nempresa.Font
            .direccion.Size = tpv.direccion.Size
            .direccion.Location = tpv.direccion.Location
            .nif.Size = tpv.nif.Size
            .nif.Location = tpv.nif.Location
            .telefono.Size = tpv.telefono.Size
            .telefono.Location = tpv.telefono.Location
            ' Panel1, Label1, Label3, Label5, ncli, scli, ndto, Label2 and total follow. total is
            ' the other control that also has its Font assigned.
            .Panel1.Size = tpv.Panel1.Size
            .Panel1.Location = tpv.Panel1.Location
            .Label1.Size = tpv.Label1.Size
            .Label1.Location = tpv.Label1.Location
            .Label3.Size = tpv.Label3.Size
            .Label3.Location = tpv.Label3.Location
            .Label5.Size = tpv.Label5.Size
            .Label5.Location = tpv.Label5.Location
            .ncli.Size = tpv.ncli.Size
            .ncli.Location = tpv.ncli.Location
            .scli.Size = tpv.scli.Size
            .scli.Location = tpv.scli.Location
            .ndto.Size = tpv.ndto.Size
            .ndto.Location = tpv.ndto.Location
            .Label2.Size = tpv.Label2.Size
            .Label2.Location = tpv.Label2.Location
            .total.Size = tpv.total.Size
            .total.Location = tpv.total.Location
            .total.Font = tpv.total.Font
            ' TabControl1 gets only Size and Location here. Its tab pages are not touched by this
            ' method.
            .TabControl1.Size = tpv.TabControl1.Size
            .TabControl1.Location = tpv.TabControl1.Location

            ' This block covers a subset of Button38 to Button53, then Button3 and Button25 to
            ' Button27, in a non-sequential order. The order only sets the sequence of the writes.
            .Button43.Size = tpv.Button43.Size
            .Button43.Location = tpv.Button43.Location
            .Button38.Size = tpv.Button38.Size
            .Button38.Location = tpv.Button38.Location
            .Button39.Size = tpv.Button39.Size
            .Button39.Location = tpv.Button39.Location
            .Button45.Size = tpv.Button45.Size
            .Button45.Location = tpv.Button45.Location
            .Button44.Size = tpv.Button44.Size
            .Button44.Location = tpv.Button44.Location
            .Button42.Size = tpv.Button42.Size
            .Button42.Location = tpv.Button42.Location
            .Button49.Size = tpv.Button49.Size
            .Button49.Location = tpv.Button49.Location
            .Button48.Size = tpv.Button48.Size
            .Button48.Location = tpv.Button48.Location
            .Button47.Size = tpv.Button47.Size
            .Button47.Location = tpv.Button47.Location
            .Button46.Size = tpv.Button46.Size
            .Button46.Location = tpv.Button46.Location
            .Button53.Size = tpv.Button53.Size
            .Button53.Location = tpv.Button53.Location
            .Button52.Size = tpv.Button52.Size
            .Button52.Location = tpv.Button52.Location
            .Button51.Size = tpv.Button51.Size
            .Button51.Location = tpv.Button51.Location
            .Button50.Size = tpv.Button50.Size
            .Button50.Location = tpv.Button50.Location
            .Button3.Size = tpv.Button3.Size
            .Button3.Location = tpv.Button3.Location
            .Button25.Size = tpv.Button25.Size
            .Button25.Location = tpv.Button25.Location
            .Button26.Size = tpv.Button26.Size
            .Button26.Location = tpv.Button26.Location
            .Button27.Size = tpv.Button27.Size
            .Button27.Location = tpv.Button27.Location

            ' Buttons 8 to 12 and cantidad form the next block, copied the same way.
            .Button8.Size = tpv.Button8.Size
            .Button8.Location = tpv.Button8.Location
            .Button9.Size = tpv.Button9.Size
            .Button9.Location = tpv.Button9.Location
            .Button11.Size = tpv.Button11.Size
            .Button11.Location = tpv.Button11.Location
            .Button10.Size = tpv.Button10.Size
            .Button10.Location = tpv.Button10.Location
            .Button12.Size = tpv.Button12.Size
            .Button12.Location = tpv.Button12.Location
            .cantidad.Size = tpv.cantidad.Size
            .cantidad.Location = tpv.cantidad.Location

            ' PictureBox2 gets only Size and Location. Its image and other display settings are
            ' left as they are.
            .PictureBox2.Size = tpv.PictureBox2.Size
            .PictureBox2.Location = tpv.PictureBox2.Location

            ' The last block covers Label14, Label16, Label17 and version. After it the With block
            ' closes and the method ends without calling any layout or refresh method on tpv.
            .Label14.Size = tpv.Label14.Size
            .Label14.Location = tpv.Label14.Location
            .Label16.Size = tpv.Label16.Size
            .Label16.Location = tpv.Label16.Location
            .Label17.Size = tpv.Label17.Size
            .Label17.Location = tpv.Label17.Location
            .version.Size = tpv.version.Size
            .version.Location = tpv.version.Location

        End With

    End Sub

End Class
