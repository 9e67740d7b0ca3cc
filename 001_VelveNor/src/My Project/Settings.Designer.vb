Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property acc_defecto_dia_usu_kiosko() As String
            Get
                Return CType(Me("acc_defecto_dia_usu_kiosko"), String)
            End Get
            Set(ByVal value As String)
                Me("acc_defecto_dia_usu_kiosko") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property acc_defecto_mes_usu_kiosko() As String
            Get
                Return CType(Me("acc_defecto_mes_usu_kiosko"), String)
            End Get
            Set(ByVal value As String)
                Me("acc_defecto_mes_usu_kiosko") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property act_antipassback() As String
            Get
                Return CType(Me("act_antipassback"), String)
            End Get
            Set(ByVal value As String)
                Me("act_antipassback") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property adaptado_22() As String
            Get
                Return CType(Me("adaptado_22"), String)
            End Get
            Set(ByVal value As String)
                Me("adaptado_22") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property aforo_max() As Integer
            Get
                Return CType(Me("aforo_max"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("aforo_max") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property agrupar_lineas_iguales() As String
            Get
                Return CType(Me("agrupar_lineas_iguales"), String)
            End Get
            Set(ByVal value As String)
                Me("agrupar_lineas_iguales") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property apell_x() As String
            Get
                Return CType(Me("apell_x"), String)
            End Get
            Set(ByVal value As String)
                Me("apell_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property apell_y() As String
            Get
                Return CType(Me("apell_y"), String)
            End Get
            Set(ByVal value As String)
                Me("apell_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property auto_actualizar_fecha_baja() As String
            Get
                Return CType(Me("auto_actualizar_fecha_baja"), String)
            End Get
            Set(ByVal value As String)
                Me("auto_actualizar_fecha_baja") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property AUTO_RESET() As String
            Get
                Return CType(Me("AUTO_RESET"), String)
            End Get
            Set(ByVal value As String)
                Me("AUTO_RESET") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property auto_tarj_id() As String
            Get
                Return CType(Me("auto_tarj_id"), String)
            End Get
            Set(ByVal value As String)
                Me("auto_tarj_id") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property autogenerar_cb() As String
            Get
                Return CType(Me("autogenerar_cb"), String)
            End Get
            Set(ByVal value As String)
                Me("autogenerar_cb") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property automatizar_crear_ingrediente() As String
            Get
                Return CType(Me("automatizar_crear_ingrediente"), String)
            End Get
            Set(ByVal value As String)
                Me("automatizar_crear_ingrediente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property c_b_ns_x() As String
            Get
                Return CType(Me("c_b_ns_x"), String)
            End Get
            Set(ByVal value As String)
                Me("c_b_ns_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property c_b_ns_y() As String
            Get
                Return CType(Me("c_b_ns_y"), String)
            End Get
            Set(ByVal value As String)
                Me("c_b_ns_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cajon_conectado() As String
            Get
                Return CType(Me("cajon_conectado"), String)
            End Get
            Set(ByVal value As String)
                Me("cajon_conectado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property carta_virtual_Ext() As String
            Get
                Return CType(Me("carta_virtual_Ext"), String)
            End Get
            Set(ByVal value As String)
                Me("carta_virtual_Ext") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property chequear_aparcados() As String
            Get
                Return CType(Me("chequear_aparcados"), String)
            End Get
            Set(ByVal value As String)
                Me("chequear_aparcados") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cif_clie_x() As String
            Get
                Return CType(Me("cif_clie_x"), String)
            End Get
            Set(ByVal value As String)
                Me("cif_clie_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cif_clie_y() As String
            Get
                Return CType(Me("cif_clie_y"), String)
            End Get
            Set(ByVal value As String)
                Me("cif_clie_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cif_empre_x() As String
            Get
                Return CType(Me("cif_empre_x"), String)
            End Get
            Set(ByVal value As String)
                Me("cif_empre_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cif_empre_y() As String
            Get
                Return CType(Me("cif_empre_y"), String)
            End Get
            Set(ByVal value As String)
                Me("cif_empre_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property cod_barr_def() As String
            Get
                Return CType(Me("cod_barr_def"), String)
            End Get
            Set(ByVal value As String)
                Me("cod_barr_def") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Cod_inst_KRD() As String
            Get
                Return CType(Me("Cod_inst_KRD"), String)
            End Get
            Set(ByVal value As String)
                Me("Cod_inst_KRD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Red")> _
        Public Property color_t1() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t1"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SlateBlue")> _
        Public Property color_t10() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t10"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Ivory")> _
        Public Property color_t11() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t11"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PaleGreen")> _
        Public Property color_t12() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t12"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Sienna")> _
        Public Property color_t13() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t13"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSlateGray")> _
        Public Property color_t14() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t14"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Orange")> _
        Public Property color_t15() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t15"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Khaki")> _
        Public Property color_t16() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t16"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t16") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Turquoise")> _
        Public Property color_t17() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t17"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t17") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Tan")> _
        Public Property color_t18() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t18"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t18") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Plum")> _
        Public Property color_t19() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t19"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t19") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LawnGreen")> _
        Public Property color_t2() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t2"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("LightBlue")> _
        Public Property color_t20() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t20"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t20") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("YellowGreen")> _
        Public Property color_t21() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t21"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t21") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Salmon")> _
        Public Property color_t22() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t22"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t22") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Aquamarine")> _
        Public Property color_t23() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t23"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t23") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Wheat")> _
        Public Property color_t24() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t24"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t24") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Orchid")> _
        Public Property color_t25() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t25"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t25") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("SkyBlue")> _
        Public Property color_t26() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t26"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t26") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Olive")> _
        Public Property color_t27() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t27"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t27") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Teal")> _
        Public Property color_t28() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t28"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t28") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Gold")> _
        Public Property color_t3() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t3"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("PowderBlue")> _
        Public Property color_t4() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t4"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Purple")> _
        Public Property color_t5() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t5"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Silver")> _
        Public Property color_t6() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t6"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Violet")> _
        Public Property color_t7() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t7"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Coral")> _
        Public Property color_t8() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t8"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Pink")> _
        Public Property color_t9() As Global.System.Drawing.Color
            Get
                Return CType(Me("color_t9"), Global.System.Drawing.Color)
            End Get
            Set(ByVal value As Global.System.Drawing.Color)
                Me("color_t9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property con_hex_alta() As String
            Get
                Return CType(Me("con_hex_alta"), String)
            End Get
            Set(ByVal value As String)
                Me("con_hex_alta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property con_hex_list() As String
            Get
                Return CType(Me("con_hex_list"), String)
            End Get
            Set(ByVal value As String)
                Me("con_hex_list") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property controlar_ofertas() As String
            Get
                Return CType(Me("controlar_ofertas"), String)
            End Get
            Set(ByVal value As String)
                Me("controlar_ofertas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property controlar_Seguidos() As String
            Get
                Return CType(Me("controlar_Seguidos"), String)
            End Get
            Set(ByVal value As String)
                Me("controlar_Seguidos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property controlar_stock() As String
            Get
                Return CType(Me("controlar_stock"), String)
            End Get
            Set(ByVal value As String)
                Me("controlar_stock") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property controlar_tags() As String
            Get
                Return CType(Me("controlar_tags"), String)
            End Get
            Set(ByVal value As String)
                Me("controlar_tags") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property controlar_Terminales() As String
            Get
                Return CType(Me("controlar_Terminales"), String)
            End Get
            Set(ByVal value As String)
                Me("controlar_Terminales") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property correo_desde() As String
            Get
                Return CType(Me("correo_desde"), String)
            End Get
            Set(ByVal value As String)
                Me("correo_desde") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property d_tar_vertical() As String
            Get
                Return CType(Me("d_tar_vertical"), String)
            End Get
            Set(ByVal value As String)
                Me("d_tar_vertical") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property dig_c_b_esp() As String
            Get
                Return CType(Me("dig_c_b_esp"), String)
            End Get
            Set(ByVal value As String)
                Me("dig_c_b_esp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property dig_c_b_esp_Art() As String
            Get
                Return CType(Me("dig_c_b_esp_Art"), String)
            End Get
            Set(ByVal value As String)
                Me("dig_c_b_esp_Art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property direcc_cli_x() As String
            Get
                Return CType(Me("direcc_cli_x"), String)
            End Get
            Set(ByVal value As String)
                Me("direcc_cli_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property direcc_cli_y() As String
            Get
                Return CType(Me("direcc_cli_y"), String)
            End Get
            Set(ByVal value As String)
                Me("direcc_cli_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property direcc_empre_x() As String
            Get
                Return CType(Me("direcc_empre_x"), String)
            End Get
            Set(ByVal value As String)
                Me("direcc_empre_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property direcc_empre_y() As String
            Get
                Return CType(Me("direcc_empre_y"), String)
            End Get
            Set(ByVal value As String)
                Me("direcc_empre_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property dise_per() As String
            Get
                Return CType(Me("dise_per"), String)
            End Get
            Set(ByVal value As String)
                Me("dise_per") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property email() As String
            Get
                Return CType(Me("email"), String)
            End Get
            Set(ByVal value As String)
                Me("email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property email_pendiente() As String
            Get
                Return CType(Me("email_pendiente"), String)
            End Get
            Set(ByVal value As String)
                Me("email_pendiente") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property email_x() As String
            Get
                Return CType(Me("email_x"), String)
            End Get
            Set(ByVal value As String)
                Me("email_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property email_y() As String
            Get
                Return CType(Me("email_y"), String)
            End Get
            Set(ByVal value As String)
                Me("email_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property emailalarma1() As String
            Get
                Return CType(Me("emailalarma1"), String)
            End Get
            Set(ByVal value As String)
                Me("emailalarma1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property emailalarma1_ent() As String
            Get
                Return CType(Me("emailalarma1_ent"), String)
            End Get
            Set(ByVal value As String)
                Me("emailalarma1_ent") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property emailalarma2() As String
            Get
                Return CType(Me("emailalarma2"), String)
            End Get
            Set(ByVal value As String)
                Me("emailalarma2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property empre_x() As String
            Get
                Return CType(Me("empre_x"), String)
            End Get
            Set(ByVal value As String)
                Me("empre_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property empre_y() As String
            Get
                Return CType(Me("empre_y"), String)
            End Get
            Set(ByVal value As String)
                Me("empre_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property empresa() As String
            Get
                Return CType(Me("empresa"), String)
            End Get
            Set(ByVal value As String)
                Me("empresa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property enviado_Email() As Boolean
            Get
                Return CType(Me("enviado_Email"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("enviado_Email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property es_kiosko() As Boolean
            Get
                Return CType(Me("es_kiosko"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("es_kiosko") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property es_Term() As Boolean
            Get
                Return CType(Me("es_Term"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("es_Term") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property es_visor_RFID3() As Boolean
            Get
                Return CType(Me("es_visor_RFID3"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("es_visor_RFID3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property esta_x() As String
            Get
                Return CType(Me("esta_x"), String)
            End Get
            Set(ByVal value As String)
                Me("esta_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property esta_y() As String
            Get
                Return CType(Me("esta_y"), String)
            End Get
            Set(ByVal value As String)
                Me("esta_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property f_alta_x() As String
            Get
                Return CType(Me("f_alta_x"), String)
            End Get
            Set(ByVal value As String)
                Me("f_alta_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property f_alta_y() As String
            Get
                Return CType(Me("f_alta_y"), String)
            End Get
            Set(ByVal value As String)
                Me("f_alta_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property f_prueba() As Date
            Get
                Return CType(Me("f_prueba"), Date)
            End Get
            Set(ByVal value As Date)
                Me("f_prueba") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Fecha_hasta_asistencia() As String
            Get
                Return CType(Me("Fecha_hasta_asistencia"), String)
            End Get
            Set(ByVal value As String)
                Me("Fecha_hasta_asistencia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property fecha_hora_x() As String
            Get
                Return CType(Me("fecha_hora_x"), String)
            End Get
            Set(ByVal value As String)
                Me("fecha_hora_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property fecha_hora_y() As String
            Get
                Return CType(Me("fecha_hora_y"), String)
            End Get
            Set(ByVal value As String)
                Me("fecha_hora_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property forzar_forma_de_pago() As String
            Get
                Return CType(Me("forzar_forma_de_pago"), String)
            End Get
            Set(ByVal value As String)
                Me("forzar_forma_de_pago") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property foto_x() As String
            Get
                Return CType(Me("foto_x"), String)
            End Get
            Set(ByVal value As String)
                Me("foto_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property foto_y() As String
            Get
                Return CType(Me("foto_y"), String)
            End Get
            Set(ByVal value As String)
                Me("foto_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property hora_reinicio() As String
            Get
                Return CType(Me("hora_reinicio"), String)
            End Get
            Set(ByVal value As String)
                Me("hora_reinicio") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property id_cli_x() As String
            Get
                Return CType(Me("id_cli_x"), String)
            End Get
            Set(ByVal value As String)
                Me("id_cli_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property id_cli_y() As String
            Get
                Return CType(Me("id_cli_y"), String)
            End Get
            Set(ByVal value As String)
                Me("id_cli_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property id_d_t() As String
            Get
                Return CType(Me("id_d_t"), String)
            End Get
            Set(ByVal value As String)
                Me("id_d_t") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property id_iae() As String
            Get
                Return CType(Me("id_iae"), String)
            End Get
            Set(ByVal value As String)
                Me("id_iae") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("1")> _
        Public Property idioma() As String
            Get
                Return CType(Me("idioma"), String)
            End Get
            Set(ByVal value As String)
                Me("idioma") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impr_arqueo_auto() As String
            Get
                Return CType(Me("impr_arqueo_auto"), String)
            End Get
            Set(ByVal value As String)
                Me("impr_arqueo_auto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impr_cocina_Auto() As String
            Get
                Return CType(Me("impr_cocina_Auto"), String)
            End Get
            Set(ByVal value As String)
                Me("impr_cocina_Auto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impr_ticket_auto() As String
            Get
                Return CType(Me("impr_ticket_auto"), String)
            End Get
            Set(ByVal value As String)
                Me("impr_ticket_auto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property impr_ticket_enri() As Boolean
            Get
                Return CType(Me("impr_ticket_enri"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("impr_ticket_enri") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impresora() As String
            Get
                Return CType(Me("impresora"), String)
            End Get
            Set(ByVal value As String)
                Me("impresora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impresora_cocina() As String
            Get
                Return CType(Me("impresora_cocina"), String)
            End Get
            Set(ByVal value As String)
                Me("impresora_cocina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impresora_facturas() As String
            Get
                Return CType(Me("impresora_facturas"), String)
            End Get
            Set(ByVal value As String)
                Me("impresora_facturas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property impri_hoja_alta() As String
            Get
                Return CType(Me("impri_hoja_alta"), String)
            End Get
            Set(ByVal value As String)
                Me("impri_hoja_alta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property intro_imp_caja() As String
            Get
                Return CType(Me("intro_imp_caja"), String)
            End Get
            Set(ByVal value As String)
                Me("intro_imp_caja") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property IP_elect_local() As String
            Get
                Return CType(Me("IP_elect_local"), String)
            End Get
            Set(ByVal value As String)
                Me("IP_elect_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property ip_servidor_local() As String
            Get
                Return CType(Me("ip_servidor_local"), String)
            End Get
            Set(ByVal value As String)
                Me("ip_servidor_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property ip_servidor_principal() As String
            Get
                Return CType(Me("ip_servidor_principal"), String)
            End Get
            Set(ByVal value As String)
                Me("ip_servidor_principal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property iva_defecto() As String
            Get
                Return CType(Me("iva_defecto"), String)
            End Get
            Set(ByVal value As String)
                Me("iva_defecto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Key_MifareKRD() As String
            Get
                Return CType(Me("Key_MifareKRD"), String)
            End Get
            Set(ByVal value As String)
                Me("Key_MifareKRD") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_borr_lista() As String
            Get
                Return CType(Me("krd_borr_lista"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_borr_lista") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_cant_decre_Saldo() As String
            Get
                Return CType(Me("krd_cant_decre_Saldo"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_cant_decre_Saldo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_long_trama() As String
            Get
                Return CType(Me("krd_long_trama"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_long_trama") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_nodo() As String
            Get
                Return CType(Me("krd_nodo"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_nodo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_temp_rele() As String
            Get
                Return CType(Me("krd_temp_rele"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_temp_rele") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_tiempo_entr_Scan() As String
            Get
                Return CType(Me("krd_tiempo_entr_Scan"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_tiempo_entr_Scan") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_tipo_lista() As String
            Get
                Return CType(Me("krd_tipo_lista"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_tipo_lista") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_tipo_nodo() As String
            Get
                Return CType(Me("krd_tipo_nodo"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_tipo_nodo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property krd_uni_temp() As String
            Get
                Return CType(Me("krd_uni_temp"), String)
            End Get
            Set(ByVal value As String)
                Me("krd_uni_temp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property lector_uart_gen() As String
            Get
                Return CType(Me("lector_uart_gen"), String)
            End Get
            Set(ByVal value As String)
                Me("lector_uart_gen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property limita_1_ticket_dia() As String
            Get
                Return CType(Me("limita_1_ticket_dia"), String)
            End Get
            Set(ByVal value As String)
                Me("limita_1_ticket_dia") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property loc_x() As String
            Get
                Return CType(Me("loc_x"), String)
            End Get
            Set(ByVal value As String)
                Me("loc_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property loc_y() As String
            Get
                Return CType(Me("loc_y"), String)
            End Get
            Set(ByVal value As String)
                Me("loc_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property m_izq() As Integer
            Get
                Return CType(Me("m_izq"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("m_izq") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property m_sup() As Integer
            Get
                Return CType(Me("m_sup"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("m_sup") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property maquina() As String
            Get
                Return CType(Me("maquina"), String)
            End Get
            Set(ByVal value As String)
                Me("maquina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property maximas_sanciones() As String
            Get
                Return CType(Me("maximas_sanciones"), String)
            End Get
            Set(ByVal value As String)
                Me("maximas_sanciones") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Min_bateria() As String
            Get
                Return CType(Me("Min_bateria"), String)
            End Get
            Set(ByVal value As String)
                Me("Min_bateria") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property minutos_alarma1() As String
            Get
                Return CType(Me("minutos_alarma1"), String)
            End Get
            Set(ByVal value As String)
                Me("minutos_alarma1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property minutos_alarma2() As String
            Get
                Return CType(Me("minutos_alarma2"), String)
            End Get
            Set(ByVal value As String)
                Me("minutos_alarma2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property minutos_monitorizacion() As String
            Get
                Return CType(Me("minutos_monitorizacion"), String)
            End Get
            Set(ByVal value As String)
                Me("minutos_monitorizacion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property mod_Es() As String
            Get
                Return CType(Me("mod_Es"), String)
            End Get
            Set(ByVal value As String)
                Me("mod_Es") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property modifi_long_tarj() As String
            Get
                Return CType(Me("modifi_long_tarj"), String)
            End Get
            Set(ByVal value As String)
                Me("modifi_long_tarj") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property modifi_long_tarj_cant() As String
            Get
                Return CType(Me("modifi_long_tarj_cant"), String)
            End Get
            Set(ByVal value As String)
                Me("modifi_long_tarj_cant") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Modo_Archivo_RFID() As String
            Get
                Return CType(Me("Modo_Archivo_RFID"), String)
            End Get
            Set(ByVal value As String)
                Me("Modo_Archivo_RFID") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Modo_Archivo_RFID_normal() As String
            Get
                Return CType(Me("Modo_Archivo_RFID_normal"), String)
            End Get
            Set(ByVal value As String)
                Me("Modo_Archivo_RFID_normal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property modo_domiciliacion() As Boolean
            Get
                Return CType(Me("modo_domiciliacion"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("modo_domiciliacion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Moni_bat_Tag() As String
            Get
                Return CType(Me("Moni_bat_Tag"), String)
            End Get
            Set(ByVal value As String)
                Me("Moni_bat_Tag") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_entrada_alarma1_op_email() As String
            Get
                Return CType(Me("monitorizar_entrada_alarma1_op_email"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_entrada_alarma1_op_email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_ENTRADA_alarma1_op_fichar_sal() As String
            Get
                Return CType(Me("monitorizar_ENTRADA_alarma1_op_fichar_sal"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_ENTRADA_alarma1_op_fichar_sal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_ENTRADA_alarma1_op_insertar_evento() As String
            Get
                Return CType(Me("monitorizar_ENTRADA_alarma1_op_insertar_evento"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_ENTRADA_alarma1_op_insertar_evento") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property monitorizar_ENTRADA_alarma1_tipo_hora() As Integer
            Get
                Return CType(Me("monitorizar_ENTRADA_alarma1_tipo_hora"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("monitorizar_ENTRADA_alarma1_tipo_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_entradas() As String
            Get
                Return CType(Me("monitorizar_entradas"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_entradas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_salidas() As String
            Get
                Return CType(Me("monitorizar_salidas"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_salidas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_salidas_alarma1_op_email() As String
            Get
                Return CType(Me("monitorizar_salidas_alarma1_op_email"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_salidas_alarma1_op_email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_Salidas_alarma1_op_fichar_sal() As String
            Get
                Return CType(Me("monitorizar_Salidas_alarma1_op_fichar_sal"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_Salidas_alarma1_op_fichar_sal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_Salidas_alarma1_op_insertar_evento() As String
            Get
                Return CType(Me("monitorizar_Salidas_alarma1_op_insertar_evento"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_Salidas_alarma1_op_insertar_evento") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property monitorizar_salidas_alarma1_tipo_hora() As Integer
            Get
                Return CType(Me("monitorizar_salidas_alarma1_tipo_hora"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("monitorizar_salidas_alarma1_tipo_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_Salidas_alarma2_op_Email() As String
            Get
                Return CType(Me("monitorizar_Salidas_alarma2_op_Email"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_Salidas_alarma2_op_Email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_salidas_Alarma2_op_fichar_Sal() As String
            Get
                Return CType(Me("monitorizar_salidas_Alarma2_op_fichar_Sal"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_salidas_Alarma2_op_fichar_Sal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_salidas_alarma2_op_insertar_Evento() As String
            Get
                Return CType(Me("monitorizar_salidas_alarma2_op_insertar_Evento"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_salidas_alarma2_op_insertar_Evento") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property monitorizar_salidas_alarma2_tipo_hora() As Integer
            Get
                Return CType(Me("monitorizar_salidas_alarma2_tipo_hora"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("monitorizar_salidas_alarma2_tipo_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property monitorizar_timers() As String
            Get
                Return CType(Me("monitorizar_timers"), String)
            End Get
            Set(ByVal value As String)
                Me("monitorizar_timers") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property mostrar_bienv() As String
            Get
                Return CType(Me("mostrar_bienv"), String)
            End Get
            Set(ByVal value As String)
                Me("mostrar_bienv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property mostrar_hora() As String
            Get
                Return CType(Me("mostrar_hora"), String)
            End Get
            Set(ByVal value As String)
                Me("mostrar_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property mostrar_llt_sp() As String
            Get
                Return CType(Me("mostrar_llt_sp"), String)
            End Get
            Set(ByVal value As String)
                Me("mostrar_llt_sp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property mostrar_ult_reg() As String
            Get
                Return CType(Me("mostrar_ult_reg"), String)
            End Get
            Set(ByVal value As String)
                Me("mostrar_ult_reg") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_bd() As String
            Get
                Return CType(Me("n_bd"), String)
            End Get
            Set(ByVal value As String)
                Me("n_bd") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_bd2() As String
            Get
                Return CType(Me("n_bd2"), String)
            End Get
            Set(ByVal value As String)
                Me("n_bd2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_comen_x() As String
            Get
                Return CType(Me("n_comen_x"), String)
            End Get
            Set(ByVal value As String)
                Me("n_comen_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_comen_y() As String
            Get
                Return CType(Me("n_comen_y"), String)
            End Get
            Set(ByVal value As String)
                Me("n_comen_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_d_T() As String
            Get
                Return CType(Me("n_d_T"), String)
            End Get
            Set(ByVal value As String)
                Me("n_d_T") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_fact_x() As String
            Get
                Return CType(Me("n_fact_x"), String)
            End Get
            Set(ByVal value As String)
                Me("n_fact_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_fact_y() As String
            Get
                Return CType(Me("n_fact_y"), String)
            End Get
            Set(ByVal value As String)
                Me("n_fact_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_serie() As String
            Get
                Return CType(Me("n_serie"), String)
            End Get
            Set(ByVal value As String)
                Me("n_serie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_soc_x() As String
            Get
                Return CType(Me("n_soc_x"), String)
            End Get
            Set(ByVal value As String)
                Me("n_soc_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_soc_y() As String
            Get
                Return CType(Me("n_soc_y"), String)
            End Get
            Set(ByVal value As String)
                Me("n_soc_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T1() As String
            Get
                Return CType(Me("n_u_T1"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T10() As String
            Get
                Return CType(Me("n_u_T10"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T10") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T11() As String
            Get
                Return CType(Me("n_u_T11"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T11") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T12() As String
            Get
                Return CType(Me("n_u_T12"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T12") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T13() As String
            Get
                Return CType(Me("n_u_T13"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T13") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T14() As String
            Get
                Return CType(Me("n_u_T14"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T14") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T15() As String
            Get
                Return CType(Me("n_u_T15"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T15") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T2() As String
            Get
                Return CType(Me("n_u_T2"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T3() As String
            Get
                Return CType(Me("n_u_T3"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T4() As String
            Get
                Return CType(Me("n_u_T4"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T5() As String
            Get
                Return CType(Me("n_u_T5"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T6() As String
            Get
                Return CType(Me("n_u_T6"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T7() As String
            Get
                Return CType(Me("n_u_T7"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T8() As String
            Get
                Return CType(Me("n_u_T8"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property n_u_T9() As String
            Get
                Return CType(Me("n_u_T9"), String)
            End Get
            Set(ByVal value As String)
                Me("n_u_T9") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property no_Foto() As String
            Get
                Return CType(Me("no_Foto"), String)
            End Get
            Set(ByVal value As String)
                Me("no_Foto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property no_globos() As String
            Get
                Return CType(Me("no_globos"), String)
            End Get
            Set(ByVal value As String)
                Me("no_globos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property no_hue_alta() As String
            Get
                Return CType(Me("no_hue_alta"), String)
            End Get
            Set(ByVal value As String)
                Me("no_hue_alta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property no_ident_cama_tpv() As String
            Get
                Return CType(Me("no_ident_cama_tpv"), String)
            End Get
            Set(ByVal value As String)
                Me("no_ident_cama_tpv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property No_NI() As String
            Get
                Return CType(Me("No_NI"), String)
            End Get
            Set(ByVal value As String)
                Me("No_NI") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property no_pases() As String
            Get
                Return CType(Me("no_pases"), String)
            End Get
            Set(ByVal value As String)
                Me("no_pases") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property nom_x() As String
            Get
                Return CType(Me("nom_x"), String)
            End Get
            Set(ByVal value As String)
                Me("nom_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property nom_y() As String
            Get
                Return CType(Me("nom_y"), String)
            End Get
            Set(ByVal value As String)
                Me("nom_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property nombre_cli_x() As String
            Get
                Return CType(Me("nombre_cli_x"), String)
            End Get
            Set(ByVal value As String)
                Me("nombre_cli_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Nombre_cli_y() As String
            Get
                Return CType(Me("Nombre_cli_y"), String)
            End Get
            Set(ByVal value As String)
                Me("Nombre_cli_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property nombre_correo_desde() As String
            Get
                Return CType(Me("nombre_correo_desde"), String)
            End Get
            Set(ByVal value As String)
                Me("nombre_correo_desde") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("---")> _
        Public Property nombre_fondo() As String
            Get
                Return CType(Me("nombre_fondo"), String)
            End Get
            Set(ByVal value As String)
                Me("nombre_fondo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property obligatoria_factura() As String
            Get
                Return CType(Me("obligatoria_factura"), String)
            End Get
            Set(ByVal value As String)
                Me("obligatoria_factura") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property pass_cv() As String
            Get
                Return CType(Me("pass_cv"), String)
            End Get
            Set(ByVal value As String)
                Me("pass_cv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property pass_Servidor_local() As String
            Get
                Return CType(Me("pass_Servidor_local"), String)
            End Get
            Set(ByVal value As String)
                Me("pass_Servidor_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property pass_Servidor_principal() As String
            Get
                Return CType(Me("pass_Servidor_principal"), String)
            End Get
            Set(ByVal value As String)
                Me("pass_Servidor_principal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property password() As String
            Get
                Return CType(Me("password"), String)
            End Get
            Set(ByVal value As String)
                Me("password") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property permitir_dni() As String
            Get
                Return CType(Me("permitir_dni"), String)
            End Get
            Set(ByVal value As String)
                Me("permitir_dni") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3306")> _
        Public Property port_servidor_local() As String
            Get
                Return CType(Me("port_servidor_local"), String)
            End Get
            Set(ByVal value As String)
                Me("port_servidor_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3306")> _
        Public Property port_servidor_principal() As String
            Get
                Return CType(Me("port_servidor_principal"), String)
            End Get
            Set(ByVal value As String)
                Me("port_servidor_principal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property prueba() As String
            Get
                Return CType(Me("prueba"), String)
            End Get
            Set(ByVal value As String)
                Me("prueba") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Puerto_cajon() As String
            Get
                Return CType(Me("Puerto_cajon"), String)
            End Get
            Set(ByVal value As String)
                Me("Puerto_cajon") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Puerto_KRD13m() As String
            Get
                Return CType(Me("Puerto_KRD13m"), String)
            End Get
            Set(ByVal value As String)
                Me("Puerto_KRD13m") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property reconstruir_huellas() As String
            Get
                Return CType(Me("reconstruir_huellas"), String)
            End Get
            Set(ByVal value As String)
                Me("reconstruir_huellas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property rEG_TAgRFIDA() As String
            Get
                Return CType(Me("rEG_TAgRFIDA"), String)
            End Get
            Set(ByVal value As String)
                Me("rEG_TAgRFIDA") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property registrado() As String
            Get
                Return CType(Me("registrado"), String)
            End Get
            Set(ByVal value As String)
                Me("registrado") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property reinicio_automatico() As String
            Get
                Return CType(Me("reinicio_automatico"), String)
            End Get
            Set(ByVal value As String)
                Me("reinicio_automatico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property resolucion() As Boolean
            Get
                Return CType(Me("resolucion"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("resolucion") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property RSSI_minimo() As String
            Get
                Return CType(Me("RSSI_minimo"), String)
            End Get
            Set(ByVal value As String)
                Me("RSSI_minimo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_anexo() As String
            Get
                Return CType(Me("ruta_anexo"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_anexo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_comp_servidor_local() As String
            Get
                Return CType(Me("ruta_comp_servidor_local"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_comp_servidor_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_comp_servidor_principal() As String
            Get
                Return CType(Me("ruta_comp_servidor_principal"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_comp_servidor_principal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_publi_pantalla() As String
            Get
                Return CType(Me("ruta_publi_pantalla"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_publi_pantalla") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_publi_pie() As String
            Get
                Return CType(Me("ruta_publi_pie"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_publi_pie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ruta_web_link() As String
            Get
                Return CType(Me("ruta_web_link"), String)
            End Get
            Set(ByVal value As String)
                Me("ruta_web_link") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sala_x() As String
            Get
                Return CType(Me("sala_x"), String)
            End Get
            Set(ByVal value As String)
                Me("sala_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sala_y() As String
            Get
                Return CType(Me("sala_y"), String)
            End Get
            Set(ByVal value As String)
                Me("sala_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property seg_act_pantalla() As String
            Get
                Return CType(Me("seg_act_pantalla"), String)
            End Get
            Set(ByVal value As String)
                Me("seg_act_pantalla") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property seg_act_reservas() As String
            Get
                Return CType(Me("seg_act_reservas"), String)
            End Get
            Set(ByVal value As String)
                Me("seg_act_reservas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("0")> _
        Public Property seo_entr_eti() As Integer
            Get
                Return CType(Me("seo_entr_eti"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("seo_entr_eti") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Serie_facturas() As String
            Get
                Return CType(Me("Serie_facturas"), String)
            End Get
            Set(ByVal value As String)
                Me("Serie_facturas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property servidor() As String
            Get
                Return CType(Me("servidor"), String)
            End Get
            Set(ByVal value As String)
                Me("servidor") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Simbolo_moneda() As String
            Get
                Return CType(Me("Simbolo_moneda"), String)
            End Get
            Set(ByVal value As String)
                Me("Simbolo_moneda") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property sist_web_link() As String
            Get
                Return CType(Me("sist_web_link"), String)
            End Get
            Set(ByVal value As String)
                Me("sist_web_link") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Sistema_Huellas_nuevo() As String
            Get
                Return CType(Me("Sistema_Huellas_nuevo"), String)
            End Get
            Set(ByVal value As String)
                Me("Sistema_Huellas_nuevo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_cli_x() As String
            Get
                Return CType(Me("t_cli_x"), String)
            End Get
            Set(ByVal value As String)
                Me("t_cli_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_cli_y() As String
            Get
                Return CType(Me("t_cli_y"), String)
            End Get
            Set(ByVal value As String)
                Me("t_cli_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_apell() As String
            Get
                Return CType(Me("t_fuen_apell"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_apell") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_cif_clie() As String
            Get
                Return CType(Me("t_fuen_cif_clie"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_cif_clie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_cif_empre() As String
            Get
                Return CType(Me("t_fuen_cif_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_cif_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_direcc_cli() As String
            Get
                Return CType(Me("t_fuen_direcc_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_direcc_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_direcc_empre() As String
            Get
                Return CType(Me("t_fuen_direcc_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_direcc_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_email() As String
            Get
                Return CType(Me("t_fuen_email"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_emal() As String
            Get
                Return CType(Me("t_fuen_emal"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_emal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_empre() As String
            Get
                Return CType(Me("t_fuen_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_esta() As String
            Get
                Return CType(Me("t_fuen_esta"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_esta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_f_alta() As String
            Get
                Return CType(Me("t_fuen_f_alta"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_f_alta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_fecha_hora() As String
            Get
                Return CType(Me("t_fuen_fecha_hora"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_fecha_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_id_cli() As String
            Get
                Return CType(Me("t_fuen_id_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_id_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_loc() As String
            Get
                Return CType(Me("t_fuen_loc"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_loc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_n_comen() As String
            Get
                Return CType(Me("t_fuen_n_comen"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_n_comen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_n_fact() As String
            Get
                Return CType(Me("t_fuen_n_fact"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_n_fact") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_n_soc() As String
            Get
                Return CType(Me("t_fuen_n_soc"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_n_soc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_nom() As String
            Get
                Return CType(Me("t_fuen_nom"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_nom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_nom_cli() As String
            Get
                Return CType(Me("t_fuen_nom_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_nom_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_sala() As String
            Get
                Return CType(Me("t_fuen_sala"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_sala") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_t_cli() As String
            Get
                Return CType(Me("t_fuen_t_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_t_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")> _
        Public Property t_fuen_tele() As String
            Get
                Return CType(Me("t_fuen_tele"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_tele") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_telefono_cli() As String
            Get
                Return CType(Me("t_fuen_telefono_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_telefono_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property t_fuen_telefono_empre() As String
            Get
                Return CType(Me("t_fuen_telefono_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("t_fuen_telefono_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_apell() As String
            Get
                Return CType(Me("tama_fuen_apell"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_apell") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_cif_clie() As String
            Get
                Return CType(Me("tama_fuen_cif_clie"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_cif_clie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_cif_empre() As String
            Get
                Return CType(Me("tama_fuen_cif_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_cif_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_direcc_cli() As String
            Get
                Return CType(Me("tama_fuen_direcc_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_direcc_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_direcc_empre() As String
            Get
                Return CType(Me("tama_fuen_direcc_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_direcc_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_email() As String
            Get
                Return CType(Me("tama_fuen_email"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_empre() As String
            Get
                Return CType(Me("tama_fuen_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_esta() As String
            Get
                Return CType(Me("tama_fuen_esta"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_esta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_f_alta() As String
            Get
                Return CType(Me("tama_fuen_f_alta"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_f_alta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_fecha_hora() As String
            Get
                Return CType(Me("tama_fuen_fecha_hora"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_fecha_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_id_cli() As String
            Get
                Return CType(Me("tama_fuen_id_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_id_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_loc() As String
            Get
                Return CType(Me("tama_fuen_loc"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_loc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_n_comen() As String
            Get
                Return CType(Me("tama_fuen_n_comen"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_n_comen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_n_fact() As String
            Get
                Return CType(Me("tama_fuen_n_fact"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_n_fact") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_n_soc() As String
            Get
                Return CType(Me("tama_fuen_n_soc"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_n_soc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_nom() As String
            Get
                Return CType(Me("tama_fuen_nom"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_nom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_nom_cli() As String
            Get
                Return CType(Me("tama_fuen_nom_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_nom_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_sala() As String
            Get
                Return CType(Me("tama_fuen_sala"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_sala") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_t_cli() As String
            Get
                Return CType(Me("tama_fuen_t_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_t_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("10")> _
        Public Property tama_fuen_tele() As String
            Get
                Return CType(Me("tama_fuen_tele"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_tele") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_telefono_cli() As String
            Get
                Return CType(Me("tama_fuen_telefono_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_telefono_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tama_fuen_telefono_empre() As String
            Get
                Return CType(Me("tama_fuen_telefono_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("tama_fuen_telefono_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tele_x() As String
            Get
                Return CType(Me("tele_x"), String)
            End Get
            Set(ByVal value As String)
                Me("tele_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tele_y() As String
            Get
                Return CType(Me("tele_y"), String)
            End Get
            Set(ByVal value As String)
                Me("tele_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property telefono_cli_x() As String
            Get
                Return CType(Me("telefono_cli_x"), String)
            End Get
            Set(ByVal value As String)
                Me("telefono_cli_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property telefono_cli_y() As String
            Get
                Return CType(Me("telefono_cli_y"), String)
            End Get
            Set(ByVal value As String)
                Me("telefono_cli_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property telefono_empre_x() As String
            Get
                Return CType(Me("telefono_empre_x"), String)
            End Get
            Set(ByVal value As String)
                Me("telefono_empre_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property telefono_empre_y() As String
            Get
                Return CType(Me("telefono_empre_y"), String)
            End Get
            Set(ByVal value As String)
                Me("telefono_empre_y") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property temp() As String
            Get
                Return CType(Me("temp"), String)
            End Get
            Set(ByVal value As String)
                Me("temp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property text_def_p_f() As String
            Get
                Return CType(Me("text_def_p_f"), String)
            End Get
            Set(ByVal value As String)
                Me("text_def_p_f") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property ticket_ivas() As Boolean
            Get
                Return CType(Me("ticket_ivas"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ticket_ivas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("5")> _
        Public Property tiempo_display_t1() As Integer
            Get
                Return CType(Me("tiempo_display_t1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("tiempo_display_t1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("3")> _
        Public Property tiempo_timeout() As Integer
            Get
                Return CType(Me("tiempo_timeout"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("tiempo_timeout") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tiene_impre_cocina() As String
            Get
                Return CType(Me("tiene_impre_cocina"), String)
            End Get
            Set(ByVal value As String)
                Me("tiene_impre_cocina") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tipo_impr_fact() As String
            Get
                Return CType(Me("tipo_impr_fact"), String)
            End Get
            Set(ByVal value As String)
                Me("tipo_impr_fact") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tipo_sist_web_link() As String
            Get
                Return CType(Me("tipo_sist_web_link"), String)
            End Get
            Set(ByVal value As String)
                Me("tipo_sist_web_link") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp1() As String
            Get
                Return CType(Me("tp1"), String)
            End Get
            Set(ByVal value As String)
                Me("tp1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp2() As String
            Get
                Return CType(Me("tp2"), String)
            End Get
            Set(ByVal value As String)
                Me("tp2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp3() As String
            Get
                Return CType(Me("tp3"), String)
            End Get
            Set(ByVal value As String)
                Me("tp3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp4() As String
            Get
                Return CType(Me("tp4"), String)
            End Get
            Set(ByVal value As String)
                Me("tp4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp5() As String
            Get
                Return CType(Me("tp5"), String)
            End Get
            Set(ByVal value As String)
                Me("tp5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp6() As String
            Get
                Return CType(Me("tp6"), String)
            End Get
            Set(ByVal value As String)
                Me("tp6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp7() As String
            Get
                Return CType(Me("tp7"), String)
            End Get
            Set(ByVal value As String)
                Me("tp7") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property tp8() As String
            Get
                Return CType(Me("tp8"), String)
            End Get
            Set(ByVal value As String)
                Me("tp8") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ult_version_Autorizada() As String
            Get
                Return CType(Me("ult_version_Autorizada"), String)
            End Get
            Set(ByVal value As String)
                Me("ult_version_Autorizada") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property ultimo_reinicio_Automatico() As String
            Get
                Return CType(Me("ultimo_reinicio_Automatico"), String)
            End Get
            Set(ByVal value As String)
                Me("ultimo_reinicio_Automatico") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usa_carta_virtual() As String
            Get
                Return CType(Me("usa_carta_virtual"), String)
            End Get
            Set(ByVal value As String)
                Me("usa_carta_virtual") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property Usa_KRD13_m() As String
            Get
                Return CType(Me("Usa_KRD13_m"), String)
            End Get
            Set(ByVal value As String)
                Me("Usa_KRD13_m") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usa_puertas() As String
            Get
                Return CType(Me("usa_puertas"), String)
            End Get
            Set(ByVal value As String)
                Me("usa_puertas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usar_boton_varios() As String
            Get
                Return CType(Me("usar_boton_varios"), String)
            End Get
            Set(ByVal value As String)
                Me("usar_boton_varios") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property Usar_calendario() As Boolean
            Get
                Return CType(Me("Usar_calendario"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Usar_calendario") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usar_publi_paginas_vent_reservas() As String
            Get
                Return CType(Me("usar_publi_paginas_vent_reservas"), String)
            End Get
            Set(ByVal value As String)
                Me("usar_publi_paginas_vent_reservas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usar_publi_pie_vent_reservas() As String
            Get
                Return CType(Me("usar_publi_pie_vent_reservas"), String)
            End Get
            Set(ByVal value As String)
                Me("usar_publi_pie_vent_reservas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property usar_tpv() As Boolean
            Get
                Return CType(Me("usar_tpv"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("usar_tpv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("root")> _
        Public Property usuario_local() As String
            Get
                Return CType(Me("usuario_local"), String)
            End Get
            Set(ByVal value As String)
                Me("usuario_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("root")> _
        Public Property usuario_principal() As String
            Get
                Return CType(Me("usuario_principal"), String)
            End Get
            Set(ByVal value As String)
                Me("usuario_principal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("127.0.0.1")> _
        Public Property servidor_correo() As String
            Get
                Return CType(Me("servidor_correo"), String)
            End Get
            Set(ByVal value As String)
                Me("servidor_correo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_cod_acc_Temp() As String
            Get
                Return CType(Me("v_cod_acc_Temp"), String)
            End Get
            Set(ByVal value As String)
                Me("v_cod_acc_Temp") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_confi_tpv() As String
            Get
                Return CType(Me("v_confi_tpv"), String)
            End Get
            Set(ByVal value As String)
                Me("v_confi_tpv") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_depa() As String
            Get
                Return CType(Me("v_depa"), String)
            End Get
            Set(ByVal value As String)
                Me("v_depa") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_fam_art() As String
            Get
                Return CType(Me("v_fam_art"), String)
            End Get
            Set(ByVal value As String)
                Me("v_fam_art") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_ho_cal() As String
            Get
                Return CType(Me("v_ho_cal"), String)
            End Get
            Set(ByVal value As String)
                Me("v_ho_cal") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_lista_Acc() As String
            Get
                Return CType(Me("v_lista_Acc"), String)
            End Get
            Set(ByVal value As String)
                Me("v_lista_Acc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_lista_fich() As String
            Get
                Return CType(Me("v_lista_fich"), String)
            End Get
            Set(ByVal value As String)
                Me("v_lista_fich") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_lista_inci() As String
            Get
                Return CType(Me("v_lista_inci"), String)
            End Get
            Set(ByVal value As String)
                Me("v_lista_inci") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_local() As String
            Get
                Return CType(Me("v_local"), String)
            End Get
            Set(ByVal value As String)
                Me("v_local") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_of_sto() As String
            Get
                Return CType(Me("v_of_sto"), String)
            End Get
            Set(ByVal value As String)
                Me("v_of_sto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_reser() As String
            Get
                Return CType(Me("v_reser"), String)
            End Get
            Set(ByVal value As String)
                Me("v_reser") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_usuarios() As String
            Get
                Return CType(Me("v_usuarios"), String)
            End Get
            Set(ByVal value As String)
                Me("v_usuarios") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property v_ventas() As String
            Get
                Return CType(Me("v_ventas"), String)
            End Get
            Set(ByVal value As String)
                Me("v_ventas") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_apell() As Boolean
            Get
                Return CType(Me("visi_apell"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_apell") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_c_b_ns() As Boolean
            Get
                Return CType(Me("visi_c_b_ns"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_c_b_ns") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_cif_clie() As String
            Get
                Return CType(Me("visi_cif_clie"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_cif_clie") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_cif_empre() As String
            Get
                Return CType(Me("visi_cif_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_cif_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_direcc_cli() As String
            Get
                Return CType(Me("visi_direcc_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_direcc_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_direcc_empre() As String
            Get
                Return CType(Me("visi_direcc_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_direcc_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_email() As Boolean
            Get
                Return CType(Me("visi_email"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_email") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_empre() As Boolean
            Get
                Return CType(Me("visi_empre"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_esta() As Boolean
            Get
                Return CType(Me("visi_esta"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_esta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_f_alta() As Boolean
            Get
                Return CType(Me("visi_f_alta"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_f_alta") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_fecha_hora() As String
            Get
                Return CType(Me("visi_fecha_hora"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_fecha_hora") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_foto() As Boolean
            Get
                Return CType(Me("visi_foto"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_foto") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_id_cli() As Boolean
            Get
                Return CType(Me("visi_id_cli"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_id_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_loc() As String
            Get
                Return CType(Me("visi_loc"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_loc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_n_comen() As String
            Get
                Return CType(Me("visi_n_comen"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_n_comen") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_n_fact() As String
            Get
                Return CType(Me("visi_n_fact"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_n_fact") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_n_soc() As Boolean
            Get
                Return CType(Me("visi_n_soc"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_n_soc") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_nom() As Boolean
            Get
                Return CType(Me("visi_nom"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_nom") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_nom_cli() As String
            Get
                Return CType(Me("visi_nom_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_nom_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_sala() As String
            Get
                Return CType(Me("visi_sala"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_sala") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_t_cli() As Boolean
            Get
                Return CType(Me("visi_t_cli"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_t_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property visi_tele() As Boolean
            Get
                Return CType(Me("visi_tele"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("visi_tele") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_telefono_cli() As String
            Get
                Return CType(Me("visi_telefono_cli"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_telefono_cli") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property visi_telefono_empre() As String
            Get
                Return CType(Me("visi_telefono_empre"), String)
            End Get
            Set(ByVal value As String)
                Me("visi_telefono_empre") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("25")> _
        Public Property puerto_correo() As String
            Get
                Return CType(Me("puerto_correo"), String)
            End Get
            Set(ByVal value As String)
                Me("puerto_correo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("False")> _
        Public Property autenticacion_correo() As Boolean
            Get
                Return CType(Me("autenticacion_correo"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("autenticacion_correo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property usuario_correo() As String
            Get
                Return CType(Me("usuario_correo"), String)
            End Get
            Set(ByVal value As String)
                Me("usuario_correo") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("")> _
        Public Property password_correo() As String
            Get
                Return CType(Me("password_correo"), String)
            End Get
            Set(ByVal value As String)
                Me("password_correo") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
        Friend ReadOnly Property Settings() As Global.VelveNor.My.MySettings
            Get
                Return Global.VelveNor.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
