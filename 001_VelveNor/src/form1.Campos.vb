Partial Public Class form1
    Inherits System.Windows.Forms.Form

    ' Estado de los terminales 1 a 15 (menu del teclado, identificacion por ID/clave/DNI, incidencias,
    ' fichajes, huellas), declarado como el de los terminales que ya lo tienen.

    Dim num_menu_term_5 As String
    Dim num_menu_term_6 As String
    Dim num_menu_term_7 As String
    Dim num_menu_term_8 As String
    Dim num_menu_term_9 As String
    Dim num_menu_term_10 As String
    Dim num_menu_term_11 As String
    Dim num_menu_term_12 As String
    Dim num_menu_term_13 As String
    Dim num_menu_term_14 As String
    Dim num_menu_term_15 As String

    Dim id_usu_deID As String
    Dim id_usu_deID2 As String
    Dim id_usu_deID3 As String
    Dim id_usu_deID4 As String
    Dim id_usu_deID5 As String
    Dim id_usu_deID6 As String
    Dim id_usu_deID7 As String
    Dim id_usu_deID8 As String
    Dim id_usu_deID9 As String
    Dim id_usu_deID10 As String
    Dim id_usu_deID11 As String
    Dim id_usu_deID12 As String
    Dim id_usu_deID13 As String
    Dim id_usu_deID14 As String
    Dim id_usu_deID15 As String

    Dim pass_usu_depass As String
    Dim pass_usu_depass2 As String
    Dim pass_usu_depass3 As String
    Dim pass_usu_depass4 As String
    Dim pass_usu_depass5 As String
    Dim pass_usu_depass6 As String
    Dim pass_usu_depass7 As String
    Dim pass_usu_depass8 As String
    Dim pass_usu_depass9 As String
    Dim pass_usu_depass10 As String
    Dim pass_usu_depass11 As String
    Dim pass_usu_depass12 As String
    Dim pass_usu_depass13 As String
    Dim pass_usu_depass14 As String
    Dim pass_usu_depass15 As String

    Dim DNI_usu_deID As String
    Dim DNI_usu_deID3 As String
    Dim DNI_usu_deID4 As String
    Dim DNI_usu_deID5 As String
    Dim DNI_usu_deID6 As String
    Dim DNI_usu_deID7 As String
    Dim DNI_usu_deID8 As String
    Dim DNI_usu_deID10 As String
    Dim DNI_usu_deID11 As String
    Dim DNI_usu_deID12 As String
    Dim DNI_usu_deID13 As String
    Dim DNI_usu_deID14 As String
    Dim DNI_usu_deID15 As String

    Dim cod_acc_term_1 As String
    Dim cod_acc_term_2 As String
    Dim cod_acc_term_3 As String
    Dim cod_acc_term_4 As String
    Dim cod_acc_term_5 As String
    Dim cod_acc_term_6 As String
    Dim cod_acc_term_7 As String
    Dim cod_acc_term_8 As String
    Dim cod_acc_term_9 As String
    Dim cod_acc_term_10 As String
    Dim cod_acc_term_11 As String
    Dim cod_acc_term_12 As String
    Dim cod_acc_term_13 As String
    Dim cod_acc_term_14 As String
    Dim cod_acc_term_15 As String

    Dim seg_fich As String
    Dim seg_fich2 As String
    Dim seg_fich3 As String
    Dim seg_fich4 As String
    Dim seg_fich5 As String
    Dim seg_fich6 As String
    Dim seg_fich7 As String
    Dim seg_fich8 As String
    Dim seg_fich9 As String
    Dim seg_fich10 As String
    Dim seg_fich11 As String
    Dim seg_fich12 As String
    Dim seg_fich13 As String
    Dim seg_fich14 As String
    Dim seg_fich15 As String

    Dim timeout_t1 As Integer
    Dim timeout_t2 As Integer
    Dim timeout_t3 As Integer
    Dim timeout_t4 As Integer
    Dim timeout_t5 As Integer
    Dim timeout_t6 As Integer
    Dim timeout_t7 As Integer
    Dim timeout_t8 As Integer
    Dim timeout_t9 As Integer
    Dim timeout_t10 As Integer
    Dim timeout_t11 As Integer
    Dim timeout_t12 As Integer
    Dim timeout_t13 As Integer
    Dim timeout_t14 As Integer
    Dim timeout_t15 As Integer

    Dim desconex_t1 As Boolean
    Dim desconex_t2 As Boolean
    Dim desconex_t3 As Boolean
    Dim desconex_t4 As Boolean
    Dim desconex_t5 As Boolean
    Dim desconex_t6 As Boolean
    Dim desconex_t7 As Boolean
    Dim desconex_t8 As Boolean
    Dim desconex_t9 As Boolean
    Dim desconex_t10 As Boolean
    Dim desconex_t11 As Boolean
    Dim desconex_t12 As Boolean
    Dim desconex_t13 As Boolean
    Dim desconex_t14 As Boolean
    Dim desconex_t15 As Boolean

    Dim usando_t7 As Boolean
    Dim usando_t8 As Boolean
    Dim usando_t9 As Boolean
    Dim usando_t10 As Boolean
    Dim usando_t11 As Boolean
    Dim usando_t12 As Boolean
    Dim usando_t13 As Boolean
    Dim usando_t14 As Boolean
    Dim usando_t15 As Boolean

    Dim w6 As Integer
    Dim w8 As Integer
    Dim w9 As Integer
    Dim w10 As Integer
    Dim w11 As Integer
    Dim w12 As Integer
    Dim w13 As Integer
    Dim w14 As Integer
    Dim w15 As Integer

    Dim l1 As String
    Dim l2 As String
    Dim l3 As String
    Dim l4 As String
    Dim l5 As String
    Dim l6 As String
    Dim l7 As String
    Dim l8 As String
    Dim l9 As String
    Dim l10 As String
    Dim l11 As String
    Dim l12 As String
    Dim l13 As String
    Dim l14 As String
    Dim l15 As String

    Dim Estado2 As String
    Dim Estado3 As String
    Dim Estado4 As String
    Dim Estado5 As String
    Dim Estado6 As String
    Dim Estado7 As String
    Dim Estado9 As String
    Dim Estado10 As String
    Dim Estado11 As String
    Dim Estado12 As String
    Dim Estado13 As String
    Dim Estado14 As String
    Dim Estado15 As String

    Dim estadoinc2 As String
    Dim estadoinc3 As String
    Dim estadoinc4 As String
    Dim estadoinc5 As String
    Dim estadoinc6 As String
    Dim estadoinc7 As String
    Dim estadoinc9 As String
    Dim estadoinc10 As String
    Dim estadoinc14 As String
    Dim estadoinc15 As String

    Dim inci_term1 As String
    Dim inci_term2 As String
    Dim inci_term3 As String
    Dim inci_term4 As String
    Dim inci_term5 As String
    Dim inci_term6 As String
    Dim inci_term7 As String
    Dim inci_term9 As String
    Dim inci_term10 As String
    Dim inci_term11 As String
    Dim inci_term12 As String
    Dim inci_term13 As String
    Dim inci_term14 As String
    Dim inci_term15 As String

    Dim inci_act_term1 As String
    Dim inci_act_term2 As String
    Dim inci_act_term3 As String
    Dim inci_act_term4 As String
    Dim inci_act_term5 As String
    Dim inci_act_term6 As String
    Dim inci_act_term7 As String
    Dim inci_act_term9 As String
    Dim inci_act_term10 As String
    Dim inci_act_term14 As String
    Dim inci_act_term15 As String

    Dim estinciden_term1 As String
    Dim estinciden_term2 As String
    Dim estinciden_term3 As String
    Dim estinciden_term4 As String
    Dim estinciden_term5 As String
    Dim estinciden_term6 As String
    Dim estinciden_term7 As String
    Dim estinciden_term9 As String
    Dim estinciden_term10 As String
    Dim estinciden_term11 As String
    Dim estinciden_term12 As String
    Dim estinciden_term13 As String
    Dim estinciden_term14 As String
    Dim estinciden_term15 As String

    Dim idi_ult_inci_term1 As String
    Dim idi_ult_inci_term2 As String
    Dim idi_ult_inci_term3 As String
    Dim idi_ult_inci_term4 As String
    Dim idi_ult_inci_term5 As String
    Dim idi_ult_inci_term6 As String
    Dim idi_ult_inci_term7 As String
    Dim idi_ult_inci_term8 As String
    Dim idi_ult_inci_term9 As String
    Dim idi_ult_inci_term10 As String
    Dim idi_ult_inci_term11 As String
    Dim idi_ult_inci_term12 As String
    Dim idi_ult_inci_term13 As String
    Dim idi_ult_inci_term14 As String
    Dim idi_ult_inci_term15 As String

    Dim tiemp_inci_term1 As String
    Dim tiemp_inci_term2 As String
    Dim tiemp_inci_term3 As String
    Dim tiemp_inci_term4 As String
    Dim tiemp_inci_term5 As String
    Dim tiemp_inci_term6 As String
    Dim tiemp_inci_term7 As String
    Dim tiemp_inci_term10 As String
    Dim tiemp_inci_term14 As String
    Dim tiemp_inci_term15 As String

    Dim tiempo_fichaje_term1 As String
    Dim tiempo_fichaje_term3 As String
    Dim tiempo_fichaje_term4 As String
    Dim tiempo_fichaje_term5 As String
    Dim tiempo_fichaje_term7 As String
    Dim tiempo_fichaje_term9 As String
    Dim tiempo_fichaje_term11 As String
    Dim tiempo_fichaje_term12 As String
    Dim tiempo_fichaje_term13 As String
    Dim tiempo_fichaje_term14 As String
    Dim tiempo_fichaje_term15 As String

    Dim nhorariora_usu_term1 As String
    Dim nhorariora_usu_term2 As String
    Dim nhorariora_usu_term3 As String
    Dim nhorariora_usu_term4 As String
    Dim nhorariora_usu_term5 As String
    Dim nhorariora_usu_term6 As String
    Dim nhorariora_usu_term7 As String
    Dim nhorariora_usu_term9 As String
    Dim nhorariora_usu_term10 As String
    Dim nhorariora_usu_term14 As String
    Dim nhorariora_usu_term15 As String

    Dim acchorario As String
    Dim acchorario2 As String
    Dim acchorario3 As String
    Dim acchorario4 As String
    Dim acchorario5 As String
    Dim acchorario6 As String
    Dim acchorario7 As String
    Dim acchorario9 As String
    Dim acchorario10 As String
    Dim acchorario14 As String
    Dim acchorario15 As String

    Dim accporhora As Boolean
    Dim accporhora2 As Boolean
    Dim accporhora3 As Boolean
    Dim accporhora4 As Boolean
    Dim accporhora5 As Boolean
    Dim accporhora6 As Boolean
    Dim accporhora7 As Boolean
    Dim accporhora9 As Boolean
    Dim accporhora10 As Boolean
    Dim accporhora14 As Boolean
    Dim accporhora15 As Boolean

    Dim b10enprocesoa3 As Boolean
    Dim b11enprocesoa3 As Boolean
    Dim b12enprocesoa3 As Boolean
    Dim b13enprocesoa3 As Boolean
    Dim b14enprocesoa3 As Boolean
    Dim b15enprocesoa3 As Boolean
    Dim b5enprocesoa3 As Boolean
    Dim b6enprocesoa3 As Boolean
    Dim b7enprocesoa3 As Boolean
    Dim b8enprocesoa3 As Boolean
    Dim b9enprocesoa3 As Boolean

    Dim sHuellaBio1 As String
    Dim sHuellaBio110 As String
    Dim sHuellaBio111 As String
    Dim sHuellaBio112 As String
    Dim sHuellaBio113 As String
    Dim sHuellaBio114 As String
    Dim sHuellaBio115 As String
    Dim sHuellaBio12 As String
    Dim sHuellaBio13 As String
    Dim sHuellaBio14 As String
    Dim sHuellaBio15 As String
    Dim sHuellaBio16 As String
    Dim sHuellaBio17 As String
    Dim sHuellaBio18 As String
    Dim sHuellaBio19 As String
    Dim sHuellaBio2 As String
    Dim sHuellaBio210 As String
    Dim sHuellaBio211 As String
    Dim sHuellaBio212 As String
    Dim sHuellaBio213 As String
    Dim sHuellaBio214 As String
    Dim sHuellaBio215 As String
    Dim sHuellaBio22 As String
    Dim sHuellaBio23 As String
    Dim sHuellaBio24 As String
    Dim sHuellaBio25 As String
    Dim sHuellaBio26 As String
    Dim sHuellaBio27 As String
    Dim sHuellaBio28 As String
    Dim sHuellaBio29 As String

    Dim sUserFIRb As String
    Dim sUserFIRb2 As String
    Dim sUserFIRb3 As String
    Dim sUserFIRb4 As String
    Dim sUserFIRb5 As String
    Dim sUserFIRb6 As String
    Dim sUserFIRb7 As String
    Dim sUserFIRb8 As String
    Dim sUserFIRb9 As String
    Dim sUserFIRb10 As String
    Dim sUserFIRb11 As String
    Dim sUserFIRb12 As String
    Dim sUserFIRb13 As String
    Dim sUserFIRb14 As String
    Dim sUserFIRb15 As String

    Dim acc_dll As Byte
    Dim acc_dll2 As Byte
    Dim acc_dll3 As Byte
    Dim acc_dll4 As Byte
    Dim acc_dll5 As Byte
    Dim acc_dll6 As Byte
    Dim acc_dll7 As Byte
    Dim acc_dll8 As Byte
    Dim acc_dll9 As Byte
    Dim acc_dll10 As Byte
    Dim acc_dll11 As Byte
    Dim acc_dll12 As Byte
    Dim acc_dll13 As Byte
    Dim acc_dll14 As Byte
    Dim acc_dll15 As Byte

    Dim cont_act_desc6 As Integer
    Dim cont_act_desc8 As Integer
    Dim cont_act_desc9 As Integer

    ' Terminal 1 y 5 (CodeSearch / CodeSearch5)
    Dim APBDF_1 As String
    Dim APBDF_5 As String
    Dim acc_1_ok As Boolean
    Dim acc_5_ok As Boolean
    Dim fecha_limite1 As Date
    Dim fecha_limite5 As Date
    Public imagen_u_t_1() As Byte
    Public imagen_u_t_5() As Byte
    Dim max_acc_dia_1, max_acc_mes_1, max_acc_semana_1 As Integer
    Dim max_acc_dia_5, max_acc_mes_5 As Integer
    Dim ult_id1 As String
    Dim ult_hora1 As DateTime
    Dim pass_usu_term5 As String
    Dim b2enprocesoa5 As Boolean
    Dim enprocesoa3 As Boolean
    Dim inciden As String

    ' Lectores por puerta y ultimo acceso mostrado
    Public control_lectores As Boolean
    Public datos_mostrar As String
    Public fecha_mostrar As DateTime
    Public imagen_mostrar() As Byte
    Public term_mostrar As String
    Public tipo_mostrar As String
    Public usu_mostrar As String

    Dim bEspAnsDisOBar As Boolean
    Dim en_proceso_rev_cpower As Boolean
    Dim proceso_Arc_rfid As Boolean
    Dim proceso_arc_rfid_normal As Boolean
    Dim postcarga As Boolean
    Public versionbd As String
    Public id_usuario_licencia As String
    Public m As Integer
    Dim x As Integer

    ' Aparecen al declarar los anteriores (terminales 2, 6, 8 a 13)
    Dim DNI_usu_deID2 As String
    Dim Estado8 As String
    Dim acchorario8, acchorario11, acchorario12, acchorario13 As String
    Dim accporhora8, accporhora11, accporhora12, accporhora13 As Boolean
    Dim estadoinc8, estadoinc11, estadoinc12, estadoinc13 As String
    Dim inci_term8, estinciden_term8 As String
    Dim inci_act_term8, inci_act_term11, inci_act_term12, inci_act_term13 As String
    Dim nhorariora_usu_term8, nhorariora_usu_term11, nhorariora_usu_term12, nhorariora_usu_term13 As String
    Dim tiemp_inci_term8, tiemp_inci_term9, tiemp_inci_term11, tiemp_inci_term12, tiemp_inci_term13 As String
    Dim tiempo_fichaje_term2, tiempo_fichaje_term6, tiempo_fichaje_term8, tiempo_fichaje_term10 As String

End Class
