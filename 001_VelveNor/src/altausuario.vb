' Declares the controls of a Windows Forms form as fields, one public string field, and a
' constructor that runs InitializeComponent. Every control field is Friend WithEvents, so any code
' in the same assembly can reach the controls, and event procedures declared with Handles clauses
' follow whatever control a field currently holds. The class is Partial, so these declarations
' merge with any other Partial altausuario block into a single type. The Imports lines let code in
' this file name types from the MySQL and SQL Server client namespaces, NBioBSP and
' System.Security.Cryptography without qualifying them.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports NITGEN.SDK.NBioBSP
Imports System.Security.Cryptography


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class altausuario
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, a procedure declared with "Handles Button2.Click" is
    ''' moved from the old control to the new one whenever the field is reassigned. A control
    ''' created and added to the form without being assigned to its field gets none of those
    ''' handlers.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' OpenFileDialog1 is a component, not a visible control. ShowDialog returns DialogResult.OK
    ''' only when the user confirms a choice, so code should check that result before trusting
    ''' FileName.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dd As System.Windows.Forms.Button
    ''' <summary>
    ''' Timer1 is a Windows Forms timer. Its Tick event is raised on the UI thread while Enabled is
    ''' True, so a Tick handler may touch these controls directly, but the form stops responding for
    ''' as long as that handler runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    ''' <summary>
    ''' max_Acc_mes, max_Acc_dia and max_Acc_sema are plain TextBoxes, so any limit they hold
    ''' arrives as a String and must be parsed and range-checked before use. An empty box gives an
    ''' empty string, not zero, and Integer.Parse on it throws, while Integer.TryParse returns
    ''' False.
    ''' </summary>
    Friend WithEvents max_Acc_mes As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents max_Acc_dia As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Checked gives a Boolean. If ThreeState were turned on, CheckState would also need reading,
    ''' because Indeterminate reports Checked as True.
    ''' </summary>
    Friend WithEvents administrador As System.Windows.Forms.CheckBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents phn As System.Windows.Forms.TextBox
    Friend WithEvents phe As System.Windows.Forms.TextBox
    ''' <summary>
    ''' MC2 and MC1 report the user's choice through SelectionStart and SelectionEnd. When a single
    ''' day is picked, the two values are equal.
    ''' </summary>
    Friend WithEvents MC2 As System.Windows.Forms.MonthCalendar
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Panel1_Calendario, Panel2_horario, Panel3_horario and Panel4_calendario are containers.
    ''' Setting Visible or Enabled on a panel applies to every control parented to it, which lets a
    ''' whole group be switched at once.
    ''' </summary>
    Friend WithEvents Panel1_Calendario As System.Windows.Forms.Panel
    ''' <summary>
    ''' año_Calendario, calendario and cod_Calendario are tied together only by their names. Nothing
    ''' in the declarations links one to another, so keeping their values consistent is up to the
    ''' code that fills them.
    ''' </summary>
    Friend WithEvents año_Calendario As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' With nothing chosen, SelectedIndex is -1 and SelectedItem is Nothing. Code reading
    ''' calendario, Tcli or any other ComboBox here has to handle that case before calling ToString.
    ''' </summary>
    Friend WithEvents calendario As System.Windows.Forms.ComboBox
    Friend WithEvents cod_calendario As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents stpv As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Tcli As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    ''' <summary>
    ''' dni, ncuenta, ntarjeta2 and n_pases hold free text. Text returns a String even when the
    ''' intended value is numeric, and any leading zeros the user types are kept only as long as the
    ''' value stays a String.
    ''' </summary>
    Friend WithEvents dni As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ncuenta As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ntarjeta2 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents n_pases As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    ''' <summary>
    ''' fecha_hasta is a TextBox rather than a date picker. Any date typed here has to be parsed,
    ''' for example with Date.TryParse, and the result depends on the culture used. For instance,
    ''' "03/04" means 3 April under a day-first culture but 4 March under a month-first one.
    ''' </summary>
    Friend WithEvents fecha_hasta As System.Windows.Forms.TextBox
    Friend WithEvents nom2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' Assigning a new Image to imagenred or PictureBox2 does not dispose the previous Image. Code
    ''' that loads pictures repeatedly has to dispose the old one itself to release its resources.
    ''' </summary>
    Friend WithEvents imagenred As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents poblacion As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents direccion As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents n_socio As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Ntarjeta As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4_calendario As System.Windows.Forms.Panel
    ''' <summary>
    ''' The per-row sets start here. For each N from 15 down to 1 there is an año_azN, a
    ''' Calendario_azN and a cod_Calendario_azN, with an azN and an hzN further down, fifteen of
    ''' each kind. Rows are linked only by the numeric suffix, so code that walks them must name
    ''' each field with the matching number. Mixing up one suffix, say pairing hz7 with az8, pairs
    ''' the wrong row without any error.
    ''' </summary>
    Friend WithEvents año_az15 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az15 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az15 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents año_az14 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az14 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az14 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents año_az13 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az13 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az13 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents año_az12 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az12 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az12 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents año_az11 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az11 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az11 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents año_az10 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az10 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az10 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents año_az9 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az9 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az9 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents año_az8 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az8 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az8 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents año_az7 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az7 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az7 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents año_az6 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az6 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az6 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents año_az5 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az5 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az5 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents año_az4 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az4 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az4 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents año_az3 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az3 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az3 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents año_az2 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az2 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az2 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents año_az1 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Calendario_az1 As System.Windows.Forms.ComboBox
    Friend WithEvents cod_Calendario_az1 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Panel3_horario As System.Windows.Forms.Panel
    ''' <summary>
    ''' hz15 to hz1 carry the same suffixes as the az checkboxes and the Calendario_az rows. Adding
    ''' a sixteenth row means declaring one field of each kind with the same number.
    ''' </summary>
    Friend WithEvents hz15 As System.Windows.Forms.ComboBox
    Friend WithEvents hz14 As System.Windows.Forms.ComboBox
    Friend WithEvents hz13 As System.Windows.Forms.ComboBox
    Friend WithEvents hz12 As System.Windows.Forms.ComboBox
    Friend WithEvents hz11 As System.Windows.Forms.ComboBox
    Friend WithEvents hz10 As System.Windows.Forms.ComboBox
    Friend WithEvents hz9 As System.Windows.Forms.ComboBox
    Friend WithEvents hz8 As System.Windows.Forms.ComboBox
    Friend WithEvents hz7 As System.Windows.Forms.ComboBox
    Friend WithEvents hz6 As System.Windows.Forms.ComboBox
    Friend WithEvents hz5 As System.Windows.Forms.ComboBox
    Friend WithEvents hz4 As System.Windows.Forms.ComboBox
    Friend WithEvents hz3 As System.Windows.Forms.ComboBox
    Friend WithEvents hz2 As System.Windows.Forms.ComboBox
    Friend WithEvents hz1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CheckedChanged fires both when the user clicks and when code sets Checked. A handler on any
    ''' azN therefore also runs while the form is being filled from stored values, unless that
    ''' handler guards against it.
    ''' </summary>
    Friend WithEvents az15 As System.Windows.Forms.CheckBox
    Friend WithEvents az14 As System.Windows.Forms.CheckBox
    Friend WithEvents az13 As System.Windows.Forms.CheckBox
    Friend WithEvents az12 As System.Windows.Forms.CheckBox
    Friend WithEvents az11 As System.Windows.Forms.CheckBox
    Friend WithEvents az10 As System.Windows.Forms.CheckBox
    Friend WithEvents az9 As System.Windows.Forms.CheckBox
    Friend WithEvents az8 As System.Windows.Forms.CheckBox
    Friend WithEvents az7 As System.Windows.Forms.CheckBox
    Friend WithEvents az6 As System.Windows.Forms.CheckBox
    Friend WithEvents az5 As System.Windows.Forms.CheckBox
    Friend WithEvents az4 As System.Windows.Forms.CheckBox
    Friend WithEvents az3 As System.Windows.Forms.CheckBox
    Friend WithEvents az2 As System.Windows.Forms.CheckBox
    Friend WithEvents az1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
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
    ''' <summary>
    ''' With the default DropDown style, a user can type text that is not in the list. In that case
    ''' SelectedIndex stays -1 while Text holds the typed value, so seccionalta, departamentoALTA
    ''' and horarioALTA can yield a value that matches no list entry.
    ''' </summary>
    Friend WithEvents seccionalta As System.Windows.Forms.ComboBox
    Friend WithEvents departamentoALTA As System.Windows.Forms.ComboBox
    Friend WithEvents INFOEXTRAALTA As System.Windows.Forms.TextBox
    Friend WithEvents CARGOALTA As System.Windows.Forms.TextBox
    Friend WithEvents ANACIMIENTOALTA As System.Windows.Forms.TextBox
    Friend WithEvents emailalta As System.Windows.Forms.TextBox
    Friend WithEvents faltaalta As System.Windows.Forms.TextBox
    Friend WithEvents telefonoalta As System.Windows.Forms.TextBox
    Friend WithEvents apellidosalta As System.Windows.Forms.TextBox
    Friend WithEvents nombrealta As System.Windows.Forms.TextBox
    Friend WithEvents codalta As System.Windows.Forms.TextBox
    Friend WithEvents Panel2_horario As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents horarioALTA As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    ''' <summary>
    ''' desc_banco, entidad, oficina and iban are separate TextBoxes. Any value built from several
    ''' of them has to be concatenated in code, and an empty part contributes an empty string rather
    ''' than failing.
    ''' </summary>
    Friend WithEvents desc_banco As System.Windows.Forms.TextBox
    Friend WithEvents entidad As System.Windows.Forms.TextBox
    Friend WithEvents oficina As System.Windows.Forms.TextBox
    Friend WithEvents dc As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents iban As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents clase As System.Windows.Forms.ComboBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents max_Acc_sema As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' impr_hoja is read through Checked like the other CheckBoxes here. Its state is not saved
    ''' anywhere by these declarations, so it resets whenever a new form instance is created.
    ''' </summary>
    Friend WithEvents impr_hoja As System.Windows.Forms.CheckBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button12 As System.Windows.Forms.Button

    ''' <summary>
    ''' Public, so other forms can read or write it directly. "Tomar la Huella Dactilar" (Button1)
    ''' fills it; until then it is Nothing, which callers must handle. Being a String,
    ''' any fingerprint record kept here has to be in text form.
    ''' </summary>
    Public HUELLA_FIR As String

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger treat this constructor as non-user code when Just My
    ''' Code is on. InitializeComponent must stay the first call. Every control field above starts
    ''' as Nothing, so any setup added here that reads or writes those fields belongs after that
    ''' call, or it throws a NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
