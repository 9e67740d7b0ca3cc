<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tipo_term
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents tt5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ch5 As System.Windows.Forms.CheckBox
    Friend WithEvents ch10 As System.Windows.Forms.CheckBox
    Friend WithEvents tt10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ch9 As System.Windows.Forms.CheckBox
    Friend WithEvents ch8 As System.Windows.Forms.CheckBox
    Friend WithEvents ch7 As System.Windows.Forms.CheckBox
    Friend WithEvents ch6 As System.Windows.Forms.CheckBox
    Friend WithEvents tt9 As System.Windows.Forms.ComboBox
    Friend WithEvents tt8 As System.Windows.Forms.ComboBox
    Friend WithEvents tt7 As System.Windows.Forms.ComboBox
    Friend WithEvents tt6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ch15 As System.Windows.Forms.CheckBox
    Friend WithEvents tt15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ch14 As System.Windows.Forms.CheckBox
    Friend WithEvents ch13 As System.Windows.Forms.CheckBox
    Friend WithEvents ch12 As System.Windows.Forms.CheckBox
    Friend WithEvents ch11 As System.Windows.Forms.CheckBox
    Friend WithEvents tt14 As System.Windows.Forms.ComboBox
    Friend WithEvents tt13 As System.Windows.Forms.ComboBox
    Friend WithEvents tt12 As System.Windows.Forms.ComboBox
    Friend WithEvents tt11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rfact_15 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_14 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_13 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_12 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_11 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_10 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_9 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_8 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_7 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_6 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_5 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_4 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_3 As System.Windows.Forms.CheckBox
    Friend WithEvents rfact_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents z_rfid_1 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_2 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_3 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_4 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_5 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_6 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_7 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_8 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_9 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_10 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_11 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_12 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_13 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_14 As System.Windows.Forms.ComboBox
    Friend WithEvents z_rfid_15 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents IE_rfid_2 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_3 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_4 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_5 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_6 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_7 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_8 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_9 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_10 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_11 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_12 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_13 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_14 As System.Windows.Forms.ComboBox
    Friend WithEvents IE_rfid_15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents r_rfid_1 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_2 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_3 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_4 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_5 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_6 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_7 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_8 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_9 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_10 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_11 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_12 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_13 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_14 As System.Windows.Forms.CheckBox
    Friend WithEvents r_rfid_15 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents s_r_rfid_1 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_2 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_3 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_4 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_5 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_6 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_7 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_8 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_9 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_10 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_11 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_12 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_13 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_14 As System.Windows.Forms.TextBox
    Friend WithEvents s_r_rfid_15 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents n_r_rfid_1 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_2 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_3 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_4 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_5 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_6 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_7 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_8 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_9 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_11 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_10 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_12 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_13 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_14 As System.Windows.Forms.ComboBox
    Friend WithEvents n_r_rfid_15 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
