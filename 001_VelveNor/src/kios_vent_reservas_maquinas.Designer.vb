Partial Class kios_vent_reservas_maquinas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.r1 = New System.Windows.Forms.Panel
        Me.nusu1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.idm1 = New System.Windows.Forms.Label
        Me.idtm1 = New System.Windows.Forms.Label
        Me.tr1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.nm1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dm1 = New System.Windows.Forms.Label
        Me.tm1 = New System.Windows.Forms.Label
        Me.u1 = New System.Windows.Forms.Label
        Me.f1 = New System.Windows.Forms.Label
        Me.t1 = New System.Windows.Forms.Label
        Me.r2 = New System.Windows.Forms.Panel
        Me.nusu2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.idm2 = New System.Windows.Forms.Label
        Me.idtm2 = New System.Windows.Forms.Label
        Me.tr2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.nm2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.dm2 = New System.Windows.Forms.Label
        Me.tm2 = New System.Windows.Forms.Label
        Me.u2 = New System.Windows.Forms.Label
        Me.f2 = New System.Windows.Forms.Label
        Me.t2 = New System.Windows.Forms.Label
        Me.r4 = New System.Windows.Forms.Panel
        Me.nusu4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.idm4 = New System.Windows.Forms.Label
        Me.idtm4 = New System.Windows.Forms.Label
        Me.tr4 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.nm4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.dm4 = New System.Windows.Forms.Label
        Me.tm4 = New System.Windows.Forms.Label
        Me.u4 = New System.Windows.Forms.Label
        Me.f4 = New System.Windows.Forms.Label
        Me.t4 = New System.Windows.Forms.Label
        Me.r3 = New System.Windows.Forms.Panel
        Me.nusu3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.idm3 = New System.Windows.Forms.Label
        Me.idtm3 = New System.Windows.Forms.Label
        Me.tr3 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.nm3 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.dm3 = New System.Windows.Forms.Label
        Me.tm3 = New System.Windows.Forms.Label
        Me.u3 = New System.Windows.Forms.Label
        Me.f3 = New System.Windows.Forms.Label
        Me.t3 = New System.Windows.Forms.Label
        Me.r6 = New System.Windows.Forms.Panel
        Me.nusu6 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.idm6 = New System.Windows.Forms.Label
        Me.idtm6 = New System.Windows.Forms.Label
        Me.tr6 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.nm6 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.dm6 = New System.Windows.Forms.Label
        Me.tm6 = New System.Windows.Forms.Label
        Me.u6 = New System.Windows.Forms.Label
        Me.f6 = New System.Windows.Forms.Label
        Me.t6 = New System.Windows.Forms.Label
        Me.r5 = New System.Windows.Forms.Panel
        Me.nusu5 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.idm5 = New System.Windows.Forms.Label
        Me.idtm5 = New System.Windows.Forms.Label
        Me.tr5 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.nm5 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.dm5 = New System.Windows.Forms.Label
        Me.tm5 = New System.Windows.Forms.Label
        Me.u5 = New System.Windows.Forms.Label
        Me.f5 = New System.Windows.Forms.Label
        Me.t5 = New System.Windows.Forms.Label
        Me.r8 = New System.Windows.Forms.Panel
        Me.nusu8 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.idm8 = New System.Windows.Forms.Label
        Me.idtm8 = New System.Windows.Forms.Label
        Me.tr8 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.nm8 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.dm8 = New System.Windows.Forms.Label
        Me.tm8 = New System.Windows.Forms.Label
        Me.u8 = New System.Windows.Forms.Label
        Me.f8 = New System.Windows.Forms.Label
        Me.t8 = New System.Windows.Forms.Label
        Me.r7 = New System.Windows.Forms.Panel
        Me.nusu7 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.idm7 = New System.Windows.Forms.Label
        Me.idtm7 = New System.Windows.Forms.Label
        Me.tr7 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.nm7 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.dm7 = New System.Windows.Forms.Label
        Me.tm7 = New System.Windows.Forms.Label
        Me.u7 = New System.Windows.Forms.Label
        Me.f7 = New System.Windows.Forms.Label
        Me.t7 = New System.Windows.Forms.Label
        Me.r14 = New System.Windows.Forms.Panel
        Me.nusu14 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.idm14 = New System.Windows.Forms.Label
        Me.idtm14 = New System.Windows.Forms.Label
        Me.tr14 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.nm14 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.dm14 = New System.Windows.Forms.Label
        Me.tm14 = New System.Windows.Forms.Label
        Me.u14 = New System.Windows.Forms.Label
        Me.f14 = New System.Windows.Forms.Label
        Me.t14 = New System.Windows.Forms.Label
        Me.r13 = New System.Windows.Forms.Panel
        Me.nusu13 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.idm13 = New System.Windows.Forms.Label
        Me.idtm13 = New System.Windows.Forms.Label
        Me.tr13 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.nm13 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.dm13 = New System.Windows.Forms.Label
        Me.tm13 = New System.Windows.Forms.Label
        Me.u13 = New System.Windows.Forms.Label
        Me.f13 = New System.Windows.Forms.Label
        Me.t13 = New System.Windows.Forms.Label
        Me.r12 = New System.Windows.Forms.Panel
        Me.nusu12 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.idm12 = New System.Windows.Forms.Label
        Me.idtm12 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.tr12 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.nm12 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.dm12 = New System.Windows.Forms.Label
        Me.tm12 = New System.Windows.Forms.Label
        Me.u12 = New System.Windows.Forms.Label
        Me.f12 = New System.Windows.Forms.Label
        Me.t12 = New System.Windows.Forms.Label
        Me.r11 = New System.Windows.Forms.Panel
        Me.nusu11 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.idm11 = New System.Windows.Forms.Label
        Me.idtm11 = New System.Windows.Forms.Label
        Me.tr11 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.nm11 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.dm11 = New System.Windows.Forms.Label
        Me.tm11 = New System.Windows.Forms.Label
        Me.u11 = New System.Windows.Forms.Label
        Me.f11 = New System.Windows.Forms.Label
        Me.t11 = New System.Windows.Forms.Label
        Me.r10 = New System.Windows.Forms.Panel
        Me.nusu10 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.idm10 = New System.Windows.Forms.Label
        Me.idtm10 = New System.Windows.Forms.Label
        Me.tr10 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.nm10 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.dm10 = New System.Windows.Forms.Label
        Me.tm10 = New System.Windows.Forms.Label
        Me.u10 = New System.Windows.Forms.Label
        Me.f10 = New System.Windows.Forms.Label
        Me.t10 = New System.Windows.Forms.Label
        Me.r9 = New System.Windows.Forms.Panel
        Me.nusu9 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.idm9 = New System.Windows.Forms.Label
        Me.idtm9 = New System.Windows.Forms.Label
        Me.tr9 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.nm9 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.dm9 = New System.Windows.Forms.Label
        Me.tm9 = New System.Windows.Forms.Label
        Me.u9 = New System.Windows.Forms.Label
        Me.f9 = New System.Windows.Forms.Label
        Me.t9 = New System.Windows.Forms.Label
        Me.fecha = New System.Windows.Forms.Label
        Me.hora = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.r28 = New System.Windows.Forms.Panel
        Me.nusu28 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.idm28 = New System.Windows.Forms.Label
        Me.idtm28 = New System.Windows.Forms.Label
        Me.tr28 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.nm28 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.dm28 = New System.Windows.Forms.Label
        Me.tm28 = New System.Windows.Forms.Label
        Me.u28 = New System.Windows.Forms.Label
        Me.f28 = New System.Windows.Forms.Label
        Me.t28 = New System.Windows.Forms.Label
        Me.r27 = New System.Windows.Forms.Panel
        Me.nusu27 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.idm27 = New System.Windows.Forms.Label
        Me.idtm27 = New System.Windows.Forms.Label
        Me.tr27 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.nm27 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.dm27 = New System.Windows.Forms.Label
        Me.tm27 = New System.Windows.Forms.Label
        Me.u27 = New System.Windows.Forms.Label
        Me.f27 = New System.Windows.Forms.Label
        Me.t27 = New System.Windows.Forms.Label
        Me.r26 = New System.Windows.Forms.Panel
        Me.nusu26 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.idm26 = New System.Windows.Forms.Label
        Me.idtm26 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.tr26 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.nm26 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.dm26 = New System.Windows.Forms.Label
        Me.tm26 = New System.Windows.Forms.Label
        Me.u26 = New System.Windows.Forms.Label
        Me.f26 = New System.Windows.Forms.Label
        Me.t26 = New System.Windows.Forms.Label
        Me.r25 = New System.Windows.Forms.Panel
        Me.nusu25 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.idm25 = New System.Windows.Forms.Label
        Me.idtm25 = New System.Windows.Forms.Label
        Me.tr25 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.nm25 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.dm25 = New System.Windows.Forms.Label
        Me.tm25 = New System.Windows.Forms.Label
        Me.u25 = New System.Windows.Forms.Label
        Me.f25 = New System.Windows.Forms.Label
        Me.t25 = New System.Windows.Forms.Label
        Me.r24 = New System.Windows.Forms.Panel
        Me.nusu24 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.idm24 = New System.Windows.Forms.Label
        Me.idtm24 = New System.Windows.Forms.Label
        Me.tr24 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.nm24 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.dm24 = New System.Windows.Forms.Label
        Me.tm24 = New System.Windows.Forms.Label
        Me.u24 = New System.Windows.Forms.Label
        Me.f24 = New System.Windows.Forms.Label
        Me.t24 = New System.Windows.Forms.Label
        Me.r23 = New System.Windows.Forms.Panel
        Me.nusu23 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.idm23 = New System.Windows.Forms.Label
        Me.idtm23 = New System.Windows.Forms.Label
        Me.tr23 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.nm23 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.dm23 = New System.Windows.Forms.Label
        Me.tm23 = New System.Windows.Forms.Label
        Me.u23 = New System.Windows.Forms.Label
        Me.f23 = New System.Windows.Forms.Label
        Me.t23 = New System.Windows.Forms.Label
        Me.r22 = New System.Windows.Forms.Panel
        Me.nusu22 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.idm22 = New System.Windows.Forms.Label
        Me.idtm22 = New System.Windows.Forms.Label
        Me.tr22 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.nm22 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.dm22 = New System.Windows.Forms.Label
        Me.tm22 = New System.Windows.Forms.Label
        Me.u22 = New System.Windows.Forms.Label
        Me.f22 = New System.Windows.Forms.Label
        Me.t22 = New System.Windows.Forms.Label
        Me.r21 = New System.Windows.Forms.Panel
        Me.nusu21 = New System.Windows.Forms.Label
        Me.Label139 = New System.Windows.Forms.Label
        Me.idm21 = New System.Windows.Forms.Label
        Me.idtm21 = New System.Windows.Forms.Label
        Me.tr21 = New System.Windows.Forms.Label
        Me.Label143 = New System.Windows.Forms.Label
        Me.nm21 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.dm21 = New System.Windows.Forms.Label
        Me.tm21 = New System.Windows.Forms.Label
        Me.u21 = New System.Windows.Forms.Label
        Me.f21 = New System.Windows.Forms.Label
        Me.t21 = New System.Windows.Forms.Label
        Me.r20 = New System.Windows.Forms.Panel
        Me.nusu20 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.idm20 = New System.Windows.Forms.Label
        Me.idtm20 = New System.Windows.Forms.Label
        Me.tr20 = New System.Windows.Forms.Label
        Me.Label156 = New System.Windows.Forms.Label
        Me.nm20 = New System.Windows.Forms.Label
        Me.Label158 = New System.Windows.Forms.Label
        Me.dm20 = New System.Windows.Forms.Label
        Me.tm20 = New System.Windows.Forms.Label
        Me.u20 = New System.Windows.Forms.Label
        Me.f20 = New System.Windows.Forms.Label
        Me.t20 = New System.Windows.Forms.Label
        Me.r19 = New System.Windows.Forms.Panel
        Me.nusu19 = New System.Windows.Forms.Label
        Me.Label165 = New System.Windows.Forms.Label
        Me.idm19 = New System.Windows.Forms.Label
        Me.idtm19 = New System.Windows.Forms.Label
        Me.tr19 = New System.Windows.Forms.Label
        Me.Label169 = New System.Windows.Forms.Label
        Me.nm19 = New System.Windows.Forms.Label
        Me.Label171 = New System.Windows.Forms.Label
        Me.dm19 = New System.Windows.Forms.Label
        Me.tm19 = New System.Windows.Forms.Label
        Me.u19 = New System.Windows.Forms.Label
        Me.f19 = New System.Windows.Forms.Label
        Me.t19 = New System.Windows.Forms.Label
        Me.r18 = New System.Windows.Forms.Panel
        Me.nusu18 = New System.Windows.Forms.Label
        Me.Label178 = New System.Windows.Forms.Label
        Me.idm18 = New System.Windows.Forms.Label
        Me.idtm18 = New System.Windows.Forms.Label
        Me.tr18 = New System.Windows.Forms.Label
        Me.Label182 = New System.Windows.Forms.Label
        Me.nm18 = New System.Windows.Forms.Label
        Me.Label184 = New System.Windows.Forms.Label
        Me.dm18 = New System.Windows.Forms.Label
        Me.tm18 = New System.Windows.Forms.Label
        Me.u18 = New System.Windows.Forms.Label
        Me.f18 = New System.Windows.Forms.Label
        Me.t18 = New System.Windows.Forms.Label
        Me.r17 = New System.Windows.Forms.Panel
        Me.nusu17 = New System.Windows.Forms.Label
        Me.Label191 = New System.Windows.Forms.Label
        Me.idm17 = New System.Windows.Forms.Label
        Me.idtm17 = New System.Windows.Forms.Label
        Me.tr17 = New System.Windows.Forms.Label
        Me.Label195 = New System.Windows.Forms.Label
        Me.nm17 = New System.Windows.Forms.Label
        Me.Label197 = New System.Windows.Forms.Label
        Me.dm17 = New System.Windows.Forms.Label
        Me.tm17 = New System.Windows.Forms.Label
        Me.u17 = New System.Windows.Forms.Label
        Me.f17 = New System.Windows.Forms.Label
        Me.t17 = New System.Windows.Forms.Label
        Me.r16 = New System.Windows.Forms.Panel
        Me.nusu16 = New System.Windows.Forms.Label
        Me.Label204 = New System.Windows.Forms.Label
        Me.idm16 = New System.Windows.Forms.Label
        Me.idtm16 = New System.Windows.Forms.Label
        Me.tr16 = New System.Windows.Forms.Label
        Me.Label208 = New System.Windows.Forms.Label
        Me.nm16 = New System.Windows.Forms.Label
        Me.Label210 = New System.Windows.Forms.Label
        Me.dm16 = New System.Windows.Forms.Label
        Me.tm16 = New System.Windows.Forms.Label
        Me.u16 = New System.Windows.Forms.Label
        Me.f16 = New System.Windows.Forms.Label
        Me.t16 = New System.Windows.Forms.Label
        Me.r15 = New System.Windows.Forms.Panel
        Me.nusu15 = New System.Windows.Forms.Label
        Me.Label217 = New System.Windows.Forms.Label
        Me.idm15 = New System.Windows.Forms.Label
        Me.idtm15 = New System.Windows.Forms.Label
        Me.tr15 = New System.Windows.Forms.Label
        Me.Label221 = New System.Windows.Forms.Label
        Me.nm15 = New System.Windows.Forms.Label
        Me.Label223 = New System.Windows.Forms.Label
        Me.dm15 = New System.Windows.Forms.Label
        Me.tm15 = New System.Windows.Forms.Label
        Me.u15 = New System.Windows.Forms.Label
        Me.f15 = New System.Windows.Forms.Label
        Me.t15 = New System.Windows.Forms.Label
        Me.Pagi = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.r1.SuspendLayout()
        Me.r2.SuspendLayout()
        Me.r4.SuspendLayout()
        Me.r3.SuspendLayout()
        Me.r6.SuspendLayout()
        Me.r5.SuspendLayout()
        Me.r8.SuspendLayout()
        Me.r7.SuspendLayout()
        Me.r14.SuspendLayout()
        Me.r13.SuspendLayout()
        Me.r12.SuspendLayout()
        Me.r11.SuspendLayout()
        Me.r10.SuspendLayout()
        Me.r9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.r28.SuspendLayout()
        Me.r27.SuspendLayout()
        Me.r26.SuspendLayout()
        Me.r25.SuspendLayout()
        Me.r24.SuspendLayout()
        Me.r23.SuspendLayout()
        Me.r22.SuspendLayout()
        Me.r21.SuspendLayout()
        Me.r20.SuspendLayout()
        Me.r19.SuspendLayout()
        Me.r18.SuspendLayout()
        Me.r17.SuspendLayout()
        Me.r16.SuspendLayout()
        Me.r15.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'r1
        '
        Me.r1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r1.BackColor = System.Drawing.Color.Transparent
        Me.r1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r1.Controls.Add(Me.nusu1)
        Me.r1.Controls.Add(Me.Label2)
        Me.r1.Controls.Add(Me.idm1)
        Me.r1.Controls.Add(Me.idtm1)
        Me.r1.Controls.Add(Me.tr1)
        Me.r1.Controls.Add(Me.Label7)
        Me.r1.Controls.Add(Me.nm1)
        Me.r1.Controls.Add(Me.Label5)
        Me.r1.Controls.Add(Me.dm1)
        Me.r1.Controls.Add(Me.tm1)
        Me.r1.Controls.Add(Me.u1)
        Me.r1.Controls.Add(Me.f1)
        Me.r1.Controls.Add(Me.t1)
        Me.r1.Location = New System.Drawing.Point(5, 3)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(501, 90)
        Me.r1.TabIndex = 0
        Me.r1.Visible = False
        '
        'nusu1
        '
        Me.nusu1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu1.AutoSize = True
        Me.nusu1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu1.Location = New System.Drawing.Point(378, 62)
        Me.nusu1.Name = "nusu1"
        Me.nusu1.Size = New System.Drawing.Size(15, 20)
        Me.nusu1.TabIndex = 12
        Me.nusu1.Text = "-"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(262, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Nº Usuarios :"
        '
        'idm1
        '
        Me.idm1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm1.AutoSize = True
        Me.idm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm1.Location = New System.Drawing.Point(467, 22)
        Me.idm1.Name = "idm1"
        Me.idm1.Size = New System.Drawing.Size(15, 20)
        Me.idm1.TabIndex = 10
        Me.idm1.Text = "-"
        Me.idm1.Visible = False
        '
        'idtm1
        '
        Me.idtm1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm1.AutoSize = True
        Me.idtm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm1.Location = New System.Drawing.Point(467, 0)
        Me.idtm1.Name = "idtm1"
        Me.idtm1.Size = New System.Drawing.Size(15, 20)
        Me.idtm1.TabIndex = 9
        Me.idtm1.Text = "-"
        Me.idtm1.Visible = False
        '
        'tr1
        '
        Me.tr1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr1.AutoSize = True
        Me.tr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr1.Location = New System.Drawing.Point(152, 62)
        Me.tr1.Name = "tr1"
        Me.tr1.Size = New System.Drawing.Size(15, 20)
        Me.tr1.TabIndex = 8
        Me.tr1.Text = "-"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 62)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Tiempo Reserva:"
        '
        'nm1
        '
        Me.nm1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm1.AutoSize = True
        Me.nm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm1.Location = New System.Drawing.Point(37, 22)
        Me.nm1.Name = "nm1"
        Me.nm1.Size = New System.Drawing.Size(15, 20)
        Me.nm1.TabIndex = 6
        Me.nm1.Text = "-"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Nº"
        '
        'dm1
        '
        Me.dm1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm1.AutoSize = True
        Me.dm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm1.Location = New System.Drawing.Point(67, 22)
        Me.dm1.Name = "dm1"
        Me.dm1.Size = New System.Drawing.Size(77, 20)
        Me.dm1.TabIndex = 4
        Me.dm1.Text = "Maquina"
        '
        'tm1
        '
        Me.tm1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm1.AutoSize = True
        Me.tm1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm1.Location = New System.Drawing.Point(195, 2)
        Me.tm1.Name = "tm1"
        Me.tm1.Size = New System.Drawing.Size(110, 16)
        Me.tm1.TabIndex = 3
        Me.tm1.Text = "Tipo de Maquina"
        '
        'u1
        '
        Me.u1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u1.AutoSize = True
        Me.u1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u1.Location = New System.Drawing.Point(3, 42)
        Me.u1.Name = "u1"
        Me.u1.Size = New System.Drawing.Size(71, 20)
        Me.u1.TabIndex = 2
        Me.u1.Text = "Usuario"
        '
        'f1
        '
        Me.f1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f1.AutoSize = True
        Me.f1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f1.Location = New System.Drawing.Point(3, 2)
        Me.f1.Name = "f1"
        Me.f1.Size = New System.Drawing.Size(72, 16)
        Me.f1.TabIndex = 1
        Me.f1.Text = "01/01/2012"
        '
        't1
        '
        Me.t1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t1.AutoSize = True
        Me.t1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t1.Location = New System.Drawing.Point(110, 2)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(79, 20)
        Me.t1.TabIndex = 0
        Me.t1.Text = "00:00:00"
        '
        'r2
        '
        Me.r2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r2.BackColor = System.Drawing.Color.Transparent
        Me.r2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r2.Controls.Add(Me.nusu2)
        Me.r2.Controls.Add(Me.Label3)
        Me.r2.Controls.Add(Me.idm2)
        Me.r2.Controls.Add(Me.idtm2)
        Me.r2.Controls.Add(Me.tr2)
        Me.r2.Controls.Add(Me.Label10)
        Me.r2.Controls.Add(Me.nm2)
        Me.r2.Controls.Add(Me.Label12)
        Me.r2.Controls.Add(Me.dm2)
        Me.r2.Controls.Add(Me.tm2)
        Me.r2.Controls.Add(Me.u2)
        Me.r2.Controls.Add(Me.f2)
        Me.r2.Controls.Add(Me.t2)
        Me.r2.Location = New System.Drawing.Point(513, 3)
        Me.r2.Name = "r2"
        Me.r2.Size = New System.Drawing.Size(501, 90)
        Me.r2.TabIndex = 9
        Me.r2.Visible = False
        '
        'nusu2
        '
        Me.nusu2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu2.AutoSize = True
        Me.nusu2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu2.Location = New System.Drawing.Point(387, 62)
        Me.nusu2.Name = "nusu2"
        Me.nusu2.Size = New System.Drawing.Size(15, 20)
        Me.nusu2.TabIndex = 14
        Me.nusu2.Text = "-"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(271, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Nº Usuarios :"
        '
        'idm2
        '
        Me.idm2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm2.AutoSize = True
        Me.idm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm2.Location = New System.Drawing.Point(481, 22)
        Me.idm2.Name = "idm2"
        Me.idm2.Size = New System.Drawing.Size(15, 20)
        Me.idm2.TabIndex = 12
        Me.idm2.Text = "-"
        Me.idm2.Visible = False
        '
        'idtm2
        '
        Me.idtm2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm2.AutoSize = True
        Me.idtm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm2.Location = New System.Drawing.Point(481, 0)
        Me.idtm2.Name = "idtm2"
        Me.idtm2.Size = New System.Drawing.Size(15, 20)
        Me.idtm2.TabIndex = 11
        Me.idtm2.Text = "-"
        Me.idtm2.Visible = False
        '
        'tr2
        '
        Me.tr2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr2.AutoSize = True
        Me.tr2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr2.Location = New System.Drawing.Point(152, 62)
        Me.tr2.Name = "tr2"
        Me.tr2.Size = New System.Drawing.Size(15, 20)
        Me.tr2.TabIndex = 8
        Me.tr2.Text = "-"
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(113, 16)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Tiempo Reserva:"
        '
        'nm2
        '
        Me.nm2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm2.AutoSize = True
        Me.nm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm2.Location = New System.Drawing.Point(37, 22)
        Me.nm2.Name = "nm2"
        Me.nm2.Size = New System.Drawing.Size(15, 20)
        Me.nm2.TabIndex = 6
        Me.nm2.Text = "-"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 16)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Nº"
        '
        'dm2
        '
        Me.dm2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm2.AutoSize = True
        Me.dm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm2.Location = New System.Drawing.Point(67, 22)
        Me.dm2.Name = "dm2"
        Me.dm2.Size = New System.Drawing.Size(77, 20)
        Me.dm2.TabIndex = 4
        Me.dm2.Text = "Maquina"
        '
        'tm2
        '
        Me.tm2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm2.AutoSize = True
        Me.tm2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm2.Location = New System.Drawing.Point(195, 2)
        Me.tm2.Name = "tm2"
        Me.tm2.Size = New System.Drawing.Size(110, 16)
        Me.tm2.TabIndex = 3
        Me.tm2.Text = "Tipo de Maquina"
        '
        'u2
        '
        Me.u2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u2.AutoSize = True
        Me.u2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u2.Location = New System.Drawing.Point(3, 42)
        Me.u2.Name = "u2"
        Me.u2.Size = New System.Drawing.Size(71, 20)
        Me.u2.TabIndex = 2
        Me.u2.Text = "Usuario"
        '
        'f2
        '
        Me.f2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f2.AutoSize = True
        Me.f2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f2.Location = New System.Drawing.Point(3, 2)
        Me.f2.Name = "f2"
        Me.f2.Size = New System.Drawing.Size(72, 16)
        Me.f2.TabIndex = 1
        Me.f2.Text = "01/01/2012"
        '
        't2
        '
        Me.t2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t2.AutoSize = True
        Me.t2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t2.Location = New System.Drawing.Point(110, 2)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(79, 20)
        Me.t2.TabIndex = 0
        Me.t2.Text = "00:00:00"
        '
        'r4
        '
        Me.r4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r4.BackColor = System.Drawing.Color.Transparent
        Me.r4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r4.Controls.Add(Me.nusu4)
        Me.r4.Controls.Add(Me.Label8)
        Me.r4.Controls.Add(Me.idm4)
        Me.r4.Controls.Add(Me.idtm4)
        Me.r4.Controls.Add(Me.tr4)
        Me.r4.Controls.Add(Me.Label19)
        Me.r4.Controls.Add(Me.nm4)
        Me.r4.Controls.Add(Me.Label21)
        Me.r4.Controls.Add(Me.dm4)
        Me.r4.Controls.Add(Me.tm4)
        Me.r4.Controls.Add(Me.u4)
        Me.r4.Controls.Add(Me.f4)
        Me.r4.Controls.Add(Me.t4)
        Me.r4.Location = New System.Drawing.Point(513, 99)
        Me.r4.Name = "r4"
        Me.r4.Size = New System.Drawing.Size(501, 90)
        Me.r4.TabIndex = 11
        Me.r4.Visible = False
        '
        'nusu4
        '
        Me.nusu4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu4.AutoSize = True
        Me.nusu4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu4.Location = New System.Drawing.Point(387, 62)
        Me.nusu4.Name = "nusu4"
        Me.nusu4.Size = New System.Drawing.Size(15, 20)
        Me.nusu4.TabIndex = 14
        Me.nusu4.Text = "-"
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(271, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Nº Usuarios :"
        '
        'idm4
        '
        Me.idm4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm4.AutoSize = True
        Me.idm4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm4.Location = New System.Drawing.Point(460, 42)
        Me.idm4.Name = "idm4"
        Me.idm4.Size = New System.Drawing.Size(15, 20)
        Me.idm4.TabIndex = 12
        Me.idm4.Text = "-"
        Me.idm4.Visible = False
        '
        'idtm4
        '
        Me.idtm4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm4.AutoSize = True
        Me.idtm4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm4.Location = New System.Drawing.Point(460, 20)
        Me.idtm4.Name = "idtm4"
        Me.idtm4.Size = New System.Drawing.Size(15, 20)
        Me.idtm4.TabIndex = 11
        Me.idtm4.Text = "-"
        Me.idtm4.Visible = False
        '
        'tr4
        '
        Me.tr4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr4.AutoSize = True
        Me.tr4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr4.Location = New System.Drawing.Point(152, 62)
        Me.tr4.Name = "tr4"
        Me.tr4.Size = New System.Drawing.Size(15, 20)
        Me.tr4.TabIndex = 8
        Me.tr4.Text = "-"
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 62)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(113, 16)
        Me.Label19.TabIndex = 7
        Me.Label19.Text = "Tiempo Reserva:"
        '
        'nm4
        '
        Me.nm4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm4.AutoSize = True
        Me.nm4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm4.Location = New System.Drawing.Point(37, 22)
        Me.nm4.Name = "nm4"
        Me.nm4.Size = New System.Drawing.Size(15, 20)
        Me.nm4.TabIndex = 6
        Me.nm4.Text = "-"
        '
        'Label21
        '
        Me.Label21.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(3, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 16)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Nº"
        '
        'dm4
        '
        Me.dm4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm4.AutoSize = True
        Me.dm4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm4.Location = New System.Drawing.Point(67, 22)
        Me.dm4.Name = "dm4"
        Me.dm4.Size = New System.Drawing.Size(77, 20)
        Me.dm4.TabIndex = 4
        Me.dm4.Text = "Maquina"
        '
        'tm4
        '
        Me.tm4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm4.AutoSize = True
        Me.tm4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm4.Location = New System.Drawing.Point(195, 2)
        Me.tm4.Name = "tm4"
        Me.tm4.Size = New System.Drawing.Size(110, 16)
        Me.tm4.TabIndex = 3
        Me.tm4.Text = "Tipo de Maquina"
        '
        'u4
        '
        Me.u4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u4.AutoSize = True
        Me.u4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u4.Location = New System.Drawing.Point(3, 42)
        Me.u4.Name = "u4"
        Me.u4.Size = New System.Drawing.Size(71, 20)
        Me.u4.TabIndex = 2
        Me.u4.Text = "Usuario"
        '
        'f4
        '
        Me.f4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f4.AutoSize = True
        Me.f4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f4.Location = New System.Drawing.Point(3, 2)
        Me.f4.Name = "f4"
        Me.f4.Size = New System.Drawing.Size(72, 16)
        Me.f4.TabIndex = 1
        Me.f4.Text = "01/01/2012"
        '
        't4
        '
        Me.t4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t4.AutoSize = True
        Me.t4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t4.Location = New System.Drawing.Point(110, 2)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(79, 20)
        Me.t4.TabIndex = 0
        Me.t4.Text = "00:00:00"
        '
        'r3
        '
        Me.r3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r3.BackColor = System.Drawing.Color.Transparent
        Me.r3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r3.Controls.Add(Me.nusu3)
        Me.r3.Controls.Add(Me.Label4)
        Me.r3.Controls.Add(Me.idm3)
        Me.r3.Controls.Add(Me.idtm3)
        Me.r3.Controls.Add(Me.tr3)
        Me.r3.Controls.Add(Me.Label28)
        Me.r3.Controls.Add(Me.nm3)
        Me.r3.Controls.Add(Me.Label30)
        Me.r3.Controls.Add(Me.dm3)
        Me.r3.Controls.Add(Me.tm3)
        Me.r3.Controls.Add(Me.u3)
        Me.r3.Controls.Add(Me.f3)
        Me.r3.Controls.Add(Me.t3)
        Me.r3.Location = New System.Drawing.Point(5, 99)
        Me.r3.Name = "r3"
        Me.r3.Size = New System.Drawing.Size(501, 90)
        Me.r3.TabIndex = 10
        Me.r3.Visible = False
        '
        'nusu3
        '
        Me.nusu3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu3.AutoSize = True
        Me.nusu3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu3.Location = New System.Drawing.Point(378, 62)
        Me.nusu3.Name = "nusu3"
        Me.nusu3.Size = New System.Drawing.Size(15, 20)
        Me.nusu3.TabIndex = 14
        Me.nusu3.Text = "-"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(262, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Nº Usuarios :"
        '
        'idm3
        '
        Me.idm3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm3.AutoSize = True
        Me.idm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm3.Location = New System.Drawing.Point(467, 42)
        Me.idm3.Name = "idm3"
        Me.idm3.Size = New System.Drawing.Size(15, 20)
        Me.idm3.TabIndex = 12
        Me.idm3.Text = "-"
        Me.idm3.Visible = False
        '
        'idtm3
        '
        Me.idtm3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm3.AutoSize = True
        Me.idtm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm3.Location = New System.Drawing.Point(467, 20)
        Me.idtm3.Name = "idtm3"
        Me.idtm3.Size = New System.Drawing.Size(15, 20)
        Me.idtm3.TabIndex = 11
        Me.idtm3.Text = "-"
        Me.idtm3.Visible = False
        '
        'tr3
        '
        Me.tr3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr3.AutoSize = True
        Me.tr3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tr3.Location = New System.Drawing.Point(152, 62)
        Me.tr3.Name = "tr3"
        Me.tr3.Size = New System.Drawing.Size(15, 20)
        Me.tr3.TabIndex = 8
        Me.tr3.Text = "-"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(3, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(113, 16)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Tiempo Reserva:"
        '
        'nm3
        '
        Me.nm3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nm3.AutoSize = True
        Me.nm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nm3.Location = New System.Drawing.Point(37, 22)
        Me.nm3.Name = "nm3"
        Me.nm3.Size = New System.Drawing.Size(15, 20)
        Me.nm3.TabIndex = 6
        Me.nm3.Text = "-"
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(3, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(23, 16)
        Me.Label30.TabIndex = 5
        Me.Label30.Text = "Nº"
        '
        'dm3
        '
        Me.dm3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.dm3.AutoSize = True
        Me.dm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dm3.Location = New System.Drawing.Point(67, 22)
        Me.dm3.Name = "dm3"
        Me.dm3.Size = New System.Drawing.Size(77, 20)
        Me.dm3.TabIndex = 4
        Me.dm3.Text = "Maquina"
        '
        'tm3
        '
        Me.tm3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tm3.AutoSize = True
        Me.tm3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tm3.Location = New System.Drawing.Point(195, 2)
        Me.tm3.Name = "tm3"
        Me.tm3.Size = New System.Drawing.Size(110, 16)
        Me.tm3.TabIndex = 3
        Me.tm3.Text = "Tipo de Maquina"
        '
        'u3
        '
        Me.u3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.u3.AutoSize = True
        Me.u3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.u3.Location = New System.Drawing.Point(3, 42)
        Me.u3.Name = "u3"
        Me.u3.Size = New System.Drawing.Size(71, 20)
        Me.u3.TabIndex = 2
        Me.u3.Text = "Usuario"
        '
        'f3
        '
        Me.f3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.f3.AutoSize = True
        Me.f3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.f3.Location = New System.Drawing.Point(3, 2)
        Me.f3.Name = "f3"
        Me.f3.Size = New System.Drawing.Size(72, 16)
        Me.f3.TabIndex = 1
        Me.f3.Text = "01/01/2012"
        '
        't3
        '
        Me.t3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.t3.AutoSize = True
        Me.t3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t3.Location = New System.Drawing.Point(110, 2)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(79, 20)
        Me.t3.TabIndex = 0
        Me.t3.Text = "00:00:00"
        '
        'r6
        '
        Me.r6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.r6.BackColor = System.Drawing.Color.Transparent
        Me.r6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.r6.Controls.Add(Me.nusu6)
        Me.r6.Controls.Add(Me.Label14)
        Me.r6.Controls.Add(Me.idm6)
        Me.r6.Controls.Add(Me.idtm6)
        Me.r6.Controls.Add(Me.tr6)
        Me.r6.Controls.Add(Me.Label37)
        Me.r6.Controls.Add(Me.nm6)
        Me.r6.Controls.Add(Me.Label39)
        Me.r6.Controls.Add(Me.dm6)
        Me.r6.Controls.Add(Me.tm6)
        Me.r6.Controls.Add(Me.u6)
        Me.r6.Controls.Add(Me.f6)
        Me.r6.Controls.Add(Me.t6)
        Me.r6.Location = New System.Drawing.Point(513, 195)
        Me.r6.Name = "r6"
        Me.r6.Size = New System.Drawing.Size(501, 90)
        Me.r6.TabIndex = 13
        Me.r6.Visible = False
        '
        'nusu6
        '
        Me.nusu6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.nusu6.AutoSize = True
        Me.nusu6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nusu6.Location = New System.Drawing.Point(387, 62)
        Me.nusu6.Name = "nusu6"
        Me.nusu6.Size = New System.Drawing.Size(15, 20)
        Me.nusu6.TabIndex = 14
        Me.nusu6.Text = "-"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(271, 62)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 16)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Nº Usuarios :"
        '
        'idm6
        '
        Me.idm6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idm6.AutoSize = True
        Me.idm6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idm6.Location = New System.Drawing.Point(460, 42)
        Me.idm6.Name = "idm6"
        Me.idm6.Size = New System.Drawing.Size(15, 20)
        Me.idm6.TabIndex = 12
        Me.idm6.Text = "-"
        Me.idm6.Visible = False
        '
        'idtm6
        '
        Me.idtm6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.idtm6.AutoSize = True
        Me.idtm6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.idtm6.Location = New System.Drawing.Point(460, 20)
        Me.idtm6.Name = "idtm6"
        Me.idtm6.Size = New System.Drawing.Size(15, 20)
        Me.idtm6.TabIndex = 11
        Me.idtm6.Text = "-"
        Me.idtm6.Visible = False
        '
        'tr6
        '
        Me.tr6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tr6.AutoSize = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
