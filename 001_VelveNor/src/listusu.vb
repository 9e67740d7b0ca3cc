' Holds the state of a Windows Forms window: two string fields, a MySQL connection field and the
' controls the form shows. The DesignerGenerated attribute marks the class as managed by the
' Windows Forms designer. Every field is an instance field with no initializer, so each one is
' Nothing until something assigns it, and reading one before then gives a null reference.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class listusu
    Inherits System.Windows.Forms.Form

    'Variable para Capturar la Huella Dactilar //////////////////////////////////////////////////////////////////////////////////////////////////
    Public Huella_FIR As String
    ''' <summary>
    ''' Public, so code outside the form can hand it a connection. Until that happens it is Nothing,
    ''' and as a MySql.Data connection it has to be opened before any command can run on it.
    ''' </summary>
    Public dbCon As MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the public string above it, so only code
    ''' inside listusu can read or change it.
    ''' </summary>
    Dim NUEVA_HUELLA_FIR As String

#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls visible to the whole assembly. WithEvents lets procedures with a
    ''' Handles clause subscribe to their events, and assigning a new control to one of these fields
    ''' moves those subscriptions to the new object.
    ''' </summary>
    Friend WithEvents Activo As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents seccion As System.Windows.Forms.ComboBox
    Friend WithEvents departamento As System.Windows.Forms.ComboBox
    Friend WithEvents INFOEXTRA As System.Windows.Forms.TextBox
    Friend WithEvents CARGO As System.Windows.Forms.TextBox
    Friend WithEvents ANACIMIENTO As System.Windows.Forms.TextBox
    Friend WithEvents email As System.Windows.Forms.TextBox
    Friend WithEvents falta As System.Windows.Forms.TextBox
    Friend WithEvents telefono As System.Windows.Forms.TextBox
    Friend WithEvents apellidos As System.Windows.Forms.TextBox
    Friend WithEvents nombre As System.Windows.Forms.TextBox
    Friend WithEvents cod As System.Windows.Forms.TextBox
    Friend WithEvents guar As System.Windows.Forms.Button
    ''' <summary>
    ''' Typed as a Button despite its name, so it raises Button events such as Click rather than
    ''' behaving as a Label.
    ''' </summary>
    Friend WithEvents LABELPROCE As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Ntarjeta As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents fecha_hasta As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents poblacion As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents direccion As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents n_socio As System.Windows.Forms.TextBox
    Friend WithEvents nom2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents imagenred As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ntarjeta2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This is one of three independent MonthCalendar fields, with vmc1 and vmc2 further down.
    ''' Nothing in these declarations ties any calendar to a text box, so any link between a picked
    ''' date and a field has to be made in code.
    ''' </summary>
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents n_pases As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Tcli As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents dni As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents boton As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4_calendario As System.Windows.Forms.Panel
    Friend WithEvents año_az15 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents local As System.Windows.Forms.ComboBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    ''' <summary>
    ''' Both grids are DataGridView fields, and these declarations set no columns or data. Each grid
    ''' shows nothing until it is given a data source or rows.
    ''' </summary>
    Friend WithEvents VDataGrid4 As System.Windows.Forms.DataGridView
    Friend WithEvents vmc2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents vfechalistados2 As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents vfechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents vmc1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents la_tpv As System.Windows.Forms.ComboBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    ''' <summary>
    ''' These three labels, like the tot labels below them, are plain Labels. Any figure they show
    ''' is only text in their Text property and has to be parsed before it can be used as a number.
    ''' </summary>
    Friend WithEvents tanticipo As System.Windows.Forms.Label
    Friend WithEvents thoras As System.Windows.Forms.Label
    Friend WithEvents tretraso As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Afechalistados1 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents totv As System.Windows.Forms.Label
    Friend WithEvents totr As System.Windows.Forms.Label
    Friend WithEvents totvh As System.Windows.Forms.Label
    Friend WithEvents totvt As System.Windows.Forms.Label
    Friend WithEvents totvtc As System.Windows.Forms.Label
    Friend WithEvents totvc As System.Windows.Forms.Label
    Friend WithEvents totti As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    ''' <summary>
    ''' Follows the same rule as the other controls: a Friend WithEvents field that stays Nothing,
    ''' with no Click subscription in effect, until a Button object is assigned to it.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label118 As System.Windows.Forms.Label
#End Region

End Class
