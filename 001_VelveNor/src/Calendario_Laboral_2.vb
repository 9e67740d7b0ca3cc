' Windows Forms designer half of a form that declares its controls: many paired panels and
' description labels, numbered buttons, text boxes, a year field, a calendar combo box, a data
' grid, a print document and a timer. It also holds fields for formatting and paging printed
' output. The constructor builds the controls through InitializeComponent before anything else
' runs. Dispose frees the designer's component container and then always hands off to the base
' form's cleanup.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Calendario_Laboral_2
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose, when disposing is True;
            ' components stays Nothing when the designer added no container-owned components, so
            ' the check avoids a NullReferenceException.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both explicit and finalizer paths, so the base Form always releases its own
            ' resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets methods attach to this document's events through Handles clauses instead of
    ''' AddHandler calls.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents compe_event As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ult_num_entr As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents hora_Event As System.Windows.Forms.TextBox
    Friend WithEvents fech_Event As System.Windows.Forms.TextBox
    Friend WithEvents desc_Event As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents espere As System.Windows.Forms.Label
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents desc_op_c As System.Windows.Forms.Label
    Friend WithEvents op_c As System.Windows.Forms.Panel
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents desc_op_d As System.Windows.Forms.Label
    Friend WithEvents desc_op_b As System.Windows.Forms.Label
    Friend WithEvents desc_op_a As System.Windows.Forms.Label
    Friend WithEvents op_b As System.Windows.Forms.Panel
    Friend WithEvents op_d As System.Windows.Forms.Panel
    Friend WithEvents op_a As System.Windows.Forms.Panel
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents so a Handles clause can react to its Tick event; it raises Tick only
    ''' while it is enabled.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents descripcion_q_Se_inserta As System.Windows.Forms.Label
    Friend WithEvents color_a_insertar As System.Windows.Forms.Panel
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents desc_op_8 As System.Windows.Forms.Label
    Friend WithEvents op_8 As System.Windows.Forms.Panel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents desc_op_5 As System.Windows.Forms.Label
    Friend WithEvents desc_op_4 As System.Windows.Forms.Label
    Friend WithEvents desc_op_9 As System.Windows.Forms.Label
    Friend WithEvents desc_op_7 As System.Windows.Forms.Label
    Friend WithEvents desc_op_6 As System.Windows.Forms.Label
    Friend WithEvents desc_op_3 As System.Windows.Forms.Label
    Friend WithEvents desc_op_2 As System.Windows.Forms.Label
    Friend WithEvents desc_op_1 As System.Windows.Forms.Label
    Friend WithEvents desc_op_0 As System.Windows.Forms.Label
    Friend WithEvents op_7 As System.Windows.Forms.Panel
    Friend WithEvents op_5 As System.Windows.Forms.Panel
    Friend WithEvents op_4 As System.Windows.Forms.Panel
    Friend WithEvents op_9 As System.Windows.Forms.Panel
    Friend WithEvents op_0 As System.Windows.Forms.Panel
    Friend WithEvents op_6 As System.Windows.Forms.Panel
    Friend WithEvents op_3 As System.Windows.Forms.Panel
    Friend WithEvents op_2 As System.Windows.Forms.Panel
    Friend WithEvents op_1 As System.Windows.Forms.Panel
    Friend WithEvents año_Calendario As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents calendario As System.Windows.Forms.ComboBox
    Friend WithEvents cod_calendario As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Kept as a Friend field, so other code in the same assembly can reach the grid directly, not
    ''' just this form.
    ''' </summary>
    Friend WithEvents datagrid1 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Dim at class level makes these Private instance fields; they stay Nothing until some code
    ''' assigns them.
    ''' </summary>
    Dim oStringFormat As StringFormat
    Dim oStringFormatComboBox As StringFormat
    Dim oButton As Button
    Dim oCheckbox As CheckBox
    Dim oComboBox As ComboBox

    ''' <summary>
    ''' Short holds at most 32767, so a width or row position above that, such as 32767 + 1, raises
    ''' an OverflowException under default overflow checking.
    ''' </summary>
    Dim nTotalWidth As Short
    Dim nRowPos As Short
    ''' <summary>
    ''' As instance fields, the flag and page counter keep their values between method calls instead
    ''' of starting fresh each time.
    ''' </summary>
    Dim NewPage As Boolean
    Dim nPageNo As Short
    ''' <summary>
    ''' Both strings start from fixed literals until other code assigns them.
    ''' </summary>
    Dim Header As String = "Header Test"
    Private sUserName As String = "Sam"


    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before any later setup
    ''' code touches them.
    ''' </summary>
    Public Sub New()
        ' La llamada a InitializeComponent() es requerida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

End Class
