<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dise_tarj
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FuenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TamañoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem2c = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1c = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3c = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4c = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton3 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripMenuItem2f = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1f = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3f = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4f = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6f = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.SeleccionarImpresoraDeFacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirPruebaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.CargarDiseñoDeTarjetaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CargarDiseñoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.disenos = New System.Windows.Forms.ToolStripComboBox()
        Me.CargarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarDiseñoDeTarjetaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoNombreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.N_N_DISE = New System.Windows.Forms.ToolStripTextBox()
        Me.GuardarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.impresora = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.n_d = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.empre = New System.Windows.Forms.Label()
        Me.cif_empre = New System.Windows.Forms.Label()
        Me.tele_empre = New System.Windows.Forms.Label()
        Me.direcc_empre = New System.Windows.Forms.Label()
        Me.nom_cli = New System.Windows.Forms.Label()
        Me.cif_cli = New System.Windows.Forms.Label()
        Me.tele_cli = New System.Windows.Forms.Label()
        Me.direcc_cli = New System.Windows.Forms.Label()
        Me.fecha = New System.Windows.Forms.Label()
        Me.n_fact = New System.Windows.Forms.Label()
        Me.loc = New System.Windows.Forms.Label()
        Me.sala = New System.Windows.Forms.Label()
        Me.n_comen = New System.Windows.Forms.Label()
        Me.prtDialog = New System.Windows.Forms.PrintDialog()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        '
        'FuenteToolStripMenuItem
        '
        Me.FuenteToolStripMenuItem.Name = "FuenteToolStripMenuItem"
        '
        'TamañoToolStripMenuItem
        '
        Me.TamañoToolStripMenuItem.Name = "TamañoToolStripMenuItem"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        '
        'ToolStripMenuItem2c
        '
        Me.ToolStripMenuItem2c.Name = "ToolStripMenuItem2c"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        '
        'ToolStripMenuItem1c
        '
        Me.ToolStripMenuItem1c.Name = "ToolStripMenuItem1c"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        '
        'ToolStripMenuItem3c
        '
        Me.ToolStripMenuItem3c.Name = "ToolStripMenuItem3c"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        '
        'ToolStripMenuItem4c
        '
        Me.ToolStripMenuItem4c.Name = "ToolStripMenuItem4c"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        '
        'ToolStripDropDownButton3
        '
        Me.ToolStripDropDownButton3.Name = "ToolStripDropDownButton3"
        '
        'ToolStripMenuItem2f
        '
        Me.ToolStripMenuItem2f.Name = "ToolStripMenuItem2f"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        '
        'ToolStripMenuItem1f
        '
        Me.ToolStripMenuItem1f.Name = "ToolStripMenuItem1f"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        '
        'ToolStripMenuItem3f
        '
        Me.ToolStripMenuItem3f.Name = "ToolStripMenuItem3f"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        '
        'ToolStripMenuItem4f
        '
        Me.ToolStripMenuItem4f.Name = "ToolStripMenuItem4f"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        '
        'ToolStripMenuItem6f
        '
        Me.ToolStripMenuItem6f.Name = "ToolStripMenuItem6f"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.Name = "ToolStripButton4"
        '
        'SeleccionarImpresoraDeFacturasToolStripMenuItem
        '
        Me.SeleccionarImpresoraDeFacturasToolStripMenuItem.Name = "SeleccionarImpresoraDeFacturasToolStripMenuItem"
        '
        'ImprimirPruebaToolStripMenuItem
        '
        Me.ImprimirPruebaToolStripMenuItem.Name = "ImprimirPruebaToolStripMenuItem"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        '
        'CargarDiseñoDeTarjetaToolStripMenuItem
        '
        Me.CargarDiseñoDeTarjetaToolStripMenuItem.Name = "CargarDiseñoDeTarjetaToolStripMenuItem"
        '
        'CargarDiseñoToolStripMenuItem
        '
        Me.CargarDiseñoToolStripMenuItem.Name = "CargarDiseñoToolStripMenuItem"
        '
        'disenos
        '
        Me.disenos.Name = "disenos"
        '
        'CargarToolStripMenuItem
        '
        Me.CargarToolStripMenuItem.Name = "CargarToolStripMenuItem"
        '
        'GuardarDiseñoDeTarjetaToolStripMenuItem
        '
        Me.GuardarDiseñoDeTarjetaToolStripMenuItem.Name = "GuardarDiseñoDeTarjetaToolStripMenuItem"
        '
        'GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem
        '
        Me.GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem.Name = "GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem"
        '
        'NuevoNombreToolStripMenuItem
        '
        Me.NuevoNombreToolStripMenuItem.Name = "NuevoNombreToolStripMenuItem"
        '
        'N_N_DISE
        '
        Me.N_N_DISE.Name = "N_N_DISE"
        '
        'GuardarToolStripMenuItem
        '
        Me.GuardarToolStripMenuItem.Name = "GuardarToolStripMenuItem"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Name = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'impresora
        '
        Me.impresora.Name = "impresora"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'n_d
        '
        Me.n_d.Name = "n_d"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 8)
        Me.Label2.Size = New System.Drawing.Size(380, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Size = New System.Drawing.Size(380, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(12, 64)
        Me.Panel1.Size = New System.Drawing.Size(200, 60)
        Me.Panel1.Name = "Panel1"
        '
        'empre
        '
        Me.empre.Location = New System.Drawing.Point(8, 20)
        Me.empre.Size = New System.Drawing.Size(380, 22)
        Me.empre.Name = "empre"
        Me.empre.AutoSize = True
        Me.empre.Text = "empre"
        '
        'cif_empre
        '
        Me.cif_empre.Location = New System.Drawing.Point(8, 48)
        Me.cif_empre.Size = New System.Drawing.Size(380, 22)
        Me.cif_empre.Name = "cif_empre"
        Me.cif_empre.AutoSize = True
        Me.cif_empre.Text = "cif_empre"
        '
        'tele_empre
        '
        Me.tele_empre.Location = New System.Drawing.Point(8, 76)
        Me.tele_empre.Size = New System.Drawing.Size(380, 22)
        Me.tele_empre.Name = "tele_empre"
        Me.tele_empre.AutoSize = True
        Me.tele_empre.Text = "tele_empre"
        '
        'direcc_empre
        '
        Me.direcc_empre.Location = New System.Drawing.Point(8, 104)
        Me.direcc_empre.Size = New System.Drawing.Size(380, 22)
        Me.direcc_empre.Name = "direcc_empre"
        Me.direcc_empre.AutoSize = True
        Me.direcc_empre.Text = "direcc_empre"
        '
        'nom_cli
        '
        Me.nom_cli.Location = New System.Drawing.Point(8, 132)
        Me.nom_cli.Size = New System.Drawing.Size(380, 22)
        Me.nom_cli.Name = "nom_cli"
        Me.nom_cli.AutoSize = True
        Me.nom_cli.Text = "nom_cli"
        '
        'cif_cli
        '
        Me.cif_cli.Location = New System.Drawing.Point(8, 160)
        Me.cif_cli.Size = New System.Drawing.Size(380, 22)
        Me.cif_cli.Name = "cif_cli"
        Me.cif_cli.AutoSize = True
        Me.cif_cli.Text = "cif_cli"
        '
        'tele_cli
        '
        Me.tele_cli.Location = New System.Drawing.Point(8, 188)
        Me.tele_cli.Size = New System.Drawing.Size(380, 22)
        Me.tele_cli.Name = "tele_cli"
        Me.tele_cli.AutoSize = True
        Me.tele_cli.Text = "tele_cli"
        '
        'direcc_cli
        '
        Me.direcc_cli.Location = New System.Drawing.Point(8, 216)
        Me.direcc_cli.Size = New System.Drawing.Size(380, 22)
        Me.direcc_cli.Name = "direcc_cli"
        Me.direcc_cli.AutoSize = True
        Me.direcc_cli.Text = "direcc_cli"
        '
        'fecha
        '
        Me.fecha.Location = New System.Drawing.Point(8, 244)
        Me.fecha.Size = New System.Drawing.Size(380, 22)
        Me.fecha.Name = "fecha"
        Me.fecha.AutoSize = True
        Me.fecha.Text = "fecha"
        '
        'n_fact
        '
        Me.n_fact.Location = New System.Drawing.Point(8, 272)
        Me.n_fact.Size = New System.Drawing.Size(380, 22)
        Me.n_fact.Name = "n_fact"
        Me.n_fact.AutoSize = True
        Me.n_fact.Text = "n_fact"
        '
        'loc
        '
        Me.loc.Location = New System.Drawing.Point(8, 300)
        Me.loc.Size = New System.Drawing.Size(380, 22)
        Me.loc.Name = "loc"
        Me.loc.AutoSize = True
        Me.loc.Text = "loc"
        '
        'sala
        '
        Me.sala.Location = New System.Drawing.Point(8, 328)
        Me.sala.Size = New System.Drawing.Size(380, 22)
        Me.sala.Name = "sala"
        Me.sala.AutoSize = True
        Me.sala.Text = "sala"
        '
        'n_comen
        '
        Me.n_comen.Location = New System.Drawing.Point(8, 356)
        Me.n_comen.Size = New System.Drawing.Size(380, 22)
        Me.n_comen.Name = "n_comen"
        Me.n_comen.AutoSize = True
        Me.n_comen.Text = "n_comen"
        '
        'prtDialog
        '
        Me.Controls.Add(Me.ToolStrip1)
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton1)
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.ToolStripMenuItem2)
        Me.ToolStripMenuItem2.DropDownItems.Add(Me.FuenteToolStripMenuItem)
        Me.ToolStripMenuItem2.DropDownItems.Add(Me.TamañoToolStripMenuItem)
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.ToolStripMenuItem1)
        Me.ToolStripMenuItem1.DropDownItems.Add(Me.ToolStripMenuItem12)
        Me.ToolStripMenuItem1.DropDownItems.Add(Me.ToolStripMenuItem13)
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.ToolStripMenuItem3)
        Me.ToolStripMenuItem3.DropDownItems.Add(Me.ToolStripMenuItem16)
        Me.ToolStripMenuItem3.DropDownItems.Add(Me.ToolStripMenuItem17)
        Me.ToolStripDropDownButton1.DropDownItems.Add(Me.ToolStripMenuItem4)
        Me.ToolStripMenuItem4.DropDownItems.Add(Me.ToolStripMenuItem20)
        Me.ToolStripMenuItem4.DropDownItems.Add(Me.ToolStripMenuItem21)
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton2)
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem2c)
        Me.ToolStripMenuItem2c.DropDownItems.Add(Me.ToolStripMenuItem30)
        Me.ToolStripMenuItem2c.DropDownItems.Add(Me.ToolStripMenuItem31)
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem1c)
        Me.ToolStripMenuItem1c.DropDownItems.Add(Me.ToolStripMenuItem33)
        Me.ToolStripMenuItem1c.DropDownItems.Add(Me.ToolStripMenuItem34)
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem3c)
        Me.ToolStripMenuItem3c.DropDownItems.Add(Me.ToolStripMenuItem36)
        Me.ToolStripMenuItem3c.DropDownItems.Add(Me.ToolStripMenuItem37)
        Me.ToolStripDropDownButton2.DropDownItems.Add(Me.ToolStripMenuItem4c)
        Me.ToolStripMenuItem4c.DropDownItems.Add(Me.ToolStripMenuItem39)
        Me.ToolStripMenuItem4c.DropDownItems.Add(Me.ToolStripMenuItem40)
        Me.ToolStrip1.Items.Add(Me.ToolStripDropDownButton3)
        Me.ToolStripDropDownButton3.DropDownItems.Add(Me.ToolStripMenuItem2f)
        Me.ToolStripMenuItem2f.DropDownItems.Add(Me.ToolStripMenuItem6)
        Me.ToolStripMenuItem2f.DropDownItems.Add(Me.ToolStripMenuItem7)
        Me.ToolStripDropDownButton3.DropDownItems.Add(Me.ToolStripMenuItem1f)
        Me.ToolStripMenuItem1f.DropDownItems.Add(Me.ToolStripMenuItem9)
        Me.ToolStripMenuItem1f.DropDownItems.Add(Me.ToolStripMenuItem10)
        Me.ToolStripDropDownButton3.DropDownItems.Add(Me.ToolStripMenuItem3f)
        Me.ToolStripMenuItem3f.DropDownItems.Add(Me.ToolStripMenuItem14)
        Me.ToolStripMenuItem3f.DropDownItems.Add(Me.ToolStripMenuItem15)
        Me.ToolStripDropDownButton3.DropDownItems.Add(Me.ToolStripMenuItem4f)
        Me.ToolStripMenuItem4f.DropDownItems.Add(Me.ToolStripMenuItem19)
        Me.ToolStripMenuItem4f.DropDownItems.Add(Me.ToolStripMenuItem22)
        Me.ToolStripDropDownButton3.DropDownItems.Add(Me.ToolStripMenuItem6f)
        Me.ToolStripMenuItem6f.DropDownItems.Add(Me.ToolStripMenuItem8)
        Me.ToolStripMenuItem6f.DropDownItems.Add(Me.ToolStripMenuItem11)
        Me.ToolStrip1.Items.Add(Me.ToolStripButton1)
        Me.ToolStrip1.Items.Add(Me.ToolStripButton4)
        Me.ToolStripButton4.DropDownItems.Add(Me.SeleccionarImpresoraDeFacturasToolStripMenuItem)
        Me.ToolStripButton4.DropDownItems.Add(Me.ImprimirPruebaToolStripMenuItem)
        Me.ToolStrip1.Items.Add(Me.ToolStripSplitButton1)
        Me.ToolStripSplitButton1.DropDownItems.Add(Me.CargarDiseñoDeTarjetaToolStripMenuItem)
        Me.CargarDiseñoDeTarjetaToolStripMenuItem.DropDownItems.Add(Me.CargarDiseñoToolStripMenuItem)
        Me.CargarDiseñoDeTarjetaToolStripMenuItem.DropDownItems.Add(Me.disenos)
        Me.CargarDiseñoDeTarjetaToolStripMenuItem.DropDownItems.Add(Me.CargarToolStripMenuItem)
        Me.ToolStripSplitButton1.DropDownItems.Add(Me.GuardarDiseñoDeTarjetaToolStripMenuItem)
        Me.ToolStripSplitButton1.DropDownItems.Add(Me.GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem)
        Me.GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem.DropDownItems.Add(Me.NuevoNombreToolStripMenuItem)
        Me.GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem.DropDownItems.Add(Me.N_N_DISE)
        Me.GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem.DropDownItems.Add(Me.GuardarToolStripMenuItem)
        Me.ToolStrip1.Items.Add(Me.ToolStripButton2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.StatusStrip1.Items.Add(Me.lblStatus)
        Me.StatusStrip1.Items.Add(Me.ToolStripStatusLabel1)
        Me.StatusStrip1.Items.Add(Me.impresora)
        Me.StatusStrip1.Items.Add(Me.ToolStripStatusLabel2)
        Me.StatusStrip1.Items.Add(Me.n_d)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Panel1.Controls.Add(Me.empre)
        Me.Panel1.Controls.Add(Me.cif_empre)
        Me.Panel1.Controls.Add(Me.tele_empre)
        Me.Panel1.Controls.Add(Me.direcc_empre)
        Me.Panel1.Controls.Add(Me.nom_cli)
        Me.Panel1.Controls.Add(Me.cif_cli)
        Me.Panel1.Controls.Add(Me.tele_cli)
        Me.Panel1.Controls.Add(Me.direcc_cli)
        Me.Panel1.Controls.Add(Me.fecha)
        Me.Panel1.Controls.Add(Me.n_fact)
        Me.Panel1.Controls.Add(Me.loc)
        Me.Panel1.Controls.Add(Me.sala)
        Me.Panel1.Controls.Add(Me.n_comen)
        '
        'dise_tarj
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(420, 170)
        Me.Name = "dise_tarj"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diseño de Factura"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Size = New System.Drawing.Size(600, 420)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(12, 90)
        Me.ClientSize = New System.Drawing.Size(640, 560)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FuenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TamañoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2c As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1c As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3c As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4c As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripDropDownButton3 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem2f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6f As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents SeleccionarImpresoraDeFacturasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirPruebaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents CargarDiseñoDeTarjetaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CargarDiseñoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents disenos As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents CargarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarDiseñoDeTarjetaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoNombreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents N_N_DISE As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GuardarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents impresora As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents n_d As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents empre As System.Windows.Forms.Label
    Friend WithEvents cif_empre As System.Windows.Forms.Label
    Friend WithEvents tele_empre As System.Windows.Forms.Label
    Friend WithEvents direcc_empre As System.Windows.Forms.Label
    Friend WithEvents nom_cli As System.Windows.Forms.Label
    Friend WithEvents cif_cli As System.Windows.Forms.Label
    Friend WithEvents tele_cli As System.Windows.Forms.Label
    Friend WithEvents direcc_cli As System.Windows.Forms.Label
    Friend WithEvents fecha As System.Windows.Forms.Label
    Friend WithEvents n_fact As System.Windows.Forms.Label
    Friend WithEvents loc As System.Windows.Forms.Label
    Friend WithEvents sala As System.Windows.Forms.Label
    Friend WithEvents n_comen As System.Windows.Forms.Label
    Friend WithEvents prtDialog As System.Windows.Forms.PrintDialog
End Class
