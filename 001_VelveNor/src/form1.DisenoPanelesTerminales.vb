Imports System.Data.Odbc
Imports System.Drawing.Text
Imports System.Threading.Thread
Imports System
Imports System.Data.OleDb
Imports System.Web.HttpServerUtility
Imports System.Runtime.InteropServices


Partial Public Class form1
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        '
        'desc6
        '
        Me.desc6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc6.ForeColor = System.Drawing.Color.White
        Me.desc6.Location = New System.Drawing.Point(70, 90)
        Me.desc6.Name = "desc6"
        Me.desc6.Size = New System.Drawing.Size(112, 10)
        Me.desc6.TabIndex = 6
        Me.desc6.Text = "Terminal 1"
        Me.desc6.Visible = False
        '
        'desc5
        '
        Me.desc5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc5.ForeColor = System.Drawing.Color.White
        Me.desc5.Location = New System.Drawing.Point(70, 75)
        Me.desc5.Name = "desc5"
        Me.desc5.Size = New System.Drawing.Size(112, 10)
        Me.desc5.TabIndex = 4
        Me.desc5.Text = "Terminal 1"
        Me.desc5.Visible = False
        '
        'desc4
        '
        Me.desc4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc4.ForeColor = System.Drawing.Color.White
        Me.desc4.Location = New System.Drawing.Point(70, 60)
        Me.desc4.Name = "desc4"
        Me.desc4.Size = New System.Drawing.Size(112, 10)
        Me.desc4.TabIndex = 3
        Me.desc4.Text = "Terminal 1"
        Me.desc4.Visible = False
        '
        'desc3
        '
        Me.desc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc3.ForeColor = System.Drawing.Color.White
        Me.desc3.Location = New System.Drawing.Point(70, 45)
        Me.desc3.Name = "desc3"
        Me.desc3.Size = New System.Drawing.Size(112, 10)
        Me.desc3.TabIndex = 2
        Me.desc3.Text = "Terminal 1"
        Me.desc3.Visible = False
        '
        'desc2
        '
        Me.desc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc2.ForeColor = System.Drawing.Color.White
        Me.desc2.Location = New System.Drawing.Point(70, 30)
        Me.desc2.Name = "desc2"
        Me.desc2.Size = New System.Drawing.Size(112, 10)
        Me.desc2.TabIndex = 1
        Me.desc2.Text = "Terminal 1"
        Me.desc2.Visible = False
        '
        'desc1
        '
        Me.desc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.desc1.ForeColor = System.Drawing.Color.White
        Me.desc1.Location = New System.Drawing.Point(70, 15)
        Me.desc1.Name = "desc1"
        Me.desc1.Size = New System.Drawing.Size(112, 10)
        Me.desc1.TabIndex = 0
        Me.desc1.Text = "Terminal 1"
        Me.desc1.Visible = False
        '
        'N_e_T15
        '
        Me.N_e_T15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T15.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T15.Location = New System.Drawing.Point(38, 229)
        Me.N_e_T15.Name = "N_e_T15"
        Me.N_e_T15.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T15.TabIndex = 60
        Me.N_e_T15.Text = "0"
        Me.N_e_T15.Visible = False
        '
        'N_e_T14
        '
        Me.N_e_T14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T14.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T14.Location = New System.Drawing.Point(38, 214)
        Me.N_e_T14.Name = "N_e_T14"
        Me.N_e_T14.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T14.TabIndex = 59
        Me.N_e_T14.Text = "0"
        Me.N_e_T14.Visible = False
        '
        'N_e_T13
        '
        Me.N_e_T13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T13.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T13.Location = New System.Drawing.Point(38, 198)
        Me.N_e_T13.Name = "N_e_T13"
        Me.N_e_T13.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T13.TabIndex = 58
        Me.N_e_T13.Text = "0"
        Me.N_e_T13.Visible = False
        '
        'act_T15
        '
        Me.act_T15.BackColor = System.Drawing.Color.White
        Me.act_T15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T15.Location = New System.Drawing.Point(31, 229)
        Me.act_T15.Name = "act_T15"
        Me.act_T15.Size = New System.Drawing.Size(5, 10)
        Me.act_T15.TabIndex = 57
        Me.act_T15.Visible = False
        '
        'act_T13
        '
        Me.act_T13.BackColor = System.Drawing.Color.White
        Me.act_T13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T13.Location = New System.Drawing.Point(31, 198)
        Me.act_T13.Name = "act_T13"
        Me.act_T13.Size = New System.Drawing.Size(5, 10)
        Me.act_T13.TabIndex = 56
        Me.act_T13.Visible = False
        '
        'act_T14
        '
        Me.act_T14.BackColor = System.Drawing.Color.White
        Me.act_T14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T14.Location = New System.Drawing.Point(31, 214)
        Me.act_T14.Name = "act_T14"
        Me.act_T14.Size = New System.Drawing.Size(5, 10)
        Me.act_T14.TabIndex = 55
        Me.act_T14.Visible = False
        '
        'N_e_T12
        '
        Me.N_e_T12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T12.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T12.Location = New System.Drawing.Point(38, 183)
        Me.N_e_T12.Name = "N_e_T12"
        Me.N_e_T12.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T12.TabIndex = 54
        Me.N_e_T12.Text = "0"
        Me.N_e_T12.Visible = False
        '
        'N_e_T11
        '
        Me.N_e_T11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T11.Location = New System.Drawing.Point(38, 168)
        Me.N_e_T11.Name = "N_e_T11"
        Me.N_e_T11.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T11.TabIndex = 53
        Me.N_e_T11.Text = "0"
        Me.N_e_T11.Visible = False
        '
        'N_e_T10
        '
        Me.N_e_T10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T10.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T10.Location = New System.Drawing.Point(38, 152)
        Me.N_e_T10.Name = "N_e_T10"
        Me.N_e_T10.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T10.TabIndex = 52
        Me.N_e_T10.Text = "0"
        Me.N_e_T10.Visible = False
        '
        'N_e_T9
        '
        Me.N_e_T9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T9.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T9.Location = New System.Drawing.Point(38, 137)
        Me.N_e_T9.Name = "N_e_T9"
        Me.N_e_T9.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T9.TabIndex = 51
        Me.N_e_T9.Text = "0"
        Me.N_e_T9.Visible = False
        '
        'N_e_T8
        '
        Me.N_e_T8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T8.Location = New System.Drawing.Point(38, 122)
        Me.N_e_T8.Name = "N_e_T8"
        Me.N_e_T8.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T8.TabIndex = 50
        Me.N_e_T8.Text = "0"
        Me.N_e_T8.Visible = False
        '
        'N_e_T7
        '
        Me.N_e_T7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T7.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T7.Location = New System.Drawing.Point(38, 107)
        Me.N_e_T7.Name = "N_e_T7"
        Me.N_e_T7.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T7.TabIndex = 49
        Me.N_e_T7.Text = "0"
        Me.N_e_T7.Visible = False
        '
        'act_T12
        '
        Me.act_T12.BackColor = System.Drawing.Color.White
        Me.act_T12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T12.Location = New System.Drawing.Point(31, 183)
        Me.act_T12.Name = "act_T12"
        Me.act_T12.Size = New System.Drawing.Size(5, 10)
        Me.act_T12.TabIndex = 48
        Me.act_T12.Visible = False
        '
        'act_T10
        '
        Me.act_T10.BackColor = System.Drawing.Color.White
        Me.act_T10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T10.Location = New System.Drawing.Point(31, 152)
        Me.act_T10.Name = "act_T10"
        Me.act_T10.Size = New System.Drawing.Size(5, 10)
        Me.act_T10.TabIndex = 47
        Me.act_T10.Visible = False
        '
        'act_T8
        '
        Me.act_T8.BackColor = System.Drawing.Color.White
        Me.act_T8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T8.Location = New System.Drawing.Point(31, 122)
        Me.act_T8.Name = "act_T8"
        Me.act_T8.Size = New System.Drawing.Size(5, 10)
        Me.act_T8.TabIndex = 46
        Me.act_T8.Visible = False
        '
        'act_T11
        '
        Me.act_T11.BackColor = System.Drawing.Color.White
        Me.act_T11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T11.Location = New System.Drawing.Point(31, 168)
        Me.act_T11.Name = "act_T11"
        Me.act_T11.Size = New System.Drawing.Size(5, 10)
        Me.act_T11.TabIndex = 45
        Me.act_T11.Visible = False
        '
        'act_T9
        '
        Me.act_T9.BackColor = System.Drawing.Color.White
        Me.act_T9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T9.Location = New System.Drawing.Point(31, 137)
        Me.act_T9.Name = "act_T9"
        Me.act_T9.Size = New System.Drawing.Size(5, 10)
        Me.act_T9.TabIndex = 44
        Me.act_T9.Visible = False
        '
        'act_T7
        '
        Me.act_T7.BackColor = System.Drawing.Color.White
        Me.act_T7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T7.Location = New System.Drawing.Point(31, 107)
        Me.act_T7.Name = "act_T7"
        Me.act_T7.Size = New System.Drawing.Size(5, 10)
        Me.act_T7.TabIndex = 43
        Me.act_T7.Visible = False
        '
        'N_e_T6
        '
        Me.N_e_T6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T6.Location = New System.Drawing.Point(38, 92)
        Me.N_e_T6.Name = "N_e_T6"
        Me.N_e_T6.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T6.TabIndex = 42
        Me.N_e_T6.Text = "0"
        Me.N_e_T6.Visible = False
        '
        'N_e_T5
        '
        Me.N_e_T5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T5.Location = New System.Drawing.Point(38, 77)
        Me.N_e_T5.Name = "N_e_T5"
        Me.N_e_T5.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T5.TabIndex = 41
        Me.N_e_T5.Text = "0"
        Me.N_e_T5.Visible = False
        '
        'N_e_T4
        '
        Me.N_e_T4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T4.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T4.Location = New System.Drawing.Point(38, 61)
        Me.N_e_T4.Name = "N_e_T4"
        Me.N_e_T4.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T4.TabIndex = 40
        Me.N_e_T4.Text = "0"
        Me.N_e_T4.Visible = False
        '
        'N_e_T3
        '
        Me.N_e_T3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T3.Location = New System.Drawing.Point(38, 46)
        Me.N_e_T3.Name = "N_e_T3"
        Me.N_e_T3.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T3.TabIndex = 39
        Me.N_e_T3.Text = "0"
        Me.N_e_T3.Visible = False
        '
        'N_e_T2
        '
        Me.N_e_T2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T2.Location = New System.Drawing.Point(38, 31)
        Me.N_e_T2.Name = "N_e_T2"
        Me.N_e_T2.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T2.TabIndex = 38
        Me.N_e_T2.Text = "0"
        Me.N_e_T2.Visible = False
        '
        'N_e_T1
        '
        Me.N_e_T1.BackColor = System.Drawing.Color.Transparent
        Me.N_e_T1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N_e_T1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N_e_T1.Location = New System.Drawing.Point(38, 16)
        Me.N_e_T1.Name = "N_e_T1"
        Me.N_e_T1.Size = New System.Drawing.Size(30, 10)
        Me.N_e_T1.TabIndex = 37
        Me.N_e_T1.Text = "0"
        Me.N_e_T1.Visible = False
        '
        'act_T6
        '
        Me.act_T6.BackColor = System.Drawing.Color.White
        Me.act_T6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T6.Location = New System.Drawing.Point(31, 92)
        Me.act_T6.Name = "act_T6"
        Me.act_T6.Size = New System.Drawing.Size(5, 10)
        Me.act_T6.TabIndex = 36
        Me.act_T6.Visible = False
        '
        'act_T4
        '
        Me.act_T4.BackColor = System.Drawing.Color.White
        Me.act_T4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T4.Location = New System.Drawing.Point(31, 61)
        Me.act_T4.Name = "act_T4"
        Me.act_T4.Size = New System.Drawing.Size(5, 10)
        Me.act_T4.TabIndex = 35
        Me.act_T4.Visible = False
        '
        'act_T2
        '
        Me.act_T2.BackColor = System.Drawing.Color.White
        Me.act_T2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T2.Location = New System.Drawing.Point(31, 31)
        Me.act_T2.Name = "act_T2"
        Me.act_T2.Size = New System.Drawing.Size(5, 10)
        Me.act_T2.TabIndex = 34
        Me.act_T2.Visible = False
        '
        'act_T5
        '
        Me.act_T5.BackColor = System.Drawing.Color.White
        Me.act_T5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T5.Location = New System.Drawing.Point(31, 77)
        Me.act_T5.Name = "act_T5"
        Me.act_T5.Size = New System.Drawing.Size(5, 10)
        Me.act_T5.TabIndex = 33
        Me.act_T5.Visible = False
        '
        'act_T3
        '
        Me.act_T3.BackColor = System.Drawing.Color.White
        Me.act_T3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T3.Location = New System.Drawing.Point(31, 46)
        Me.act_T3.Name = "act_T3"
        Me.act_T3.Size = New System.Drawing.Size(5, 10)
        Me.act_T3.TabIndex = 32
        Me.act_T3.Visible = False
        '
        'act_T1
        '
        Me.act_T1.BackColor = System.Drawing.Color.White
        Me.act_T1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.act_T1.Location = New System.Drawing.Point(31, 16)
        Me.act_T1.Name = "act_T1"
        Me.act_T1.Size = New System.Drawing.Size(5, 10)
        Me.act_T1.TabIndex = 31
        Me.act_T1.Visible = False
        '
        'e_p15
        '
        Me.e_p15.BackColor = System.Drawing.Color.Red
        Me.e_p15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p15.Controls.Add(Me.n_r_t_15)
        Me.e_p15.Location = New System.Drawing.Point(9, 229)
        Me.e_p15.Name = "e_p15"
        Me.e_p15.Size = New System.Drawing.Size(20, 10)
        Me.e_p15.TabIndex = 29
        Me.e_p15.Visible = False
        '
        'n_r_t_15
        '
        Me.n_r_t_15.AutoSize = True
        Me.n_r_t_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_15.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_15.Name = "n_r_t_15"
        Me.n_r_t_15.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_15.TabIndex = 1
        Me.n_r_t_15.Text = "0"
        '
        'e_p14
        '
        Me.e_p14.BackColor = System.Drawing.Color.Red
        Me.e_p14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p14.Controls.Add(Me.n_r_t_14)
        Me.e_p14.Location = New System.Drawing.Point(9, 214)
        Me.e_p14.Name = "e_p14"
        Me.e_p14.Size = New System.Drawing.Size(20, 10)
        Me.e_p14.TabIndex = 28
        Me.e_p14.Visible = False
        '
        'n_r_t_14
        '
        Me.n_r_t_14.AutoSize = True
        Me.n_r_t_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_14.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_14.Name = "n_r_t_14"
        Me.n_r_t_14.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_14.TabIndex = 1
        Me.n_r_t_14.Text = "0"
        '
        'e_p13
        '
        Me.e_p13.BackColor = System.Drawing.Color.Red
        Me.e_p13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p13.Controls.Add(Me.n_r_t_13)
        Me.e_p13.Location = New System.Drawing.Point(9, 198)
        Me.e_p13.Name = "e_p13"
        Me.e_p13.Size = New System.Drawing.Size(20, 10)
        Me.e_p13.TabIndex = 27
        Me.e_p13.Visible = False
        '
        'n_r_t_13
        '
        Me.n_r_t_13.AutoSize = True
        Me.n_r_t_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_13.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_13.Name = "n_r_t_13"
        Me.n_r_t_13.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_13.TabIndex = 1
        Me.n_r_t_13.Text = "0"
        '
        'e_p12
        '
        Me.e_p12.BackColor = System.Drawing.Color.Red
        Me.e_p12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p12.Controls.Add(Me.n_r_t_12)
        Me.e_p12.Location = New System.Drawing.Point(9, 183)
        Me.e_p12.Name = "e_p12"
        Me.e_p12.Size = New System.Drawing.Size(20, 10)
        Me.e_p12.TabIndex = 26
        Me.e_p12.Visible = False
        '
        'n_r_t_12
        '
        Me.n_r_t_12.AutoSize = True
        Me.n_r_t_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_12.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_12.Name = "n_r_t_12"
        Me.n_r_t_12.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_12.TabIndex = 1
        Me.n_r_t_12.Text = "0"
        '
        'e_p11
        '
        Me.e_p11.BackColor = System.Drawing.Color.Red
        Me.e_p11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p11.Controls.Add(Me.n_r_t_11)
        Me.e_p11.Location = New System.Drawing.Point(9, 168)
        Me.e_p11.Name = "e_p11"
        Me.e_p11.Size = New System.Drawing.Size(20, 10)
        Me.e_p11.TabIndex = 25
        Me.e_p11.Visible = False
        '
        'n_r_t_11
        '
        Me.n_r_t_11.AutoSize = True
        Me.n_r_t_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_11.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_11.Name = "n_r_t_11"
        Me.n_r_t_11.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_11.TabIndex = 1
        Me.n_r_t_11.Text = "0"
        '
        'e_p10
        '
        Me.e_p10.BackColor = System.Drawing.Color.Red
        Me.e_p10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p10.Controls.Add(Me.n_r_t_10)
        Me.e_p10.Location = New System.Drawing.Point(9, 152)
        Me.e_p10.Name = "e_p10"
        Me.e_p10.Size = New System.Drawing.Size(20, 10)
        Me.e_p10.TabIndex = 24
        Me.e_p10.Visible = False
        '
        'n_r_t_10
        '
        Me.n_r_t_10.AutoSize = True
        Me.n_r_t_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_10.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_10.Name = "n_r_t_10"
        Me.n_r_t_10.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_10.TabIndex = 1
        Me.n_r_t_10.Text = "0"
        '
        'e_p9
        '
        Me.e_p9.BackColor = System.Drawing.Color.Red
        Me.e_p9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p9.Controls.Add(Me.n_r_t_9)
        Me.e_p9.Location = New System.Drawing.Point(9, 137)
        Me.e_p9.Name = "e_p9"
        Me.e_p9.Size = New System.Drawing.Size(20, 10)
        Me.e_p9.TabIndex = 23
        Me.e_p9.Visible = False
        '
        'n_r_t_9
        '
        Me.n_r_t_9.AutoSize = True
        Me.n_r_t_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_9.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_9.Name = "n_r_t_9"
        Me.n_r_t_9.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_9.TabIndex = 1
        Me.n_r_t_9.Text = "0"
        '
        'e_p8
        '
        Me.e_p8.BackColor = System.Drawing.Color.Red
        Me.e_p8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p8.Controls.Add(Me.n_r_t_8)
        Me.e_p8.Location = New System.Drawing.Point(9, 122)
        Me.e_p8.Name = "e_p8"
        Me.e_p8.Size = New System.Drawing.Size(20, 10)
        Me.e_p8.TabIndex = 22
        Me.e_p8.Visible = False
        '
        'n_r_t_8
        '
        Me.n_r_t_8.AutoSize = True
        Me.n_r_t_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_8.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_8.Name = "n_r_t_8"
        Me.n_r_t_8.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_8.TabIndex = 1
        Me.n_r_t_8.Text = "0"
        '
        'e_p7
        '
        Me.e_p7.BackColor = System.Drawing.Color.Red
        Me.e_p7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p7.Controls.Add(Me.n_r_t_7)
        Me.e_p7.Location = New System.Drawing.Point(9, 107)
        Me.e_p7.Name = "e_p7"
        Me.e_p7.Size = New System.Drawing.Size(20, 10)
        Me.e_p7.TabIndex = 21
        Me.e_p7.Visible = False
        '
        'n_r_t_7
        '
        Me.n_r_t_7.AutoSize = True
        Me.n_r_t_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_7.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_7.Name = "n_r_t_7"
        Me.n_r_t_7.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_7.TabIndex = 1
        Me.n_r_t_7.Text = "0"
        '
        'e_p6
        '
        Me.e_p6.BackColor = System.Drawing.Color.Red
        Me.e_p6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p6.Controls.Add(Me.n_r_t_6)
        Me.e_p6.Location = New System.Drawing.Point(9, 92)
        Me.e_p6.Name = "e_p6"
        Me.e_p6.Size = New System.Drawing.Size(20, 10)
        Me.e_p6.TabIndex = 20
        Me.e_p6.Visible = False
        '
        'n_r_t_6
        '
        Me.n_r_t_6.AutoSize = True
        Me.n_r_t_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_6.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_6.Name = "n_r_t_6"
        Me.n_r_t_6.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_6.TabIndex = 1
        Me.n_r_t_6.Text = "0"
        '
        'e_p5
        '
        Me.e_p5.BackColor = System.Drawing.Color.Red
        Me.e_p5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p5.Controls.Add(Me.n_r_t_5)
        Me.e_p5.Location = New System.Drawing.Point(9, 77)
        Me.e_p5.Name = "e_p5"
        Me.e_p5.Size = New System.Drawing.Size(20, 10)
        Me.e_p5.TabIndex = 19
        Me.e_p5.Visible = False
        '
        'n_r_t_5
        '
        Me.n_r_t_5.AutoSize = True
        Me.n_r_t_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_5.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_5.Name = "n_r_t_5"
        Me.n_r_t_5.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_5.TabIndex = 1
        Me.n_r_t_5.Text = "0"
        '
        'e_p4
        '
        Me.e_p4.BackColor = System.Drawing.Color.Red
        Me.e_p4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p4.Controls.Add(Me.n_r_t_4)
        Me.e_p4.Location = New System.Drawing.Point(9, 61)
        Me.e_p4.Name = "e_p4"
        Me.e_p4.Size = New System.Drawing.Size(20, 10)
        Me.e_p4.TabIndex = 18
        Me.e_p4.Visible = False
        '
        'n_r_t_4
        '
        Me.n_r_t_4.AutoSize = True
        Me.n_r_t_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_4.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_4.Name = "n_r_t_4"
        Me.n_r_t_4.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_4.TabIndex = 1
        Me.n_r_t_4.Text = "0"
        '
        'e_p3
        '
        Me.e_p3.BackColor = System.Drawing.Color.Red
        Me.e_p3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p3.Controls.Add(Me.n_r_t_3)
        Me.e_p3.Location = New System.Drawing.Point(9, 46)
        Me.e_p3.Name = "e_p3"
        Me.e_p3.Size = New System.Drawing.Size(20, 10)
        Me.e_p3.TabIndex = 17
        Me.e_p3.Visible = False
        '
        'n_r_t_3
        '
        Me.n_r_t_3.AutoSize = True
        Me.n_r_t_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_3.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_3.Name = "n_r_t_3"
        Me.n_r_t_3.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_3.TabIndex = 1
        Me.n_r_t_3.Text = "0"
        '
        'e_p2
        '
        Me.e_p2.BackColor = System.Drawing.Color.Red
        Me.e_p2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p2.Controls.Add(Me.n_r_t_2)
        Me.e_p2.Location = New System.Drawing.Point(9, 31)
        Me.e_p2.Name = "e_p2"
        Me.e_p2.Size = New System.Drawing.Size(20, 10)
        Me.e_p2.TabIndex = 16
        Me.e_p2.Visible = False
        '
        'n_r_t_2
        '
        Me.n_r_t_2.AutoSize = True
        Me.n_r_t_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_2.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_2.Name = "n_r_t_2"
        Me.n_r_t_2.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_2.TabIndex = 1
        Me.n_r_t_2.Text = "0"
        '
        'e_p1
        '
        Me.e_p1.BackColor = System.Drawing.Color.Green
        Me.e_p1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.e_p1.Controls.Add(Me.n_r_t_1)
        Me.e_p1.Location = New System.Drawing.Point(9, 16)
        Me.e_p1.Name = "e_p1"
        Me.e_p1.Size = New System.Drawing.Size(20, 10)
        Me.e_p1.TabIndex = 15
        Me.e_p1.Visible = False
        '
        'n_r_t_1
        '
        Me.n_r_t_1.AutoSize = True
        Me.n_r_t_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n_r_t_1.Location = New System.Drawing.Point(-1, 1)
        Me.n_r_t_1.Name = "n_r_t_1"
        Me.n_r_t_1.Size = New System.Drawing.Size(8, 7)
        Me.n_r_t_1.TabIndex = 0
        Me.n_r_t_1.Tag = "adios"
        Me.n_r_t_1.Text = "0"
        '
        'Timer22
        '
        Me.Timer22.Interval = 1000
        '
        'timer28
        '
        Me.timer28.Interval = 1000
        '
        'ayudaa
        '
        Me.ayudaa.BackColor = System.Drawing.Color.DarkOrchid
        Me.ayudaa.Controls.Add(Me.Panel3)
        Me.ayudaa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ayudaa.ForeColor = System.Drawing.Color.White
        Me.ayudaa.Location = New System.Drawing.Point(493, 120)
        Me.ayudaa.Name = "ayudaa"
        Me.ayudaa.Size = New System.Drawing.Size(278, 320)
        Me.ayudaa.TabIndex = 378
        Me.ayudaa.TabStop = False
        Me.ayudaa.Text = "Ayuda puesta en marcha zona accesos"
        Me.ayudaa.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Indigo
        Me.Panel3.Controls.Add(Me.sia4)
        Me.Panel3.Controls.Add(Me.sia3)
        Me.Panel3.Controls.Add(Me.sia2)
        Me.Panel3.Controls.Add(Me.sia1)
        Me.Panel3.Controls.Add(Me.noa4)
        Me.Panel3.Controls.Add(Me.noa3)
        Me.Panel3.Controls.Add(Me.noa2)
        Me.Panel3.Controls.Add(Me.noa1)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label37)
        Me.Panel3.Controls.Add(Me.Label38)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.Label40)
        Me.Panel3.Controls.Add(Me.Label41)
        Me.Panel3.Controls.Add(Me.Label43)
        Me.Panel3.Controls.Add(Me.Label44)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.Label46)
        Me.Panel3.Location = New System.Drawing.Point(10, 20)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel3.Size = New System.Drawing.Size(257, 291)
        Me.Panel3.TabIndex = 0
        '
        'sia4
        '
        Me.sia4.Image = CType(resources.GetObject("sia4.Image"), System.Drawing.Image)
        Me.sia4.Location = New System.Drawing.Point(42, 213)
        Me.sia4.Name = "sia4"
        Me.sia4.Size = New System.Drawing.Size(32, 32)
        Me.sia4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.sia4.TabIndex = 23
        Me.sia4.TabStop = False
        '
        'sia3
        '
        Me.sia3.Image = CType(resources.GetObject("sia3.Image"), System.Drawing.Image)
        Me.sia3.Location = New System.Drawing.Point(42, 96)
        Me.sia3.Name = "sia3"
        Me.sia3.Size = New System.Drawing.Size(32, 32)
        Me.sia3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.sia3.TabIndex = 22
        Me.sia3.TabStop = False
        '
        'sia2
        '
        Me.sia2.Image = CType(resources.GetObject("sia2.Image"), System.Drawing.Image)
        Me.sia2.Location = New System.Drawing.Point(42, 52)
        Me.sia2.Name = "sia2"
        Me.sia2.Size = New System.Drawing.Size(32, 32)
        Me.sia2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.sia2.TabIndex = 21
        Me.sia2.TabStop = False
        '
        'sia1
        '
        Me.sia1.Image = CType(resources.GetObject("sia1.Image"), System.Drawing.Image)
        Me.sia1.Location = New System.Drawing.Point(42, 7)
        Me.sia1.Name = "sia1"
        Me.sia1.Size = New System.Drawing.Size(32, 32)
        Me.sia1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.sia1.TabIndex = 20
        Me.sia1.TabStop = False
        '
        'noa4
        '
        Me.noa4.Image = CType(resources.GetObject("noa4.Image"), System.Drawing.Image)
        Me.noa4.Location = New System.Drawing.Point(42, 213)
        Me.noa4.Name = "noa4"
        Me.noa4.Size = New System.Drawing.Size(32, 32)
        Me.noa4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.noa4.TabIndex = 17
        Me.noa4.TabStop = False
        '
        'noa3
        '
        Me.noa3.Image = CType(resources.GetObject("noa3.Image"), System.Drawing.Image)
        Me.noa3.Location = New System.Drawing.Point(42, 96)
        Me.noa3.Name = "noa3"
        Me.noa3.Size = New System.Drawing.Size(32, 32)
        Me.noa3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.noa3.TabIndex = 16
        Me.noa3.TabStop = False
        '
        'noa2
        '
        Me.noa2.Image = CType(resources.GetObject("noa2.Image"), System.Drawing.Image)
        Me.noa2.Location = New System.Drawing.Point(42, 52)
        Me.noa2.Name = "noa2"
        Me.noa2.Size = New System.Drawing.Size(32, 32)
        Me.noa2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.noa2.TabIndex = 15
        Me.noa2.TabStop = False
        '
        'noa1
        '
        Me.noa1.Image = CType(resources.GetObject("noa1.Image"), System.Drawing.Image)
        Me.noa1.Location = New System.Drawing.Point(42, 7)
        Me.noa1.Name = "noa1"
        Me.noa1.Size = New System.Drawing.Size(32, 32)
        Me.noa1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.noa1.TabIndex = 14
        Me.noa1.TabStop = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(3, 258)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(239, 24)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "5º     Reiniciar BS PRO 2"
        Me.Label33.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 212)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 25)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "4º"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 103)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 25)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "3º"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(3, 52)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(34, 25)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "2º"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(3, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 25)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "1º"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(9, 143)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(235, 63)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Recuerde que la IP se establece con el Ksearch o SLK, recuerde tambien configurar" & _
            "lo en los menus 'Tipo de Terminales' y en 'Puertas y Accesos' ->'Parametros'"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(85, 207)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(159, 38)
        Me.Label43.TabIndex = 3
        Me.Label43.Text = "Crea un Usuario en el menu de 'Usuarios' -> 'Alta Usuarios'"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(80, 94)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(174, 46)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "Añade un  Biomax 2 en el menu 'Configuracion' -> 'Terminal Biometrico'"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(80, 47)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(171, 38)
        Me.Label45.TabIndex = 1
        Me.Label45.Text = "Crea una Seccion en el menu de 'Departamentos' -> 'Secciones'"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(80, -3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(171, 52)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "Crea un Departamento en el menu de 'Departamentos' -> 'Departamentos'"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ayudap
        '
        Me.ayudap.BackColor = System.Drawing.Color.DarkOrchid
        Me.ayudap.Controls.Add(Me.Panel2)
        Me.ayudap.Controls.Add(Me.es7)
        Me.ayudap.Controls.Add(Me.es1)
        Me.ayudap.Controls.Add(Me.es2)
        Me.ayudap.Controls.Add(Me.es3)
        Me.ayudap.Controls.Add(Me.es4)
        Me.ayudap.Controls.Add(Me.es5)
        Me.ayudap.Controls.Add(Me.es6)
        Me.ayudap.Controls.Add(Me.es8)
        Me.ayudap.Controls.Add(Me.es9)
        Me.ayudap.Controls.Add(Me.es10)
        Me.ayudap.Controls.Add(Me.es11)
        Me.ayudap.Controls.Add(Me.es12)
        Me.ayudap.Controls.Add(Me.es13)
        Me.ayudap.Controls.Add(Me.es14)
        Me.ayudap.Controls.Add(Me.es15)
        Me.ayudap.Controls.Add(Me.Label17)
        Me.ayudap.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ayudap.ForeColor = System.Drawing.Color.White
        Me.ayudap.Location = New System.Drawing.Point(774, 119)
        Me.ayudap.Name = "ayudap"
        Me.ayudap.Size = New System.Drawing.Size(280, 427)
        Me.ayudap.TabIndex = 377
        Me.ayudap.TabStop = False
        Me.ayudap.Text = "   Ayuda puesta en marcha zona venta"
        Me.ayudap.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Indigo
        Me.Panel2.Controls.Add(Me.si6)
        Me.Panel2.Controls.Add(Me.si5)
        Me.Panel2.Controls.Add(Me.si4)
        Me.Panel2.Controls.Add(Me.si3)
        Me.Panel2.Controls.Add(Me.si2)
        Me.Panel2.Controls.Add(Me.si1)
        Me.Panel2.Controls.Add(Me.no6)
        Me.Panel2.Controls.Add(Me.no5)
        Me.Panel2.Controls.Add(Me.no4)
        Me.Panel2.Controls.Add(Me.no3)
        Me.Panel2.Controls.Add(Me.no2)
        Me.Panel2.Controls.Add(Me.no1)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Location = New System.Drawing.Point(11, 20)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel2.Size = New System.Drawing.Size(257, 399)
        Me.Panel2.TabIndex = 0
        '
        'si6
        '
        Me.si6.Image = CType(resources.GetObject("si6.Image"), System.Drawing.Image)
        Me.si6.Location = New System.Drawing.Point(43, 314)
        Me.si6.Name = "si6"
        Me.si6.Size = New System.Drawing.Size(32, 32)
        Me.si6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.si6.TabIndex = 25
        Me.si6.TabStop = False
        '
        'si5
        '
        Me.si5.Image = CType(resources.GetObject("si5.Image"), System.Drawing.Image)
        Me.si5.Location = New System.Drawing.Point(43, 264)
        Me.si5.Name = "si5"
        Me.si5.Size = New System.Drawing.Size(32, 32)
        Me.si5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.si5.TabIndex = 24
        Me.si5.TabStop = False
        '
        'si4
        '
        Me.si4.Image = CType(resources.GetObject("si4.Image"), System.Drawing.Image)
        Me.si4.Location = New System.Drawing.Point(43, 218)
        Me.si4.Name = "si4"
        Me.si4.Size = New System.Drawing.Size(32, 32)
        Me.si4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.si4.TabIndex = 23
        Me.si4.TabStop = False
        '
        'si3
        '
        Me.si3.Image = CType(resources.GetObject("si3.Image"), System.Drawing.Image)
        Me.si3.Location = New System.Drawing.Point(43, 102)
        Me.si3.Name = "si3"
        Me.si3.Size = New System.Drawing.Size(32, 32)
        Me.si3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.si3.TabIndex = 22
        Me.si3.TabStop = False
        '
        'si2
        '
        Me.si2.Image = CType(resources.GetObject("si2.Image"), System.Drawing.Image)
        Me.si2.Location = New System.Drawing.Point(43, 58)
        Me.si2.Name = "si2"
        Me.si2.Size = New System.Drawing.Size(32, 32)
        Me.si2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.si2.TabIndex = 21
        Me.si2.TabStop = False
        '
        'si1
        '
        Me.si1.Image = CType(resources.GetObject("si1.Image"), System.Drawing.Image)
        Me.si1.Location = New System.Drawing.Point(43, 13)
        Me.si1.Name = "si1"
        Me.si1.Size = New System.Drawing.Size(32, 32)
        Me.si1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.si1.TabIndex = 20
        Me.si1.TabStop = False
        '
        'no6
        '
        Me.no6.Image = CType(resources.GetObject("no6.Image"), System.Drawing.Image)
        Me.no6.Location = New System.Drawing.Point(43, 314)
        Me.no6.Name = "no6"
        Me.no6.Size = New System.Drawing.Size(32, 32)
        Me.no6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.no6.TabIndex = 19
        Me.no6.TabStop = False
        '
        'no5
        '
        Me.no5.Image = CType(resources.GetObject("no5.Image"), System.Drawing.Image)
        Me.no5.Location = New System.Drawing.Point(43, 264)
        Me.no5.Name = "no5"
        Me.no5.Size = New System.Drawing.Size(32, 32)
        Me.no5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.no5.TabIndex = 18
        Me.no5.TabStop = False
        '
        'no4
        '
        Me.no4.Image = CType(resources.GetObject("no4.Image"), System.Drawing.Image)
        Me.no4.Location = New System.Drawing.Point(43, 217)
        Me.no4.Name = "no4"
        Me.no4.Size = New System.Drawing.Size(32, 32)
        Me.no4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.no4.TabIndex = 17
        Me.no4.TabStop = False
        '
        'no3
        '
        Me.no3.Image = CType(resources.GetObject("no3.Image"), System.Drawing.Image)
        Me.no3.Location = New System.Drawing.Point(43, 102)
        Me.no3.Name = "no3"
        Me.no3.Size = New System.Drawing.Size(32, 32)
        Me.no3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.no3.TabIndex = 16
        Me.no3.TabStop = False
        '
        'no2
        '
        Me.no2.Image = CType(resources.GetObject("no2.Image"), System.Drawing.Image)
        Me.no2.Location = New System.Drawing.Point(43, 58)
        Me.no2.Name = "no2"
        Me.no2.Size = New System.Drawing.Size(32, 32)
        Me.no2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.no2.TabIndex = 15
        Me.no2.TabStop = False
        '
        'no1
        '
        Me.no1.Image = CType(resources.GetObject("no1.Image"), System.Drawing.Image)
        Me.no1.Location = New System.Drawing.Point(43, 13)
        Me.no1.Name = "no1"
        Me.no1.Size = New System.Drawing.Size(32, 32)
        Me.no1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.no1.TabIndex = 14
        Me.no1.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(11, 364)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(213, 24)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "7º Clic en 'Iniciar TPV"
        Me.Label26.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 316)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(34, 25)
        Me.Label24.TabIndex = 12
        Me.Label24.Text = "6º"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(95, 311)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(144, 49)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Haz clic en 'Configuracion'-> 'Seleccion de Local / TPV' y selecciona la TPV crea" & _
            "da."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 263)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(34, 25)
        Me.Label23.TabIndex = 10
        Me.Label23.Text = "5º"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(3, 216)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(34, 25)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "4º"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
