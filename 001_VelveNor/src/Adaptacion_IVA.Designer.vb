<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Adaptacion_IVA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Adaptacion_IVA))
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ingtot = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ingreact = New System.Windows.Forms.Label
        Me.text_ingre = New System.Windows.Forms.Label
        Me.ProgressBar3 = New System.Windows.Forms.ProgressBar
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.artitot = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.artiact = New System.Windows.Forms.Label
        Me.texto_arti = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.famtot = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.famact = New System.Windows.Forms.Label
        Me.texto_fami = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Controls.Add(Me.Button2)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(953, 640)
        Me.Panel5.TabIndex = 13
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ingtot)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.ingreact)
        Me.Panel4.Controls.Add(Me.text_ingre)
        Me.Panel4.Controls.Add(Me.ProgressBar3)
        Me.Panel4.Location = New System.Drawing.Point(342, 487)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(591, 54)
        Me.Panel4.TabIndex = 11
        Me.Panel4.Visible = False
        '
        'ingtot
        '
        Me.ingtot.AutoSize = True
        Me.ingtot.Location = New System.Drawing.Point(573, 12)
        Me.ingtot.Name = "ingtot"
        Me.ingtot.Size = New System.Drawing.Size(13, 13)
        Me.ingtot.TabIndex = 4
        Me.ingtot.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(534, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "de"
        '
        'ingreact
        '
        Me.ingreact.AutoSize = True
        Me.ingreact.Location = New System.Drawing.Point(509, 12)
        Me.ingreact.Name = "ingreact"
        Me.ingreact.Size = New System.Drawing.Size(13, 13)
        Me.ingreact.TabIndex = 2
        Me.ingreact.Text = "0"
        '
        'text_ingre
        '
        Me.text_ingre.AutoSize = True
        Me.text_ingre.Location = New System.Drawing.Point(4, 12)
        Me.text_ingre.Name = "text_ingre"
        Me.text_ingre.Size = New System.Drawing.Size(129, 13)
        Me.text_ingre.TabIndex = 1
        Me.text_ingre.Text = "Actualizando Ingredientes"
        '
        'ProgressBar3
        '
        Me.ProgressBar3.Location = New System.Drawing.Point(7, 28)
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(579, 19)
        Me.ProgressBar3.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.artitot)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.artiact)
        Me.Panel3.Controls.Add(Me.texto_arti)
        Me.Panel3.Controls.Add(Me.ProgressBar2)
        Me.Panel3.Location = New System.Drawing.Point(342, 427)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(591, 54)
        Me.Panel3.TabIndex = 10
        Me.Panel3.Visible = False
        '
        'artitot
        '
        Me.artitot.AutoSize = True
        Me.artitot.Location = New System.Drawing.Point(573, 12)
        Me.artitot.Name = "artitot"
        Me.artitot.Size = New System.Drawing.Size(13, 13)
        Me.artitot.TabIndex = 4
        Me.artitot.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(534, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(19, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "de"
        '
        'artiact
        '
        Me.artiact.AutoSize = True
        Me.artiact.Location = New System.Drawing.Point(509, 12)
        Me.artiact.Name = "artiact"
        Me.artiact.Size = New System.Drawing.Size(13, 13)
        Me.artiact.TabIndex = 2
        Me.artiact.Text = "0"
        '
        'texto_arti
        '
        Me.texto_arti.AutoSize = True
        Me.texto_arti.Location = New System.Drawing.Point(4, 12)
        Me.texto_arti.Name = "texto_arti"
        Me.texto_arti.Size = New System.Drawing.Size(111, 13)
        Me.texto_arti.TabIndex = 1
        Me.texto_arti.Text = "Actualizando Articulos"
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(7, 28)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(579, 19)
        Me.ProgressBar2.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.famtot)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.famact)
        Me.Panel2.Controls.Add(Me.texto_fami)
        Me.Panel2.Controls.Add(Me.ProgressBar1)
        Me.Panel2.Location = New System.Drawing.Point(342, 367)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(591, 54)
        Me.Panel2.TabIndex = 9
        Me.Panel2.Visible = False
        '
        'famtot
        '
        Me.famtot.AutoSize = True
        Me.famtot.Location = New System.Drawing.Point(573, 12)
        Me.famtot.Name = "famtot"
        Me.famtot.Size = New System.Drawing.Size(13, 13)
        Me.famtot.TabIndex = 4
        Me.famtot.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(534, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "de"
        '
        'famact
        '
        Me.famact.AutoSize = True
        Me.famact.Location = New System.Drawing.Point(509, 12)
        Me.famact.Name = "famact"
        Me.famact.Size = New System.Drawing.Size(13, 13)
        Me.famact.TabIndex = 2
        Me.famact.Text = "0"
        '
        'texto_fami
        '
        Me.texto_fami.AutoSize = True
        Me.texto_fami.Location = New System.Drawing.Point(4, 12)
        Me.texto_fami.Name = "texto_fami"
        Me.texto_fami.Size = New System.Drawing.Size(108, 13)
        Me.texto_fami.TabIndex = 1
        Me.texto_fami.Text = "Actualizando Familias"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(7, 28)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(579, 19)
        Me.ProgressBar1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button9)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(342, 197)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(594, 164)
        Me.Panel1.TabIndex = 8
        Me.Panel1.Visible = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(256, 107)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(100, 42)
        Me.Button7.TabIndex = 8
        Me.Button7.Text = "Uno"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(80, 107)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(101, 42)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Ninguno"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(424, 107)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(100, 42)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "Dos"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(562, 73)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(10, 556)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(213, 68)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "En otro momento ..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( No recomendable )"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(720, 556)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(216, 68)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Finalizar y Actualizar Precios" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( Recomendable )"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(766, 149)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 42)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "No"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(422, 151)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 42)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Si"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(348, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(518, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "El tipo de IVA se cambiará automaticamente, ¿ Desea incrementar los precios ?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(758, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Septiembre 2012"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(844, 37)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Sistema de Actualizacion Automatico de Tipos de IVA "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(10, 151)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(301, 270)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Adaptacion_IVA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.PaleGreen
        Me.ClientSize = New System.Drawing.Size(953, 640)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Adaptacion_IVA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adaptacion_IVA"
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ingtot As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ingreact As System.Windows.Forms.Label
    Friend WithEvents text_ingre As System.Windows.Forms.Label
    Friend WithEvents ProgressBar3 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents artitot As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents artiact As System.Windows.Forms.Label
    Friend WithEvents texto_arti As System.Windows.Forms.Label
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents famtot As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents famact As System.Windows.Forms.Label
    Friend WithEvents texto_fami As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
