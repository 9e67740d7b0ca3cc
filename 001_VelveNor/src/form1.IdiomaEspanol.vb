' Sets the Spanish user-interface text for many of the program's windows from one public method
' added to the partial form1 class. idioma_1 walks a fixed run of With blocks, one per window
' object, and in each one writes literal strings into the Text of the window and its labels,
' buttons, check boxes, group boxes, tab pages and tool strip items. It reads nothing and returns
' nothing. The only shared state is the controls themselves, which keep the last value written
' until other code writes them again. A few assignments fill input boxes rather than captions, so
' the method belongs before the user starts typing in those windows.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing.Printing
Imports System.Globalization.CultureInfo

Partial Public Class form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies every string in one pass, with no parameters and no result, so calling it again just
    ''' rewrites the same texts. Each With block evaluates its target once and resolves the dotted
    ''' members against it. If a target or one of its members is Nothing, the exception ends the
    ''' method, and every block after that point keeps its previous text. With Option Strict Off, a
    ''' member that is looked up late on an Object-typed target fails only when its line runs, not
    ''' at compile time.
    ''' </summary>
    Public Sub idioma_1()

        ' No caption is assigned to this window itself, only to its controls, so its title bar
        ' keeps whatever text it already had when this runs.
        With acercade
            .Label1.Text = "Velnenix Control de Acceso y Presencia PRO 2"
            .Label2.Text = "Version GarriNo PRO 2:"
            .Label4.Text = "Version BD:"
            .Label8.Text = "Version BD:"
            .Label6.Text = "Todos los Derechos Registrados por VelneNix Biometria  ©  2014"
            .Button1.Text = "Cerrar"
        End With
        ' The leading spaces inside the caption string are kept verbatim and show as an indent in
        ' the title bar. Most captions below use five spaces, so a new window's caption should
        ' follow the same padding to stay consistent.
        With Actualizacion
            .Text = "     Actualización"
            .Label1.Text = "Detalles de la Actualizacion disponible:"
            .Label2.Text = "Software:"
            .Label3.Text = "Versión:"
            .Label4.Text = "Fecha de Actualización:"
            .Label5.Text = "Mejoras de la Versión:"
            .Label6.Text = "Le recordamos que si usted no tiene contratada la Asistencia Tecnica y Actualizaciones Online, no debe actualizar su software."
            .Button1.Text = "Descargar Actualización y Actualizar"
            .Button2.Text = "Cancelar"
            ' vbCrLf splits this text into two lines. Label7 needs height for two rows of text, or
            ' the second row is clipped unless the label sizes itself.
            .Label7.Text = "Descargando, espere por favor" & vbCrLf & "Puede tardar varios minutos ..."
        End With
        ' Only captions are set here. The two buttons get the same Guardar/Cerrar pair used by
        ' most data-entry windows in this method.
        With Alta_maquina
            .Text = "     Alta Maquina"
            .Label2.Text = "Codigo Maquina"
            .Label5.Text = "Tipo"
            .Label3.Text = "Descripcion Maquina"
            .Label4.Text = "Usuarios que la pueden usar simultaneamente"
            .Button1.Text = "Guardar"
            .Button2.Text = "Cerrar"
        End With
        ' The captions Precio sin Impuestos and Precio con Impuestos are each written to two
        ' different labels: Label9 and Label7 get the first, Label10 and Label6 the second. A
        ' wording change to one of them has to be repeated on its twin.
        With alta_Oferta
            .Text = "     Ofertas"
            .Label8.Text = "Familias"
            .Label1.Text = "Articulo"
            .Label4.Text = "Precio Tarifa 1"
            .Label9.Text = "Precio sin Impuestos"
            .Label10.Text = "Precio con Impuestos"
            .Label5.Text = "Precio Oferta"
            .Label7.Text = "Precio sin Impuestos"
            .Label6.Text = "Precio con Impuestos"
            .Label11.Text = "Tipo de Impuesto"
            .Button4.Text = "Buscar por Codigo de Barras"
            .Label2.Text = "Desde el dia"
            .Label3.Text = "Hasta el dia"
            .Button1.Text = "Añadir Oferta"
            .Button3.Text = "Buscar Ofertas entre esas Fechas"
            .Button2.Text = "Cerrar"
        End With
        ' This caption starts with four spaces where most others use five, so its title sits one
        ' character further left than its neighbours.
        With Alta_tipo_de_codigo_de_Acceso_temporal
            .Text = "    Nuevo tipo de codigo de acceso temporal"
            .Label2.Text = "Codigo Tipo"
            .Label3.Text = "Descripción Tipo"
            .Label1.Text = "Tipo de Limitación"
            .Label4.Text = "Valor de Limitación"
            .Label5.Text = "Valor de Limitación Adicional Dias"
            .Label7.Text = "Precio"
            .GroupBox1.Text = "Acceso a:"
            .Label10.Text = "Puerta:"
            .Button3.Text = "Calendarios"
            .Label11.Text = "Calendario / Horario"
            .Label31.Text = "Codigo"
            .Label32.Text = "Nombre"
            .Button1.Text = "Guardar"
            .Button2.Text = "Cerrar"
        End With
        ' Same caption layout as Alta_maquina above, with Label4 naming the booking length in
        ' minutes. Only the caption is set, not any value.
        With alta_tipo_maquina
            .Text = "     Alta tipo maquina"
            .Label2.Text = "Codigo Tipo"
            .Label3.Text = "Descripción tipo"
            .Label4.Text = "Minutos duración de las reservas"
            .Button1.Text = "Guardar"
            .Button2.Text = "Cerrar"
        End With
        ' The largest article-editing block. It sets captions on labels, buttons, check boxes,
        ' radio-style unit controls and the six pages of the Precio tab control.
        With altaarticulo
            .Text = "     Nuevo Articulo"
            .Label2.Text = "Codigo Interno"
            .Label3.Text = "Referencia"
            .Label6.Text = "Fabricante"
            .Label4.Text = "Descripción"
            .Label71.Text = "Codigo de Barras"
            .Label11.Text = "Tipo de Impuesto"
            .Label31.Text = "Familia"
            .Button1.Text = "Seleccionar Imagen"
            ' Button6 through Button15, ten buttons in all, receive the same text, so the text
            ' alone does not tell which one a click came from.
            .Button6.Text = "Seleccionar"
            .Button7.Text = "Seleccionar"
            .Button8.Text = "Seleccionar"
            .Button9.Text = "Seleccionar"
            .Button10.Text = "Seleccionar"
            .Button11.Text = "Seleccionar"
            .Button12.Text = "Seleccionar"
            .Button13.Text = "Seleccionar"
            .Button14.Text = "Seleccionar"
            .Button15.Text = "Seleccionar"
            .Label5.Text = "Ruta Imagen:"
            .CheckBox1.Text = "Activo"
            ' Precio is indexed by position, 0 to 5, so the tab control must hold at least six
            ' pages. An index past the last page throws ArgumentOutOfRangeException, which stops
            ' the method here and leaves every later window untranslated. Reordering the pages
            ' changes which caption each one receives.
            .Precio.TabPages(0).Text = "Precio"
            .Precio.TabPages(1).Text = "Combina con ..."
            .Precio.TabPages(2).Text = "Chupito"
            .Precio.TabPages(3).Text = "Copa"
            .Precio.TabPages(4).Text = "Ingrediente / Medidas"
            .Precio.TabPages(5).Text = "Datos Carta Virtual"

            .Button2.Text = "Guardar"
            .Button4.Text = "Cerrar"
            .Label8.Text = "Tarifa"
            .Label9.Text = "Precio sin Impuestos"
            .Label10.Text = "Precio con Impuestos"
            .CheckBox2.Text = "Se Combina y estos son los precios de la combinacion + Precio de Ingrediente"
            .Label32.Text = "Posición"
            .Label30.Text = "Ingrediente"
            .Label29.Text = "Cant."

            ' Label51, Label53 and Label52 repeat the captions of Label32, Label30 and Label29,
            ' giving a second Posición/Ingrediente/Cant. header.
            .Label51.Text = "Posición"
            .Label53.Text = "Ingrediente"
            .Label52.Text = "Cant."
            .Button5.Text = "Demo Posición"
            .Label73.Text = "Se sumará el Precio del Ingrediente"
            .Label27.Text = "Ingrediente:"
            .Label26.Text = "Descuento de stock del Ingrediente por venta:"
            .Label7.Text = "Medidas:"
            ' The three measure controls are captioned to match their own names: units, litres and
            ' kilograms.
            .Unidades.Text = "Unidades"
            .ltr.Text = "Litros"
            .Kg.Text = "Kilogramos"
            .Label77.Text = "No Usar, Automatizado: Se Creara Automaticamente."
            .Button3.Text = "Crear Nuevo Ingrediente"
            .Label74.Text = "Descripcion en Carta Virtual"
            .mostrar_carta.Text = "Mostrar en Carta Virtual"
            .Label75.Text = "Ruta Imagen:"
            .Label76.Text = "Max. 800 Caracteres"
            .Button16.Text = "Seleccionar Imagen"
        End With
        ' Besides the caption text, this block also sets the labels for user name, password and
        ' repeated password (Label7 to Label9). It fills no input box, so any typed values survive
        ' a repeat call.
        With altacama
            .Text = "     Nuevo Vendedor"
            .Label1.Text = "Codigo"
            .Label2.Text = "Nombre"
            .Label3.Text = "Apellidos"
            .Label4.Text = "Telefono"
            .Label5.Text = "Fecha alta"
            .Label6.Text = "Email"
            .Label10.Text = "Ruta Imagen:"
            .Button3.Text = "Seleccionar Fotografia"
            .GroupBox1.Text = "Identificación"
            .Label7.Text = "Usuario"
            .Label8.Text = "Password"
            .Label9.Text = "Repetir Password"
            .Label12.Text = "Nº Tarjeta"
            .CheckBox1.Text = "Activo"
            .CheckBox2.Text = "Es encargado"
            .CheckBox3.Text = "Acceso a Gestión"
            .Button1.Text = "Guardar"
            .Button2.Text = "Cerrar"
        End With
        ' Label12 shows a pattern of letters, and Label14, Label15 and Label16 explain the letters
        ' D, C and P. Editing the pattern text means keeping this legend in step.
        With altafamilia
            .Text = "     Nueva Familia"
            .Label2.Text = "Codigo Interno"
            .Label3.Text = "Referencia"
            .Label4.Text = "Descripción"
            .Label6.Text = "Página"
            .Label7.Text = "Posición"
            .mostrar_carta.Text = "Mostrar en Carta Virtual"
            .Label12.Text = "Codigo de Barras Especial (CCCCCC):"
            .Label14.Text = "D = Digito Especial Familia"
            .Label15.Text = "C = Codigo Barras Especial"
            .Label16.Text = "P = Precio Compra (dos decimales)"
            .Label10.Text = "Grupo de Familias"
            .cobro_unico.Text = "Cobro unico"
            .GroupBox1.Text = "Detalles del cobro unico"
            .Label11.Text = "Tipo de Impuesto"
            .Label9.Text = "Precio sin Impuestos"
            .Label8.Text = "Precio con Impuestos"
            .Button3.Text = "Seleccionar Posición"
            .Label5.Text = "Ruta Imagen:"
            .Button1.Text = "Seleccionar Imagen"
            .Button2.Text = "Guardar"
            .Button3.Text = "Cancelar"
        End With
        ' The block sets captions for stock and minimum-stock fields and for the Avisar check box,
        ' without setting their values.
        With altaingredientes
            .Text = "     Nuevo Ingrediente"
            .Label2.Text = "Codigo Interno"
            .Label3.Text = "Referencia"
            .Label4.Text = "Descripción"
            .Label11.Text = "Tipo de Impuesto"
            .CheckBox1.Text = "Activo"
            .Label8.Text = "Tarifa"
            .Label9.Text = "Precio sin Impuestos"
            .Label10.Text = "Precio con Impuestos"
            .Label31.Text = "Local"
            .Label6.Text = "Stock"
            .Label7.Text = "Stock Minimo"
            ' The string is built from two literals around vbCrLf, which gives a two-line label
            ' whose first line ends in a trailing space.
            .Label21.Text = "El precio del Ingrediente unicamente " & vbCrLf & "se suma en articulos combinados."
            .Label5.Text = "Ruta Imagen"
            .avisar.Text = "Avisar"
            .Button1.Text = "Seleccionar Imagen"
            .Button2.Text = "Guardar"
            .Button4.Text = "Cerrar"

        End With

        ' The (*) marks on several captions are explained by Label61 near the end of the block.
        ' The asterisk is only text, so adding or removing it changes nothing about which fields
        ' are checked.
        With altausuario
            .Text = "     Nuevo Usuario"
            .Label1.Text = "ID / Codigo"
            .Label17.Text = "Nº Socio"
            .Label2.Text = "Nombre (*)"
            .Label3.Text = "Apellidos (*)"
            .Label4.Text = "Telefono"
            .Label5.Text = "Fecha alta"
            .Button6.Text = "<- Buscar"
            .Label22.Text = "Valido Hasta (*)"
            .Button5.Text = "<- Buscar"
            .Label6.Text = "Email"
            .Label7.Text = "Año Nacimiento"
            .Label26.Text = "DNI / CIF"
            .Label18.Text = "Dirección"
            .Label19.Text = "Población"
            .Label8.Text = "Cargo"
            .Label9.Text = "Info Extra"
            .Label68.Text = "Descripción del Banco"
            .Label69.Text = "Entidad"
            .Label70.Text = "Oficina"
            .Label71.Text = "DC"
            .Label72.Text = "Nº de Cuenta"
            .Label25.Text = "Nº de Cuenta"
            .Label10.Text = "Departamento (*)"
            .Label11.Text = "Sección (*)"
            .Label20.Text = "Codigo Calendario (*)"
            .Label28.Text = "Nombre"
            .Label30.Text = "Año"
            .Label16.Text = "Nº Tarjeta"
            .Label24.Text = "Nº Tarjeta Adicional"
            .Label63.Text = "Precio H. Normal"
            .Label62.Text = "Precio H. Extra"
            .Label23.Text = "Nº dias fuera de Fecha"
            ' Label67 and Label64 both say that 0 means unlimited, and they are set right after
            ' the two maximum-access captions Label65 and Label66. Each caption only describes the
            ' value to the user.
            .Label65.Text = "Maximos accesos diarios"
            .Label66.Text = "Maximos accesos mensuales"
            .Label67.Text = "0 = Ilimitado"
            .Label64.Text = "0 = Ilimitado"
            .CheckBox1.Text = "Activo"
            .administrador.Text = "Administrador"
            ' There are two HEX buttons, matching the two card-number captions Label16 and
            ' Label24.
            .Button7.Text = "Convertir a HEX"
            .Button8.Text = "Convertir a HEX"
            .CheckBox2.Text = "Este Usuario Tiene problemas con la huella ó usa password"
            .Label14.Text = "Password numerico"
            .Label15.Text = "Tepetir password numerico"
            ' GroupBox1 frames fifteen door controls, az1 to az15, whose captions run Puerta 1 to
            ' Puerta 15 in step with their numeric suffix.
            .GroupBox1.Text = "Acceso a Puertas"
            .az1.Text = "Puerta 1"
            .az2.Text = "Puerta 2"
            .az3.Text = "Puerta 3"
            .az4.Text = "Puerta 4"
            .az5.Text = "Puerta 5"
            .az6.Text = "Puerta 6"
            .az7.Text = "Puerta 7"
            .az8.Text = "Puerta 8"
            .az9.Text = "Puerta 9"
            .az10.Text = "Puerta 10"
            .az11.Text = "Puerta 11"
            .az12.Text = "Puerta 12"
            .az13.Text = "Puerta 13"
            .az14.Text = "Puerta 14"
            .az15.Text = "Puerta 15"
            ' The Código labels are Label31, 34, 36 and so on to 60, and the Nombre labels are
            ' Label32, 33, 35 and so on to 59. The label numbers do not follow door order, so a
            ' change for one door has to find the control on the form rather than count through
            ' this list.
            .Label31.Text = "Código"
            .Label34.Text = "Código"
            .Label36.Text = "Código"
            .Label38.Text = "Código"
            .Label40.Text = "Código"
            .Label42.Text = "Código"
            .Label44.Text = "Código"
            .Label46.Text = "Código"
            .Label48.Text = "Código"
            .Label50.Text = "Código"
            .Label52.Text = "Código"
            .Label54.Text = "Código"
            .Label56.Text = "Código"
            .Label58.Text = "Código"
            .Label60.Text = "Código"
            .Label32.Text = "Nombre"
            .Label33.Text = "Nombre"
            .Label35.Text = "Nombre"
            .Label37.Text = "Nombre"
            .Label39.Text = "Nombre"
            .Label41.Text = "Nombre"
            .Label43.Text = "Nombre"
            .Label45.Text = "Nombre"
            .Label47.Text = "Nombre"
            .Label49.Text = "Nombre"
            .Label51.Text = "Nombre"
            .Label53.Text = "Nombre"
            .Label55.Text = "Nombre"
            .Label57.Text = "Nombre"
            .Label59.Text = "Nombre"

            .Label20.Text = "Ruta Imagen"
            .GroupBox3.Text = "Fidelización"
            .Label27.Text = "Tipo Usuario"
            .Button2.Text = "Guardar Usuario"
            .Button1.Text = "Tomar Huella Dactilar"
            .dd.Text = "Imprimir Tarjeta"
            .Button12.Text = "Seleccionar Fotografia"
            .Button3.Text = "Cerrar"
            .Label61.Text = "(*) = Campos Obligatorios"
            ' Label13 only states the fingerprint rule to the user. Setting this text does not
            ' block saving.
            .Label13.Text = "No se podra guardar hasta haber tomado la huella del usuario o cancelado su operación."

        End With
        ' Only the prefixes of the two status-strip labels are set, and both end with a colon. Any
        ' figure shown after them has to be written into the same Text, which replaces this
        ' prefix.
        With analisis_Saldos
            .Text = "     Analisis de Saldos - Recargas - Consumos"
            .Button1.Text = "Buscar"
            .Button3.Text = "Cerrar"
            .ToolStripStatusLabel1.Text = "Numero de Usuarios:"
            .ToolStripStatusLabel2.Text = "Importe Recargado:"

        End With
        ' The form caption and Label1 receive the same wording.
        With anot_ini
            .Text = "     Anotación Inicial de Caja"
            .Label1.Text = "Anotación Inicial de Caja"
            .Button1.Text = "Aceptar"
        End With
        With añadir_saldo_caja
            .Text = "     Añadir Saldo de Caja"
            .Label1.Text = "Saldo Actual:"
            .Label2.Text = "Saldo a Añadir:"
            .Label3.Text = "Concepto:"
            ' This caption only asks for digits. It does not restrict what the text box accepts.
            .Label4.Text = "(SOLO NUMEROS)"
            ' This writes the content of an input box, not a caption. It prefills the concept
            ' field with a default the user may overwrite, and calling idioma_1 after the user has
            ' typed here replaces their entry.
            .TextBox3.Text = "Monedas"
            .Button1.Text = "Añadir"
            .Button2.Text = "Cancelar"
        End With
        ' All captions for the barcode stock-entry window are set here in one go.
        With Añadir_Stock_cb
            .Text = "     Añadir Stock con codigo de barras"
            .Label3.Text = "Almacen local:"
            .Label1.Text = "Cantidad"
            .Label2.Text = "Pase los codigos de barras de los articulos"
            .Button4.Text = "Borrar"
            .Button2.Text = "Insertar"
            ' The warning text is always assigned here, whether or not its condition holds.
            ' Whether it appears depends on the label's visibility, not on this line.
            .Label4.Text = "¡¡ ATENCIÓN !! ARTICULO SIN INGREDIENTE NO SE SUMO AL STOCK NADA"
            .Button3.Text = "Limpiar"
            .Button1.Text = "Fin de Articulos"
        End With
        ' This search offers four modes, including Tarjeta, while busqu_cli below offers three.
        ' The two windows reuse the same RadioButton names for different sets of options.
        With Apuntase_a_curso
            .Text = "     Apuntarse a Curso ó Comprar Abono"
            .Label11.Text = "Código"
            .Label3.Text = "Nombre"
            .Label4.Text = "Apellidos"
            .Label5.Text = "Telefono"
            .Label12.Text = "Buscar por:"
            .RadioButton1.Text = "Nombre o Apellido"
            .RadioButton2.Text = "Codigo"
            .RadioButton3.Text = "Tarjeta"
            .RadioButton4.Text = "DNI / CIF / NIF"
            .Button4.Text = "Buscar Cliente"
            .Label8.Text = "Curso"
            .Label6.Text = "Dias"
            .Label2.Text = "Desde dia"
            .Label1.Text = "Hasta dia"
            .Label10.Text = "Precio"
            ' RENOVAR and PAGADO are controls with upper-case names whose captions are the same
            ' words in normal case.
            .RENOVAR.Text = "Renovar"
            .PAGADO.Text = "Pagado"
            .GroupBox1.Text = "Activa Permiso Automaticamente a:"
            .Label7.Text = "Puerta:"
            .Label14.Text = "Codigo Calendario / Horario:"
            .Button3.Text = "Crear Nuevo Tipo de Curso"
            .Button1.Text = "Apuntar a Curso y Cobrar"
            .Button2.Text = "Cerrar"
        End With
        ' Only captions are set for the filters and buttons of this report window.
        With art_vend
            .Text = "     Informe de Articulos vendidos"
            .Label4.Text = "Local"
            .Label2.Text = "Desde dia"
            .Label3.Text = "Hasta dia"
            .Label5.Text = "TPV"
            .Button1.Text = "Buscar"
            .Button3.Text = "Cerrar"
            .Button5.Text = "Exportar a Excel"
            .Button4.Text = "Imprimir"
        End With
        ' Two radio buttons pick whether the search text is matched as description or maker, and
        ' Label2 names both options.
        With BUSC_ART
            .Text = "     Buscar Articulo"
            .Label2.Text = "Descripción / Fabricante del Articulo"
            .Label1.Text = "Cantidad"
            .RadioButton1.Text = "Descripción"
            .RadioButton2.Text = "Fabricante"
            .Button3.Text = "Buscar"
            .Button4.Text = "Borrar"
            .Label3.Text = "Articulo seleccionado:"
            .Button2.Text = "Insertar"
            .Button1.Text = "Cerrar"
        End With
        ' RadioButton3 here carries the DNI/CIF/NIF option, which is RadioButton4 in
        ' Apuntase_a_curso. Code that checks these buttons by name must not assume the two windows
        ' share an order.
        With busqu_cli
            .Text = "     Buscar Usuario"
            .Label11.Text = "Codigo"
            .Label3.Text = "Nombre"
            .Label4.Text = "Apellidos"
            .Label5.Text = "Telefono"
            .Label12.Text = "Buscar por:"
            .RadioButton1.Text = "Nombre o Apellido"
            .RadioButton2.Text = "Codigo"
            .RadioButton3.Text = "DNI / CIF / NIF"
            .Button4.Text = "Buscar Cliente"
            .Button1.Text = "Aceptar"
            .Button2.Text = "Cerrar"
        End With
        With Calendario_Laboral      ' Nuevo Calendario permisos
            ' This caption uses four leading spaces, one fewer than most windows in this method.
            .Text = "    Calendario Laboral / Acceso"
            .Label11.Text = "Codigo Calendario"
            .Label1.Text = "Año"
            .Label10.Text = "Nombre Calendario"
            .Button14.Text = "Imprimir Calendario"
            .Button11.Text = "Guardar"
            .Button13.Text = "Guardar como nuevo Calendario"
            .Label15.Text = "Seleccionado:"
            .Button12.Text = "Cerrar"
        End With
        ' Each group box has its own Codigo/Repetir Codigo pair and its own Guardar button. The
        ' numbering runs Label1 then Label2 in the first group but Label4 then Label3 in the
        ' second.
        With codadminusu
            .Text = "     Establecer codigo de Administrador y Usuario"
            .GroupBox1.Text = "Codigo de Administrador"
            .Label1.Text = "Codigo"
            .Label2.Text = "Repetir Codigo"
            .Button1.Text = "Guardar"
            .GroupBox2.Text = "Codigo de Usuario"
            .Label4.Text = "Codigo"
            .Label3.Text = "Repetir Codigo"
            .Button2.Text = "Guardar"
            .Button3.Text = "Cerrar"
        End With
        ' No window caption is set for this small balance window, only its labels and button.
        With comsal
            .Label1.Text = "Ver Saldo"
            .Label3.Text = "Saldo Actual:"
            .Button1.Text = "Aceptar"
        End With
        With configsalas
            .Text = "     Configuración de Pabellones"
            .Label1.Text = "Codigo Pabellón"
            ' The limit of nine is only a caption here. Nothing in this method enforces it.
            .Label5.Text = "Maximo 9 Pabellones"
            .Label2.Text = "Descripción Pabellón"
            .Button1.Text = "Añadir"
            .Label4.Text = "Codigo Pabellón"
            .Label3.Text = "Descripción Pabellones"
            .guardep.Text = "Modificar Pabellón"
            .Button2.Text = "Cerrar"
        End With
        With Configuracion
            .Text = "     Configuración"
            ' Four tab pages are addressed by index 0 to 3. The same out-of-range rule as the
            ' article tab control applies, and the captions follow the pages' order in the
            ' collection.
            .TabControl1.TabPages(0).Text = "Funcionalidad"
            .TabControl1.TabPages(1).Text = "Ajustes"
            .TabControl1.TabPages(2).Text = "Monitorización"
            .TabControl1.TabPages(3).Text = "Kiosko"
            .CheckBox5.Text = "Controlar Terminales"
            .CheckBox8.Text = "Usar apertura de puertas"
            .CheckBox4.Text = "Usar venta y gestión deportiva"
            .Label8.Text = "Comando"
            ' resp shows the initial no-data text. Writing it again through idioma_1 clears any
            ' response already displayed.
            .resp.Text = "Sin datos"
            .Button6.Text = "Enviar"
            .Button2.Text = "Cerrar"
            .CheckBox6.Text = "No se usa huella dactilar en altas"
            .Check1.Text = "Convertir siempre Nº de Tarjeta a Hex. en Altas"
            .CheckBox7.Text = "Convertir siempre Nº de Tarjeta a Hex. en Listados"
            ' Every caption ending in (*) is tied to the note written into Label11 below.
            .CheckBox1.Text = "Anti PassBack Activado (*)"
            .CheckBox2.Text = "Usar sistema de calendario laboral ( recomendado )"
            .CheckBox9.Text = "Mostrar 'Llega tarde' o 'Entra pronto' en vez de la Hora al Fichar (*)"
            .Label2.Text = "Segundos a mostrar Mensajes en los terminales (*)"
            .Label3.Text = "Segundos Timeout en los terminales (*)"
            .Label4.Text = "Aforo máximo en la instalación (*)"
            .CheckBox10.Text = "Mostrar ultimos registros al iniciar GarriNo PRO 2 (*)"
            .CheckBox17.Text = "Mostrar Hora en los Terminales (*)"
            .CheckBox18.Text = "Actualizar la Base de datos de huellas Automaticamente cada 5 min (*)"
            .Label11.Text = "(*) Activar solo en version GarriNo PRO 2 Server"
            .Button2.Text = "Cerrar"
            .Label5.Text = "0 = Ilimitado"
            ' Button1, Button3 and Button4 all read Establecer, so only their position next to the
            ' matching field tells the user which one each button applies.
            .Button1.Text = "Establecer"
            .Button3.Text = "Establecer"
            .Button4.Text = "Establecer"
            .CheckBox3.Text = "Monitorizar Horas de Salida de Empleados"
            .Label1.Text = "Minutos para generar Alarma"
            .Label6.Text = "Minutos para realizar accion 1"
            .CheckBox11.Text = "Avisar enviando un email a:"
            ' The caption keeps its trailing space, as does CheckBox15's. The text reads as if it
            ' continues into an adjacent control.
            .CheckBox12.Text = "Realizar Fichaje Automatico de Salida con "
            .Button5.Text = "Establecer"
            .CheckBox13.Text = "Insertar Tabla de eventos de Fichajes"
            ' The second action block repeats the first one's captions on other controls:
            ' CheckBox16, 15 and 14 with Button10, against CheckBox11, 12 and 13 with Button5. The
            ' check boxes are numbered in reverse order between the two blocks.
            .Label7.Text = "Minutos para realizar accion 2"
            .CheckBox16.Text = "Avisar enviando un email a:"
            .CheckBox15.Text = "Realizar Fichaje Automatico de Salida con "
            .Button10.Text = "Establecer"
            .CheckBox14.Text = "Insertar Tabla de eventos de Fichajes"
            .Button7.Text = "Iniciar Kiosko"
            .Label9.Text = "Accesos Maximos diarios para altas desde Kiosko"
            .Label10.Text = "Accesos Maximos Mensuales para altas desde Kiosko"
            .Button8.Text = "Establecer"
            .Button13.Text = "Establecer"
            .Button9.Text = "Iniciar Ventana Reservas"
        End With

        ' Only captions are set here. The server, port, user and password inputs keep their
        ' contents.
        With configuracion_correo
            .Text = "     Configuración correo"
            .Label1.Text = "Servidor smpt"
            .Label2.Text = "Puerto salida"
            .CheckBox1.Text = "Necesita Usuario y Password"
            .Label3.Text = "Usuario"
            .Label4.Text = "Password"
            .Button1.Text = "Guardar cambios"
            .Button2.Text = "Cerrar"
        End With
        ' The add group (Label5, Label8, Label2, CheckBox2, Button3) and the modify group (Label4,
        ' Label9, Label3, CheckBox3, guardep) get matching captions. Wording changes have to be
        ' made in both.
        With confiterminal
            .Text = "     Configuración de Terminales"
            .Label5.Text = "Codigo Terminal"
            .Button4.Text = "SLK - Localizador de Terminales"
            .CheckBox2.Text = "Obligatorio Tarjeta + Password"
            .Label8.Text = "Terminal"
            ' The license message is always written here. When it appears depends on the label's
            ' visibility elsewhere.
            .Label7.Text = "No se permiten mas terminales con la actual licencia."
            .Label2.Text = "Descripción del Terminal"
            .Button3.Text = "Añadir"
            .Button1.Text = "Tipo de Terminales"
            .Label4.Text = "Codigo Terminal"
            .Label9.Text = "Terminal"
            .Label3.Text = "Descripción del Terminal"
            .CheckBox3.Text = "Obligatorio Tarjeta + Password"
            .guardep.Text = "Modificar Terminal"
            .Button2.Text = "Cerrar"
            .GroupBox1.Text = "Ajuste de Tarjeta en datos de usuario"
            .CheckBox5.Text = "Limitar Longitud Número Tarjeta"
            .Label10.Text = "Max. Longitud"
            .Button5.Text = "Memorizar"
        End With
        With cons_stock
            .Text = "     Consulta de Stock"
            .Button22.Text = "Buscar"
            .Button2.Text = "Imprimir"
            .Button4.Text = "Cerrar"
        End With
        ' This caption has four leading spaces, like the calendar window's.
        With consola
            .Text = "    Consola de Control Interno de Velnenix"
            .Button1.Text = "Enviar"
            .Button2.Text = "Cerrar"
        End With
        ' Fifteen door rows are set here, one each for the Acceso labels, usu status labels, ap
        ' buttons and blq buttons. The window itself gets no caption.
        With ventcontrol
            ' The Acceso labels are listed in no numeric order: Label25, 30, 28 and so on down to
            ' Label11, fifteen in all. A per-door edit has to identify the label on the form.
            .Label25.Text = "Acceso:"
            .Label30.Text = "Acceso:"
            .Label28.Text = "Acceso:"
            .Label26.Text = "Acceso:"
            .Label23.Text = "Acceso:"
            .Label15.Text = "Acceso:"
            .Label20.Text = "Acceso:"
            .Label18.Text = "Acceso:"
            .Label16.Text = "Acceso:"
            .Label13.Text = "Acceso:"
            .Label1.Text = "Acceso:"
            .Label2.Text = "Acceso:"
            .Label3.Text = "Acceso:"
            .Label4.Text = "Acceso:"
            .Label11.Text = "Acceso:"
            ' Every usu label is reset to Inactiva. Calling idioma_1 while this window shows live
            ' door states overwrites them until something updates them again.
            .usu1.Text = "Inactiva"
            .usu2.Text = "Inactiva"
            .usu3.Text = "Inactiva"
            .usu4.Text = "Inactiva"
            .usu5.Text = "Inactiva"
            .usu6.Text = "Inactiva"
            .usu7.Text = "Inactiva"
            .usu8.Text = "Inactiva"
            .usu9.Text = "Inactiva"
            .usu10.Text = "Inactiva"
            .usu11.Text = "Inactiva"
            .usu12.Text = "Inactiva"
            .usu13.Text = "Inactiva"
            .usu14.Text = "Inactiva"
            .usu15.Text = "Inactiva"
            .GroupBox5.Text = "Controles Manuales de Puertas"
            .GroupBox4.Text = "Controles Manuales de Puertas"
            .ghutr.Text = "Controles Manuales de Puertas"
            .GroupBox3.Text = "Estados"
            .GroupBox2.Text = "Controles"
            .ap1.Text = "Abrir Puerta"
            .ap2.Text = "Abrir Puerta"
            .ap3.Text = "Abrir Puerta"
            .ap4.Text = "Abrir Puerta"
            .ap5.Text = "Abrir Puerta"
            .ap6.Text = "Abrir Puerta"
            .ap7.Text = "Abrir Puerta"
            .ap8.Text = "Abrir Puerta"
            .ap9.Text = "Abrir Puerta"
            .ap10.Text = "Abrir Puerta"
            .ap11.Text = "Abrir Puerta"
            .ap12.Text = "Abrir Puerta"
            .ap13.Text = "Abrir Puerta"
            .ap14.Text = "Abrir Puerta"
            .ap15.Text = "Abrir Puerta"
            .blq1.Text = "Bloquear Puerta"
            .blq2.Text = "Bloquear Puerta"
            .blq3.Text = "Bloquear Puerta"
            .blq4.Text = "Bloquear Puerta"
            .blq5.Text = "Bloquear Puerta"
            .blq6.Text = "Bloquear Puerta"
            .blq7.Text = "Bloquear Puerta"
            .blq8.Text = "Bloquear Puerta"
            .blq9.Text = "Bloquear Puerta"
            .blq10.Text = "Bloquear Puerta"
            .blq11.Text = "Bloquear Puerta"
            .blq12.Text = "Bloquear Puerta"
            .blq13.Text = "Bloquear Puerta"
            .blq14.Text = "Bloquear Puerta"
            .blq15.Text = "Bloquear Puerta"
            ' Label6 to Label9 form a four-entry legend of door states that appears beside the
            ' coloured indicators.
            .Label6.Text = "Apertura Biometrica y Manual (Normal)"
            .Label7.Text = "Puerta actualmente abierta"
            .Label8.Text = "Solo apertura Manual (Bloqueada)"
            .Label9.Text = "Solo apertura Biometrica  (Max. Seguridad)"
            .Label5.Text = "Codigo de Usuario"
            .CheckBox1.Text = "Recordar"
            .Button2.Text = "Desbloquear"
            .Button4.Text = "Cerrar"

        End With
        With copia
            .Text = "     Copia de Seguridad"
            .Label1.Text = "Ruta  de la copia de seguridad:"
            ' Visual Basic strings do not treat backslash as an escape, so the example path
            ' appears exactly as written, with no doubled separators.
            .Label2.Text = "Ejemplo: C:\copias\copia_actual.sql   ( sin espacios )"
            .Label4.Text = "Ruta  del directorio ( Solo si se usan Huellas )"
            .Label3.Text = "Ejemplo: C:\copias\"
            .Button4.Text = "Explorar"
            .Button5.Text = "Explorar"
            .Button1.Text = "Crear Copia de Seguridad"
            .Button3.Text = "Restaurar Copia de Seguridad"
            .Button2.Text = "Cerrar"
        End With
        With COPIA_SEGURIDAD
            .Text = "     Carga de datos desde el Servidor Principal / Copia de Seguridad"
            .Label1.Text = "GarriNo PRO 2  recomienda cargar los datos del servidor principal."
            .Button1.Text = "Si"
            .Button2.Text = "No"
            .Label5.Text = "Proceso Finalizado"
            .Button3.Text = "Cerrar"
            ' Inside a Visual Basic string, a pair of quote characters stands for one literal
            ' quote, so this label shows the text followed by a single quotation mark.
            .Label4.Text = "Creando Tabla:"""
        End With
        With correo
            .Text = "     Enviar emails"
            .Label4.Text = "Se enviará desde @:"
            .Label5.Text = "De:"
            .Label1.Text = "Asunto:"
            ' Label2 names a hidden-copy address list, while Label6 and Label7 name separate CC
            ' and CCO fields. Button4, Button5 and Button6 all read the same text, one for each
            ' list.
            .Label2.Text = "Direccion(es) Correo (CCO):"
            .Label6.Text = "Correo (CC)"
            .Label7.Text = "Correo (CCO)"
            .btnAgregar.Text = "Agregar Adjunto"
            .btnEliminar.Text = "Eliminar Adjunto"
            .Label3.Text = "Mensaje:"
            .chkHtmlFormat.Text = "Formato HTML"
            .btnEnviar.Text = "Enviar"
            .Button1.Text = "Cerrar"
            .Label8.Text = "En espera ..."
            .Button2.Text = "Definir origen"
            .Button3.Text = "Guardar cambios"
            .Button8.Text = "Configuración"
            .Button7.Text = "Ver usuarios"
            .Button4.Text = "Añadir desde usuarios"
            .Button5.Text = "Añadir desde usuarios"
            .Button6.Text = "Añadir desde usuarios"
            .Button9.Text = "Enviar a todos los usuarios"
        End With
        ' Captions for the pass-type list, limits, price, quantity and door access are set here.
        ' Button1 and Button2 move the selection up and down.
        With Crear_codigos_de_acceso_temporal
            .Text = "     Crear códigos de Acceso Temporal"
            .Label5.Text = "Seleccione Tipo de Pase con Codigo Temporal"
            .Button1.Text = "Subir"
            .Button2.Text = "Bajar"
            .Label2.Text = "Codigo Tipo"
            .Label3.Text = "Descripción Tipo"
            .Label1.Text = "Tipo de Limitación"
            .Label4.Text = "Valor de Limitación"
            .Label12.Text = "Limitación adicional"
            .Label7.Text = "Precio"
            .Label8.Text = "Cantidad"
            .GroupBox1.Text = "Acceso a:"
            .Label10.Text = "Puerta:"
            .Label11.Text = "Calendario / Horario:"
            .Label31.Text = "Código:"
            .Label32.Text = "Nombre:"
            .Label9.Text = "Códigos"
            .Button4.Text = "Borrar"
            .Button3.Text = "Crear e Imprimir"
            .Button7.Text = "Crear sin Imprimir"
            .Button11.Text = "Cerrar"
        End With
        With crear_factura
            .Text = "     Crear Factura"
            .Label1.Text = "Factura Nº:"
            .Label17.Text = "Pabellón:"
            .Label13.Text = "Sala:"
            .Label20.Text = "Nº Personas:"
            .Label15.Text = "Tipo:"
            .Button1.Text = "Buscar Usuario:"
            .Button2.Text = "Crear Usuario:"
            .Label12.Text = "ID Usuario:"
            .Label7.Text = "Nombre:"
            ' N_CLI gets content, not a caption. It starts the customer field at Contado and
            ' overwrites any customer already chosen if idioma_1 runs again.
            .N_CLI.Text = "Contado"
            .Label14.Text = "Apellidos:"
            .Label16.Text = "CIF / NIF:"
            .Label19.Text = "Teléfono:"
            .Label21.Text = "Detalle Factura:"
            .Label8.Text = "Base Imponible:"
            .Label4.Text = "IVA:"
            .Label11.Text = "Total:"
            .Button4.Text = "Imprimir Factura"
            .Button3.Text = "Guardar Factura"
            .Button6.Text = "Cerrar Factura"
            .Button5.Text = "Salir"
        End With
        With CrearBD
            .Text = "     Crear Base de Datos"
            .Label1.Text = "Servidor"
            ' tipo also receives a value rather than a caption, so it shows Principal after every
            ' call.
            .tipo.Text = "Principal"
            .Label3.Text = "Base de Datos"
            .Label2.Text = "Password"
            .CheckBox1.Text = "Solo memorizar datos de conexión"
            .Button1.Text = "Crear BD"
            .Button2.Text = "Datos de conexión"
            .Button3.Text = "Cerrar"
            .Label4.Text = "Creando Tabla:"
            .Label5.Text = "Creando Campo:"
            .Label8.Text = "Consejo:"
            ' The advice text uses single quotes inside the double-quoted literal, so no quote
            ' doubling is needed. Its backslashes are literal characters as well.
            .consejo_text.Text = "Si ya tiene creada la base de datos, seleccione la opcion Solo Memorizar Password antes de hacer click sobre 'Crear DB'. La ruta compartida de BD huellas suele ser por defecto 'C:\infoTALVALIO\'. No olvide la ultima '\'."
        End With
        ' Only one label is captioned in this window.
        With dat
            .Label1.Text = "Eventos de Inicio"
        End With
        ' The principal and local server groups get identical field captions in the same order,
        ' which keeps the two connection forms visually parallel.
        With datcon
            .Text = "     Datos de Conexión"
            .GroupBox1.Text = "Servidor principal"
            .Label1.Text = "Servidor"
            .Label11.Text = "Nombre BD"
            .Label2.Text = "Password"
            .Label9.Text = "Ruta Compartida BD Huellas"
            .GroupBox2.Text = "Servidor local"
            .Label4.Text = "Servidor"
            .Label12.Text = "Nombre BD"
            .Label3.Text = "Password"
            .Label10.Text = "Ruta Compartida BD Huellas"
            .Button1.Text = "Guardar y conectar"
            .Button2.Text = "Cerrar"
        End With
        ' The add and modify sections share the Codigo/Descripción captions, and guardep is the
        ' modify button, the same control name used in configsalas and confiterminal.
        With departamentos
            .Text = "     Departamentos"
            .Label1.Text = "Codigo"
            .Label2.Text = "Descripción"
            .Button1.Text = "Añadir"
            .Label4.Text = "Codigo"
            .Label3.Text = "Descripción"
            .guardep.Text = "Modificar"
            .Button2.Text = "Cerrar"
        End With
        With descontar_saldo_caja
            .Text = "     Descontar saldo de caja"
            .Label1.Text = "Saldo actual de caja"
            .Label2.Text = "Saldo a descontar de caja"
            .Label3.Text = "Descripción"
            .Label4.Text = "(SOLO NUMEROS)"
            ' TextBox3 is prefilled with a default description, like its counterpart in the
            ' add-balance window above. Re-running idioma_1 replaces whatever the user typed.
            .TextBox3.Text = "Pago de factura"
            .Button1.Text = "Insertar"
            .Button2.Text = "Cerrar"
        End With

        ' The window caption is about invoice design, while the split button further down deals
        ' with card design. Both menus are translated here.
        With dise_tarj
            .Text = "     Diseño de Factura"
            ' Each numbered field item is followed by a Fuente and a Tamaño item, so every field
            ' offers the same font and size choices and each gets its own pair of captions.
            .ToolStripDropDownButton1.Text = "Campos de Empresa"
            .ToolStripMenuItem2.Text = "1.- Empresa"
            .FuenteToolStripMenuItem.Text = "Fuente"
            .TamañoToolStripMenuItem.Text = "Tamaño"
            .ToolStripMenuItem1.Text = "2.- CIF / NIF"
            .ToolStripMenuItem12.Text = "Fuente"
            .ToolStripMenuItem13.Text = "Tamaño"
            .ToolStripMenuItem3.Text = "3.- Teléfono"
            .ToolStripMenuItem16.Text = "Fuente"
            .ToolStripMenuItem17.Text = "Tamaño"
            .ToolStripMenuItem4.Text = "4.- Dirección"
            .ToolStripMenuItem20.Text = "Fuente"
            .ToolStripMenuItem21.Text = "Tamaño"

            .ToolStripDropDownButton2.Text = "Campos de Cliente"
            .ToolStripMenuItem2c.Text = "1.- Nombre y Apellidos"
            .ToolStripMenuItem30.Text = "Fuente"
            .ToolStripMenuItem31.Text = "Tamaño"
            .ToolStripMenuItem1c.Text = "2.- CIF / NIF"
            .ToolStripMenuItem33.Text = "Fuente"
            .ToolStripMenuItem34.Text = "Tamaño"
            .ToolStripMenuItem3c.Text = "3.- Teléfono"
            .ToolStripMenuItem36.Text = "Fuente"
            .ToolStripMenuItem37.Text = "Tamaño"
            .ToolStripMenuItem4c.Text = "4.- Dirección"
            .ToolStripMenuItem39.Text = "Fuente"
            .ToolStripMenuItem40.Text = "Tamaño"

            .ToolStripDropDownButton3.Text = "Campos de Factura"
            .ToolStripMenuItem2f.Text = "1.- Fecha y Hora"
            .ToolStripMenuItem6.Text = "Fuente"
            .ToolStripMenuItem7.Text = "Tamaño"
            .ToolStripMenuItem1f.Text = "2.- Numero de Factura"
            .ToolStripMenuItem9.Text = "Fuente"
            .ToolStripMenuItem10.Text = "Tamaño"
            .ToolStripMenuItem3f.Text = "3.- Local y TPV"
            .ToolStripMenuItem14.Text = "Fuente"
            .ToolStripMenuItem15.Text = "Tamaño"
            .ToolStripMenuItem4f.Text = "4.- Pabellón / Sala"
            .ToolStripMenuItem19.Text = "Fuente"
            .ToolStripMenuItem22.Text = "Tamaño"
            .ToolStripMenuItem6f.Text = "4.- Numero Personas"
            .ToolStripMenuItem8.Text = "Fuente"
            .ToolStripMenuItem11.Text = "Tamaño"

            ' ToolStripButton1 saves positions, and ToolStripButton2 near the end of the block
            ' exits. Their texts are independent of the menus above.
            .ToolStripButton1.Text = "Guardar posiciones"

            .ToolStripButton4.Text = "Impresora"
            .SeleccionarImpresoraDeFacturasToolStripMenuItem.Text = "Seleccionar Impresora de Facturas"
            .ImprimirPruebaToolStripMenuItem.Text = "Imprimir Prueba Factura"

            .ToolStripSplitButton1.Text = "Diseño de Tarjeta"
            .CargarDiseñoDeTarjetaToolStripMenuItem.Text = "Cargar diseño de tarjeta del servidor"
            .CargarDiseñoToolStripMenuItem.Text = "Diseño:"
            .CargarToolStripMenuItem.Text = "Cargar"
            .GuardarDiseñoDeTarjetaToolStripMenuItem.Text = "Guardar cambios en el diseño de tarjeta en el servidor"
            .GuardarComoNuevoDiseñoDeTarjetaEnElServidorToolStripMenuItem.Text = "Guardar como nuevo diseño de tarjeta en el servidor"
            .NuevoNombreToolStripMenuItem.Text = "Nuevo nombre"
            .GuardarToolStripMenuItem.Text = "Guardar"

            ' These status-strip entries receive only their fixed prefixes. Any printer or design
            ' name shown next to them is set outside this method.
            .lblStatus.Text = "Control"
            .ToolStripStatusLabel1.Text = "Impresora:"
            .ToolStripStatusLabel2.Text = "Diseño de Tarjeta de Servidor:"

            .Label2.Text = "Cabecero Factura:"
            .Label1.Text = "Nota: Solo se imprimirán los campos, el fondo no se imprimirá."
            .ToolStripButton2.Text = "Salir"
        End With

    End Sub


End Class
