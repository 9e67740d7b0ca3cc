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
    ''' Makes the terminal screen tpv match another resolution by copying each listed control's Size
    ''' and Location from the matching control on prueba_tpv. Any control on tpv that is not listed
    ''' here keeps its designer geometry, so a control added to both forms must also get a pair of
    ''' lines here. Otherwise it stays at its old position while everything around it moves.
    ''' </summary>
    Public Sub cambiar_resolucion_tpv()

        ' Size and Location are value types, so each assignment copies the numbers at this moment.
        ' Moving prueba_tpv's controls later does not move tpv's. The method has to run again
        ' after any change to the reference layout.
        With tpv
            '/*********************------CONTROLES----**********************************************
            .DataGridView1.Size = prueba_tpv.DataGridView1.Size
            .DataGridView1.Location = prueba_tpv.DataGridView1.Location

            ' Location is relative to each control's parent container. A control copied this way
            ' only lands in the right place if it has the same parent on both forms. For example,
            ' fam1 at (10, 40) inside a panel on prueba_tpv means (10, 40) inside whatever
            ' tpv.fam1's parent is.
            .fam1.Size = prueba_tpv.fam1.Size
            .fam1.Location = prueba_tpv.fam1.Location
            .fam2.Size = prueba_tpv.fam2.Size
            .fam2.Location = prueba_tpv.fam2.Location
            .fam3.Size = prueba_tpv.fam3.Size
            .fam3.Location = prueba_tpv.fam3.Location
            .fam4.Size = prueba_tpv.fam4.Size
            .fam4.Location = prueba_tpv.fam4.Location
            .fam5.Size = prueba_tpv.fam5.Size
            .fam5.Location = prueba_tpv.fam5.Location
            .fam6.Size = prueba_tpv.fam6.Size
            .fam6.Location = prueba_tpv.fam6.Location
            .fam7.Size = prueba_tpv.fam7.Size
            .fam7.Location = prueba_tpv.fam7.Location
            .fam8.Size = prueba_tpv.fam8.Size
            .fam8.Location = prueba_tpv.fam8.Location
            .fam9.Size = prueba_tpv.fam9.Size
            .fam9.Location = prueba_tpv.fam9.Location

            ' These paging buttons and page-number boxes are copied separately from the fam
            ' buttons. Regrouping the fam buttons in the reference layout does not carry these
            ' along.
            .ant.Size = prueba_tpv.ant.Size
            .ant.Location = prueba_tpv.ant.Location
            .sig.Size = prueba_tpv.sig.Size
            .sig.Location = prueba_tpv.sig.Location
            .TextBox4.Size = prueba_tpv.TextBox4.Size
            .TextBox4.Location = prueba_tpv.TextBox4.Location
            .TextBox1.Size = prueba_tpv.TextBox1.Size
            .TextBox1.Location = prueba_tpv.TextBox1.Location
            .TextBox6.Size = prueba_tpv.TextBox6.Size
            .TextBox6.Location = prueba_tpv.TextBox6.Location
            .Npagfam.Size = prueba_tpv.Npagfam.Size
            .Npagfam.Location = prueba_tpv.Npagfam.Location
            .grupo.Size = prueba_tpv.grupo.Size
            .grupo.Location = prueba_tpv.grupo.Location
            .Pu.Size = prueba_tpv.Pu.Size
            .Pu.Location = prueba_tpv.Pu.Location

            .TextBox2.Size = prueba_tpv.TextBox2.Size
            .TextBox2.Location = prueba_tpv.TextBox2.Location
            .TextBox5.Size = prueba_tpv.TextBox5.Size
            .TextBox5.Location = prueba_tpv.TextBox5.Location
            .Npagart.Size = prueba_tpv.Npagart.Size
            .Npagart.Location = prueba_tpv.Npagart.Location
            ' The article buttons are copied one by one by name rather than in a loop. Each pair
            ' of lines has to name the matching control on both forms.
            .art1.Size = prueba_tpv.art1.Size
            .art1.Location = prueba_tpv.art1.Location
            .art2.Size = prueba_tpv.art2.Size
            .art2.Location = prueba_tpv.art2.Location
            .art3.Size = prueba_tpv.art3.Size
            .art3.Location = prueba_tpv.art3.Location
            .art4.Size = prueba_tpv.art4.Size
            .art4.Location = prueba_tpv.art4.Location
            .art5.Size = prueba_tpv.art5.Size
            .art5.Location = prueba_tpv.art5.Location
            .art6.Size = prueba_tpv.art6.Size
            .art6.Location = prueba_tpv.art6.Location
            .art7.Size = prueba_tpv.art7.Size
            .art7.Location = prueba_tpv.art7.Location
            .art8.Size = prueba_tpv.art8.Size
            .art8.Location = prueba_tpv.art8.Location
            .art9.Size = prueba_tpv.art9.Size
            .art9.Location = prueba_tpv.art9.Location
            .art10.Size = prueba_tpv.art1.Size
            .art10.Location = prueba_tpv.art1.Location
            .art11.Size = prueba_tpv.art11.Size
            .art11.Location = prueba_tpv.art11.Location
            .art12.Size = prueba_tpv.art12.Size
            .art12.Location = prueba_tpv.art12.Location
            .art13.Size = prueba_tpv.art13.Size
            .art13.Location = prueba_tpv.art13.Location
            .art14.Size = prueba_tpv.art14.Size
            .art14.Location = prueba_tpv.art14.Location
            .art15.Size = prueba_tpv.art15.Size
            .art15.Location = prueba_tpv.art15.Location
            .art16.Size = prueba_tpv.art16.Size
            .art16.Location = prueba_tpv.art16.Location
            .art17.Size = prueba_tpv.art17.Size
            .art17.Location = prueba_tpv.art17.Location
            .art18.Size = prueba_tpv.art18.Size
            .art18.Location = prueba_tpv.art18.Location
            .art19.Size = prueba_tpv.art19.Size
            .art19.Location = prueba_tpv.art19.Location
            .art20.Size = prueba_tpv.art20.Size
            .art20.Location = prueba_tpv.art20.Location
            .art21.Size = prueba_tpv.art21.Size
            .art21.Location = prueba_tpv.art21.Location
            .art22.Size = prueba_tpv.art22.Size
            .art22.Location = prueba_tpv.art22.Location
            .art23.Size = prueba_tpv.art23.Size
            .art23.Location = prueba_tpv.art23.Location
            .art24.Size = prueba_tpv.art24.Size
            .art24.Location = prueba_tpv.art24.Location
            .art25.Size = prueba_tpv.art25.Size
            .art25.Location = prueba_tpv.art25.Location
            .art26.Size = prueba_tpv.art26.Size
            .art26.Location = prueba_tpv.art26.Location
            .art27.Size = prueba_tpv.art27.Size
            .art27.Location = prueba_tpv.art27.Location
            .art28.Size = prueba_tpv.art28.Size
            .art28.Location = prueba_tpv.art28.Location
            .art29.Size = prueba_tpv.art29.Size
            .art29.Location = prueba_tpv.art29.Location
            .art30.Size = prueba_tpv.art30.Size
            .art30.Location = prueba_tpv.art30.Location
            .art31.Size = prueba_tpv.art31.Size
            .art31.Location = prueba_tpv.art31.Location
            .art32.Size = prueba_tpv.art32.Size
            .art32.Location = prueba_tpv.art32.Location
            .art33.Size = prueba_tpv.art33.Size
            .art33.Location = prueba_tpv.art33.Location
            .art34.Size = prueba_tpv.art34.Size
            .art34.Location = prueba_tpv.art34.Location
            .art35.Size = prueba_tpv.art35.Size
            .art35.Location = prueba_tpv.art35.Location
            .art36.Size = prueba_tpv.art36.Size
            .art36.Location = prueba_tpv.art36.Location
            .art37.Size = prueba_tpv.art37.Size
            .art37.Location = prueba_tpv.art37.Location
            .art38.Size = prueba_tpv.art38.Size
            .art38.Location = prueba_tpv.art38.Location
            .art39.Size = prueba_tpv.art39.Size
            .art39.Location = prueba_tpv.art39.Location

            .antart.Size = prueba_tpv.antart.Size
            .antart.Location = prueba_tpv.antart.Location
            .sigart.Size = prueba_tpv.sigart.Size
            .sigart.Location = prueba_tpv.sigart.Location

            .TextBox3.Size = prueba_tpv.TextBox3.Size
            .TextBox3.Location = prueba_tpv.TextBox3.Location

            .Button2.Size = prueba_tpv.Button2.Size
            .Button2.Location = prueba_tpv.Button2.Location
            .Button7.Size = prueba_tpv.Button7.Size
            .Button7.Location = prueba_tpv.Button7.Location
            .Button13.Size = prueba_tpv.Button13.Size
            .Button13.Location = prueba_tpv.Button13.Location
            .Button14.Size = prueba_tpv.Button14.Size
            .Button14.Location = prueba_tpv.Button14.Location
            .Button15.Size = prueba_tpv.Button15.Size
            .Button15.Location = prueba_tpv.Button15.Location
            .Button4.Size = prueba_tpv.Button4.Size
            .Button4.Location = prueba_tpv.Button4.Location
            .Button16.Size = prueba_tpv.Button16.Size
            .Button16.Location = prueba_tpv.Button16.Location
            .Button17.Size = prueba_tpv.Button17.Size
            .Button17.Location = prueba_tpv.Button17.Location
            .Button1.Size = prueba_tpv.Button1.Size
            .Button1.Location = prueba_tpv.Button1.Location
            .Button24.Size = prueba_tpv.Button24.Size
            .Button24.Location = prueba_tpv.Button24.Location
            .Button22.Size = prueba_tpv.Button22.Size
            .Button22.Location = prueba_tpv.Button22.Location
            .Button21.Size = prueba_tpv.Button21.Size
            .Button21.Location = prueba_tpv.Button21.Location
            .Button31.Size = prueba_tpv.Button31.Size
            .Button31.Location = prueba_tpv.Button31.Location
            .Button19.Size = prueba_tpv.Button19.Size
            .Button19.Location = prueba_tpv.Button19.Location
            .Button18.Size = prueba_tpv.Button18.Size
            .Button18.Location = prueba_tpv.Button18.Location
            .Button20.Size = prueba_tpv.Button20.Size
            .Button20.Location = prueba_tpv.Button20.Location

            .Button6.Size = prueba_tpv.Button6.Size
            .Button6.Location = prueba_tpv.Button6.Location
            .Button23.Size = prueba_tpv.Button23.Size
            .Button23.Location = prueba_tpv.Button23.Location
            ' The live button and its reference counterpart have different names. Renaming either
            ' one must keep this pairing, or the compile breaks.
            .boton_apar_ticket.Size = prueba_tpv.aparcar_boton.Size
            .boton_apar_ticket.Location = prueba_tpv.aparcar_boton.Location
            .Button5.Size = prueba_tpv.Button5.Size
            .Button5.Location = prueba_tpv.Button5.Location
            .Button28.Size = prueba_tpv.Button28.Size
            .Button28.Location = prueba_tpv.Button28.Location
            .Button29.Size = prueba_tpv.Button29.Size
            .Button29.Location = prueba_tpv.Button29.Location
            .Button30.Size = prueba_tpv.Button30.Size
            .Button30.Location = prueba_tpv.Button30.Location
            .Button54.Size = prueba_tpv.Button54.Size
            .Button54.Location = prueba_tpv.Button54.Location

            ' Panel2 is given its size before the controls listed after it. Resizing a container
            ' repositions anchored children. Setting children first could let that repositioning
            ' move them off the copied values.
            .Panel2.Size = prueba_tpv.Panel2.Size
            .Panel2.Location = prueba_tpv.Panel2.Location
            .nempresa.Size = prueba_tpv.nempresa.Size
            .nempresa.Location = prueba_tpv.nempresa.Location
            ' Only nempresa and total also take the reference font. Every other control keeps its
            ' designer font whatever size it is given, so long text in a smaller control can be
            ' clipped.
            .nempresa.Font = prueba_tpv.nempresa.Font
            .direccion.Size = prueba_tpv.direccion.Size
            .direccion.Location = prueba_tpv.direccion.Location
            .nif.Size = prueba_tpv.nif.Size
            .nif.Location = prueba_tpv.nif.Location
            .telefono.Size = prueba_tpv.telefono.Size
            .telefono.Location = prueba_tpv.telefono.Location
            ' Panel1 is resized ahead of the labels that follow, for the same anchoring reason as
            ' Panel2.
            .Panel1.Size = prueba_tpv.Panel1.Size
            .Panel1.Location = prueba_tpv.Panel1.Location
            .Label1.Size = prueba_tpv.Label1.Size
            .Label1.Location = prueba_tpv.Label1.Location
            .Label3.Size = prueba_tpv.Label3.Size
            .Label3.Location = prueba_tpv.Label3.Location
            .Label5.Size = prueba_tpv.Label5.Size
            .Label5.Location = prueba_tpv.Label5.Location
            .ncli.Size = prueba_tpv.ncli.Size
            .ncli.Location = prueba_tpv.ncli.Location
            .scli.Size = prueba_tpv.scli.Size
            .scli.Location = prueba_tpv.scli.Location
            .ndto.Size = prueba_tpv.ndto.Size
            .ndto.Location = prueba_tpv.ndto.Location
            .Label2.Size = prueba_tpv.Label2.Size
            .Label2.Location = prueba_tpv.Label2.Location
            .total.Size = prueba_tpv.total.Size
            .total.Location = prueba_tpv.total.Location
            ' Font is a reference type. This line makes tpv.total use the same Font object as
            ' prueba_tpv.total rather than a copy with the same settings.
            .total.Font = prueba_tpv.total.Font
            ' Only the TabControl itself is resized here. Controls on its tab pages, such as the
            ' buttons that follow, need their own lines if they should move.
            .TabControl1.Size = prueba_tpv.TabControl1.Size
            .TabControl1.Location = prueba_tpv.TabControl1.Location

            .Button43.Size = prueba_tpv.Button43.Size
            .Button43.Location = prueba_tpv.Button43.Location
            .Button38.Size = prueba_tpv.Button38.Size
            .Button38.Location = prueba_tpv.Button38.Location
            .Button39.Size = prueba_tpv.Button39.Size
            .Button39.Location = prueba_tpv.Button39.Location
            .Button45.Size = prueba_tpv.Button45.Size
            .Button45.Location = prueba_tpv.Button45.Location
            .Button44.Size = prueba_tpv.Button44.Size
            .Button44.Location = prueba_tpv.Button44.Location
            .Button42.Size = prueba_tpv.Button42.Size
            .Button42.Location = prueba_tpv.Button42.Location
            .Button49.Size = prueba_tpv.Button49.Size
            .Button49.Location = prueba_tpv.Button49.Location
            .Button48.Size = prueba_tpv.Button48.Size
            .Button48.Location = prueba_tpv.Button48.Location
            .Button47.Size = prueba_tpv.Button47.Size
            .Button47.Location = prueba_tpv.Button47.Location
            .Button46.Size = prueba_tpv.Button46.Size
            .Button46.Location = prueba_tpv.Button46.Location
            .Button53.Size = prueba_tpv.Button53.Size
            .Button53.Location = prueba_tpv.Button53.Location
            .Button52.Size = prueba_tpv.Button52.Size
            .Button52.Location = prueba_tpv.Button52.Location
            .Button51.Size = prueba_tpv.Button51.Size
            .Button51.Location = prueba_tpv.Button51.Location
            .Button50.Size = prueba_tpv.Button50.Size
            .Button50.Location = prueba_tpv.Button50.Location
            .Button3.Size = prueba_tpv.Button3.Size
            .Button3.Location = prueba_tpv.Button3.Location
            .Button25.Size = prueba_tpv.Button25.Size
            .Button25.Location = prueba_tpv.Button25.Location
            .Button26.Size = prueba_tpv.Button26.Size
            .Button26.Location = prueba_tpv.Button26.Location
            .Button27.Size = prueba_tpv.Button27.Size
            .Button27.Location = prueba_tpv.Button27.Location

            .Button8.Size = prueba_tpv.Button8.Size
            .Button8.Location = prueba_tpv.Button8.Location
            .Button9.Size = prueba_tpv.Button9.Size
            .Button9.Location = prueba_tpv.Button9.Location
            .Button11.Size = prueba_tpv.Button11.Size
            .Button11.Location = prueba_tpv.Button11.Location
            .Button10.Size = prueba_tpv.Button10.Size
            .Button10.Location = prueba_tpv.Button10.Location
            .Button12.Size = prueba_tpv.Button12.Size
            .Button12.Location = prueba_tpv.Button12.Location
            .cantidad.Size = prueba_tpv.cantidad.Size
            .cantidad.Location = prueba_tpv.cantidad.Location

            ' A PictureBox's image scales with the new size only if its SizeMode allows it. This
            ' line changes the box, not how the image is drawn in it.
            .PictureBox2.Size = prueba_tpv.PictureBox2.Size
            .PictureBox2.Location = prueba_tpv.PictureBox2.Location

            .Label14.Size = prueba_tpv.Label14.Size
            .Label14.Location = prueba_tpv.Label14.Location
            .Label16.Size = prueba_tpv.Label16.Size
            .Label16.Location = prueba_tpv.Label16.Location
            .Label17.Size = prueba_tpv.Label17.Size
            .Label17.Location = prueba_tpv.Label17.Location
            ' The last group is labels. Nothing here depends on these lines coming after the
            ' buttons above, because each pair touches only its own control.
            .version.Size = prueba_tpv.version.Size
            .version.Location = prueba_tpv.version.Location

        End With

    End Sub

End Class
