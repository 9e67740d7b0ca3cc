<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tarifas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.ComboBox31 = New System.Windows.Forms.ComboBox()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.ComboBox37 = New System.Windows.Forms.ComboBox()
        Me.ComboBox38 = New System.Windows.Forms.ComboBox()
        Me.ComboBox39 = New System.Windows.Forms.ComboBox()
        Me.ComboBox40 = New System.Windows.Forms.ComboBox()
        Me.ComboBox41 = New System.Windows.Forms.ComboBox()
        Me.ComboBox42 = New System.Windows.Forms.ComboBox()
        Me.ComboBox43 = New System.Windows.Forms.ComboBox()
        Me.ComboBox44 = New System.Windows.Forms.ComboBox()
        Me.ComboBox45 = New System.Windows.Forms.ComboBox()
        Me.ComboBox46 = New System.Windows.Forms.ComboBox()
        Me.ComboBox47 = New System.Windows.Forms.ComboBox()
        Me.ComboBox48 = New System.Windows.Forms.ComboBox()
        Me.ComboBox49 = New System.Windows.Forms.ComboBox()
        Me.ComboBox73 = New System.Windows.Forms.ComboBox()
        Me.ComboBox74 = New System.Windows.Forms.ComboBox()
        Me.ComboBox75 = New System.Windows.Forms.ComboBox()
        Me.ComboBox76 = New System.Windows.Forms.ComboBox()
        Me.ComboBox77 = New System.Windows.Forms.ComboBox()
        Me.ComboBox78 = New System.Windows.Forms.ComboBox()
        Me.ComboBox79 = New System.Windows.Forms.ComboBox()
        Me.ComboBox80 = New System.Windows.Forms.ComboBox()
        Me.ComboBox81 = New System.Windows.Forms.ComboBox()
        Me.ComboBox82 = New System.Windows.Forms.ComboBox()
        Me.ComboBox83 = New System.Windows.Forms.ComboBox()
        Me.ComboBox84 = New System.Windows.Forms.ComboBox()
        Me.ComboBox85 = New System.Windows.Forms.ComboBox()
        Me.ComboBox86 = New System.Windows.Forms.ComboBox()
        Me.ComboBox87 = New System.Windows.Forms.ComboBox()
        Me.ComboBox88 = New System.Windows.Forms.ComboBox()
        Me.ComboBox89 = New System.Windows.Forms.ComboBox()
        Me.ComboBox90 = New System.Windows.Forms.ComboBox()
        Me.ComboBox91 = New System.Windows.Forms.ComboBox()
        Me.ComboBox92 = New System.Windows.Forms.ComboBox()
        Me.ComboBox93 = New System.Windows.Forms.ComboBox()
        Me.ComboBox94 = New System.Windows.Forms.ComboBox()
        Me.ComboBox95 = New System.Windows.Forms.ComboBox()
        Me.ComboBox96 = New System.Windows.Forms.ComboBox()
        Me.ComboBox121 = New System.Windows.Forms.ComboBox()
        Me.ComboBox122 = New System.Windows.Forms.ComboBox()
        Me.ComboBox123 = New System.Windows.Forms.ComboBox()
        Me.ComboBox124 = New System.Windows.Forms.ComboBox()
        Me.ComboBox125 = New System.Windows.Forms.ComboBox()
        Me.ComboBox126 = New System.Windows.Forms.ComboBox()
        Me.ComboBox127 = New System.Windows.Forms.ComboBox()
        Me.ComboBox128 = New System.Windows.Forms.ComboBox()
        Me.ComboBox129 = New System.Windows.Forms.ComboBox()
        Me.ComboBox130 = New System.Windows.Forms.ComboBox()
        Me.ComboBox131 = New System.Windows.Forms.ComboBox()
        Me.ComboBox132 = New System.Windows.Forms.ComboBox()
        Me.ComboBox133 = New System.Windows.Forms.ComboBox()
        Me.ComboBox134 = New System.Windows.Forms.ComboBox()
        Me.ComboBox135 = New System.Windows.Forms.ComboBox()
        Me.ComboBox136 = New System.Windows.Forms.ComboBox()
        Me.ComboBox137 = New System.Windows.Forms.ComboBox()
        Me.ComboBox138 = New System.Windows.Forms.ComboBox()
        Me.ComboBox139 = New System.Windows.Forms.ComboBox()
        Me.ComboBox140 = New System.Windows.Forms.ComboBox()
        Me.ComboBox141 = New System.Windows.Forms.ComboBox()
        Me.ComboBox142 = New System.Windows.Forms.ComboBox()
        Me.ComboBox143 = New System.Windows.Forms.ComboBox()
        Me.ComboBox144 = New System.Windows.Forms.ComboBox()
        Me.ComboBox169 = New System.Windows.Forms.ComboBox()
        Me.ComboBox170 = New System.Windows.Forms.ComboBox()
        Me.ComboBox171 = New System.Windows.Forms.ComboBox()
        Me.ComboBox172 = New System.Windows.Forms.ComboBox()
        Me.ComboBox173 = New System.Windows.Forms.ComboBox()
        Me.ComboBox174 = New System.Windows.Forms.ComboBox()
        Me.ComboBox175 = New System.Windows.Forms.ComboBox()
        Me.ComboBox176 = New System.Windows.Forms.ComboBox()
        Me.ComboBox177 = New System.Windows.Forms.ComboBox()
        Me.ComboBox178 = New System.Windows.Forms.ComboBox()
        Me.ComboBox179 = New System.Windows.Forms.ComboBox()
        Me.ComboBox180 = New System.Windows.Forms.ComboBox()
        Me.ComboBox181 = New System.Windows.Forms.ComboBox()
        Me.ComboBox182 = New System.Windows.Forms.ComboBox()
        Me.ComboBox183 = New System.Windows.Forms.ComboBox()
        Me.ComboBox184 = New System.Windows.Forms.ComboBox()
        Me.ComboBox185 = New System.Windows.Forms.ComboBox()
        Me.ComboBox186 = New System.Windows.Forms.ComboBox()
        Me.ComboBox187 = New System.Windows.Forms.ComboBox()
        Me.ComboBox188 = New System.Windows.Forms.ComboBox()
        Me.ComboBox189 = New System.Windows.Forms.ComboBox()
        Me.ComboBox190 = New System.Windows.Forms.ComboBox()
        Me.ComboBox191 = New System.Windows.Forms.ComboBox()
        Me.ComboBox192 = New System.Windows.Forms.ComboBox()
        Me.ComboBox217 = New System.Windows.Forms.ComboBox()
        Me.ComboBox218 = New System.Windows.Forms.ComboBox()
        Me.ComboBox219 = New System.Windows.Forms.ComboBox()
        Me.ComboBox220 = New System.Windows.Forms.ComboBox()
        Me.ComboBox221 = New System.Windows.Forms.ComboBox()
        Me.ComboBox222 = New System.Windows.Forms.ComboBox()
        Me.ComboBox223 = New System.Windows.Forms.ComboBox()
        Me.ComboBox224 = New System.Windows.Forms.ComboBox()
        Me.ComboBox225 = New System.Windows.Forms.ComboBox()
        Me.ComboBox226 = New System.Windows.Forms.ComboBox()
        Me.ComboBox227 = New System.Windows.Forms.ComboBox()
        Me.ComboBox228 = New System.Windows.Forms.ComboBox()
        Me.ComboBox229 = New System.Windows.Forms.ComboBox()
        Me.ComboBox230 = New System.Windows.Forms.ComboBox()
        Me.ComboBox231 = New System.Windows.Forms.ComboBox()
        Me.ComboBox232 = New System.Windows.Forms.ComboBox()
        Me.ComboBox233 = New System.Windows.Forms.ComboBox()
        Me.ComboBox234 = New System.Windows.Forms.ComboBox()
        Me.ComboBox235 = New System.Windows.Forms.ComboBox()
        Me.ComboBox236 = New System.Windows.Forms.ComboBox()
        Me.ComboBox237 = New System.Windows.Forms.ComboBox()
        Me.ComboBox238 = New System.Windows.Forms.ComboBox()
        Me.ComboBox239 = New System.Windows.Forms.ComboBox()
        Me.ComboBox240 = New System.Windows.Forms.ComboBox()
        Me.ComboBox265 = New System.Windows.Forms.ComboBox()
        Me.ComboBox266 = New System.Windows.Forms.ComboBox()
        Me.ComboBox267 = New System.Windows.Forms.ComboBox()
        Me.ComboBox268 = New System.Windows.Forms.ComboBox()
        Me.ComboBox269 = New System.Windows.Forms.ComboBox()
        Me.ComboBox270 = New System.Windows.Forms.ComboBox()
        Me.ComboBox271 = New System.Windows.Forms.ComboBox()
        Me.ComboBox272 = New System.Windows.Forms.ComboBox()
        Me.ComboBox273 = New System.Windows.Forms.ComboBox()
        Me.ComboBox274 = New System.Windows.Forms.ComboBox()
        Me.ComboBox275 = New System.Windows.Forms.ComboBox()
        Me.ComboBox276 = New System.Windows.Forms.ComboBox()
        Me.ComboBox277 = New System.Windows.Forms.ComboBox()
        Me.ComboBox278 = New System.Windows.Forms.ComboBox()
        Me.ComboBox279 = New System.Windows.Forms.ComboBox()
        Me.ComboBox280 = New System.Windows.Forms.ComboBox()
        Me.ComboBox281 = New System.Windows.Forms.ComboBox()
        Me.ComboBox282 = New System.Windows.Forms.ComboBox()
        Me.ComboBox283 = New System.Windows.Forms.ComboBox()
        Me.ComboBox284 = New System.Windows.Forms.ComboBox()
        Me.ComboBox285 = New System.Windows.Forms.ComboBox()
        Me.ComboBox286 = New System.Windows.Forms.ComboBox()
        Me.ComboBox287 = New System.Windows.Forms.ComboBox()
        Me.ComboBox288 = New System.Windows.Forms.ComboBox()
        Me.ComboBox313 = New System.Windows.Forms.ComboBox()
        Me.ComboBox314 = New System.Windows.Forms.ComboBox()
        Me.ComboBox315 = New System.Windows.Forms.ComboBox()
        Me.ComboBox316 = New System.Windows.Forms.ComboBox()
        Me.ComboBox317 = New System.Windows.Forms.ComboBox()
        Me.ComboBox318 = New System.Windows.Forms.ComboBox()
        Me.ComboBox319 = New System.Windows.Forms.ComboBox()
        Me.ComboBox320 = New System.Windows.Forms.ComboBox()
        Me.ComboBox321 = New System.Windows.Forms.ComboBox()
        Me.ComboBox322 = New System.Windows.Forms.ComboBox()
        Me.ComboBox323 = New System.Windows.Forms.ComboBox()
        Me.ComboBox324 = New System.Windows.Forms.ComboBox()
        Me.ComboBox325 = New System.Windows.Forms.ComboBox()
        Me.ComboBox326 = New System.Windows.Forms.ComboBox()
        Me.ComboBox327 = New System.Windows.Forms.ComboBox()
        Me.ComboBox328 = New System.Windows.Forms.ComboBox()
        Me.ComboBox329 = New System.Windows.Forms.ComboBox()
        Me.ComboBox330 = New System.Windows.Forms.ComboBox()
        Me.ComboBox331 = New System.Windows.Forms.ComboBox()
        Me.ComboBox332 = New System.Windows.Forms.ComboBox()
        Me.ComboBox333 = New System.Windows.Forms.ComboBox()
        Me.ComboBox334 = New System.Windows.Forms.ComboBox()
        Me.ComboBox335 = New System.Windows.Forms.ComboBox()
        Me.ComboBox336 = New System.Windows.Forms.ComboBox()
        Me.ComboBox338 = New System.Windows.Forms.ComboBox()
        Me.ComboBox339 = New System.Windows.Forms.ComboBox()
        Me.ComboBox340 = New System.Windows.Forms.ComboBox()
        Me.ComboBox341 = New System.Windows.Forms.ComboBox()
        Me.ComboBox342 = New System.Windows.Forms.ComboBox()
        Me.ComboBox343 = New System.Windows.Forms.ComboBox()
        Me.ComboBox344 = New System.Windows.Forms.ComboBox()
        Me.ComboBox345 = New System.Windows.Forms.ComboBox()
        Me.ComboBox346 = New System.Windows.Forms.ComboBox()
        Me.ComboBox347 = New System.Windows.Forms.ComboBox()
        Me.ComboBox348 = New System.Windows.Forms.ComboBox()
        Me.ComboBox349 = New System.Windows.Forms.ComboBox()
        Me.ComboBox350 = New System.Windows.Forms.ComboBox()
        Me.ComboBox351 = New System.Windows.Forms.ComboBox()
        Me.ComboBox352 = New System.Windows.Forms.ComboBox()
        Me.ComboBox353 = New System.Windows.Forms.ComboBox()
        Me.ComboBox354 = New System.Windows.Forms.ComboBox()
        Me.ComboBox355 = New System.Windows.Forms.ComboBox()
        Me.ComboBox356 = New System.Windows.Forms.ComboBox()
        Me.ComboBox357 = New System.Windows.Forms.ComboBox()
        Me.ComboBox358 = New System.Windows.Forms.ComboBox()
        Me.ComboBox359 = New System.Windows.Forms.ComboBox()
        Me.ComboBox360 = New System.Windows.Forms.ComboBox()
        Me.ComboBox361 = New System.Windows.Forms.ComboBox()
        Me.ComboBox362 = New System.Windows.Forms.ComboBox()
        Me.ComboBox363 = New System.Windows.Forms.ComboBox()
        Me.ComboBox364 = New System.Windows.Forms.ComboBox()
        Me.ComboBox365 = New System.Windows.Forms.ComboBox()
        Me.ComboBox366 = New System.Windows.Forms.ComboBox()
        Me.ComboBox367 = New System.Windows.Forms.ComboBox()
        Me.ComboBox368 = New System.Windows.Forms.ComboBox()
        Me.ComboBox369 = New System.Windows.Forms.ComboBox()
        Me.ComboBox370 = New System.Windows.Forms.ComboBox()
        Me.ComboBox371 = New System.Windows.Forms.ComboBox()
        Me.ComboBox372 = New System.Windows.Forms.ComboBox()
        Me.ComboBox373 = New System.Windows.Forms.ComboBox()
        Me.ComboBox374 = New System.Windows.Forms.ComboBox()
        Me.ComboBox375 = New System.Windows.Forms.ComboBox()
        Me.ComboBox376 = New System.Windows.Forms.ComboBox()
        Me.ComboBox377 = New System.Windows.Forms.ComboBox()
        Me.ComboBox378 = New System.Windows.Forms.ComboBox()
        Me.ComboBox379 = New System.Windows.Forms.ComboBox()
        Me.ComboBox380 = New System.Windows.Forms.ComboBox()
        Me.ComboBox381 = New System.Windows.Forms.ComboBox()
        Me.ComboBox382 = New System.Windows.Forms.ComboBox()
        Me.ComboBox383 = New System.Windows.Forms.ComboBox()
        Me.ComboBox384 = New System.Windows.Forms.ComboBox()
        Me.ComboBox385 = New System.Windows.Forms.ComboBox()
        Me.Label396 = New System.Windows.Forms.Label()
        Me.TextBox169 = New System.Windows.Forms.TextBox()
        Me.TextBox170 = New System.Windows.Forms.TextBox()
        Me.TextBox171 = New System.Windows.Forms.TextBox()
        Me.TextBox172 = New System.Windows.Forms.TextBox()
        Me.TextBox173 = New System.Windows.Forms.TextBox()
        Me.TextBox174 = New System.Windows.Forms.TextBox()
        Me.TextBox175 = New System.Windows.Forms.TextBox()
        Me.TextBox176 = New System.Windows.Forms.TextBox()
        Me.TextBox177 = New System.Windows.Forms.TextBox()
        Me.TextBox178 = New System.Windows.Forms.TextBox()
        Me.TextBox179 = New System.Windows.Forms.TextBox()
        Me.TextBox180 = New System.Windows.Forms.TextBox()
        Me.TextBox181 = New System.Windows.Forms.TextBox()
        Me.TextBox182 = New System.Windows.Forms.TextBox()
        Me.TextBox183 = New System.Windows.Forms.TextBox()
        Me.TextBox184 = New System.Windows.Forms.TextBox()
        Me.TextBox185 = New System.Windows.Forms.TextBox()
        Me.TextBox186 = New System.Windows.Forms.TextBox()
        Me.TextBox187 = New System.Windows.Forms.TextBox()
        Me.TextBox188 = New System.Windows.Forms.TextBox()
        Me.TextBox189 = New System.Windows.Forms.TextBox()
        Me.TextBox190 = New System.Windows.Forms.TextBox()
        Me.TextBox191 = New System.Windows.Forms.TextBox()
        Me.TextBox192 = New System.Windows.Forms.TextBox()
        Me.TextBox193 = New System.Windows.Forms.TextBox()
        Me.MC1 = New System.Windows.Forms.MonthCalendar()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LabelTPV = New System.Windows.Forms.Label()
        Me.LabelFecha = New System.Windows.Forms.Label()
        Me.LabelSel = New System.Windows.Forms.Label()
        Me.LabelCabHora0 = New System.Windows.Forms.Label()
        Me.LabelCabTarifa0 = New System.Windows.Forms.Label()
        Me.LabelCabFamilia0 = New System.Windows.Forms.Label()
        Me.LabelCabDto0 = New System.Windows.Forms.Label()
        Me.LabelHora0 = New System.Windows.Forms.Label()
        Me.LabelHora1 = New System.Windows.Forms.Label()
        Me.LabelHora2 = New System.Windows.Forms.Label()
        Me.LabelHora3 = New System.Windows.Forms.Label()
        Me.LabelHora4 = New System.Windows.Forms.Label()
        Me.LabelHora5 = New System.Windows.Forms.Label()
        Me.LabelHora6 = New System.Windows.Forms.Label()
        Me.LabelHora7 = New System.Windows.Forms.Label()
        Me.LabelHora8 = New System.Windows.Forms.Label()
        Me.LabelHora9 = New System.Windows.Forms.Label()
        Me.LabelHora10 = New System.Windows.Forms.Label()
        Me.LabelHora11 = New System.Windows.Forms.Label()
        Me.LabelCabHora1 = New System.Windows.Forms.Label()
        Me.LabelCabTarifa1 = New System.Windows.Forms.Label()
        Me.LabelCabFamilia1 = New System.Windows.Forms.Label()
        Me.LabelCabDto1 = New System.Windows.Forms.Label()
        Me.LabelHora12 = New System.Windows.Forms.Label()
        Me.LabelHora13 = New System.Windows.Forms.Label()
        Me.LabelHora14 = New System.Windows.Forms.Label()
        Me.LabelHora15 = New System.Windows.Forms.Label()
        Me.LabelHora16 = New System.Windows.Forms.Label()
        Me.LabelHora17 = New System.Windows.Forms.Label()
        Me.LabelHora18 = New System.Windows.Forms.Label()
        Me.LabelHora19 = New System.Windows.Forms.Label()
        Me.LabelHora20 = New System.Windows.Forms.Label()
        Me.LabelHora21 = New System.Windows.Forms.Label()
        Me.LabelHora22 = New System.Windows.Forms.Label()
        Me.LabelHora23 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.LabelHora23.AutoSize = True
        Me.LabelHora23.Location = New System.Drawing.Point(400, 486)
        Me.LabelHora23.Name = "LabelHora23"
        Me.LabelHora23.Text = "23:00"
        Me.Controls.Add(Me.LabelHora23)
        Me.LabelHora22.AutoSize = True
        Me.LabelHora22.Location = New System.Drawing.Point(400, 461)
        Me.LabelHora22.Name = "LabelHora22"
        Me.LabelHora22.Text = "22:00"
        Me.Controls.Add(Me.LabelHora22)
        Me.LabelHora21.AutoSize = True
        Me.LabelHora21.Location = New System.Drawing.Point(400, 436)
        Me.LabelHora21.Name = "LabelHora21"
        Me.LabelHora21.Text = "21:00"
        Me.Controls.Add(Me.LabelHora21)
        Me.LabelHora20.AutoSize = True
        Me.LabelHora20.Location = New System.Drawing.Point(400, 411)
        Me.LabelHora20.Name = "LabelHora20"
        Me.LabelHora20.Text = "20:00"
        Me.Controls.Add(Me.LabelHora20)
        Me.LabelHora19.AutoSize = True
        Me.LabelHora19.Location = New System.Drawing.Point(400, 386)
        Me.LabelHora19.Name = "LabelHora19"
        Me.LabelHora19.Text = "19:00"
        Me.Controls.Add(Me.LabelHora19)
        Me.LabelHora18.AutoSize = True
        Me.LabelHora18.Location = New System.Drawing.Point(400, 361)
        Me.LabelHora18.Name = "LabelHora18"
        Me.LabelHora18.Text = "18:00"
        Me.Controls.Add(Me.LabelHora18)
        Me.LabelHora17.AutoSize = True
        Me.LabelHora17.Location = New System.Drawing.Point(400, 336)
        Me.LabelHora17.Name = "LabelHora17"
        Me.LabelHora17.Text = "17:00"
        Me.Controls.Add(Me.LabelHora17)
        Me.LabelHora16.AutoSize = True
        Me.LabelHora16.Location = New System.Drawing.Point(400, 311)
        Me.LabelHora16.Name = "LabelHora16"
        Me.LabelHora16.Text = "16:00"
        Me.Controls.Add(Me.LabelHora16)
        Me.LabelHora15.AutoSize = True
        Me.LabelHora15.Location = New System.Drawing.Point(400, 286)
        Me.LabelHora15.Name = "LabelHora15"
        Me.LabelHora15.Text = "15:00"
        Me.Controls.Add(Me.LabelHora15)
        Me.LabelHora14.AutoSize = True
        Me.LabelHora14.Location = New System.Drawing.Point(400, 261)
        Me.LabelHora14.Name = "LabelHora14"
        Me.LabelHora14.Text = "14:00"
        Me.Controls.Add(Me.LabelHora14)
        Me.LabelHora13.AutoSize = True
        Me.LabelHora13.Location = New System.Drawing.Point(400, 236)
        Me.LabelHora13.Name = "LabelHora13"
        Me.LabelHora13.Text = "13:00"
        Me.Controls.Add(Me.LabelHora13)
        Me.LabelHora12.AutoSize = True
        Me.LabelHora12.Location = New System.Drawing.Point(400, 211)
        Me.LabelHora12.Name = "LabelHora12"
        Me.LabelHora12.Text = "12:00"
        Me.Controls.Add(Me.LabelHora12)
        Me.LabelCabDto1.AutoSize = True
        Me.LabelCabDto1.Location = New System.Drawing.Point(700, 190)
        Me.LabelCabDto1.Name = "LabelCabDto1"
        Me.LabelCabDto1.Text = "Dto."
        Me.Controls.Add(Me.LabelCabDto1)
        Me.LabelCabFamilia1.AutoSize = True
        Me.LabelCabFamilia1.Location = New System.Drawing.Point(510, 190)
        Me.LabelCabFamilia1.Name = "LabelCabFamilia1"
        Me.LabelCabFamilia1.Text = "Familia"
        Me.Controls.Add(Me.LabelCabFamilia1)
        Me.LabelCabTarifa1.AutoSize = True
        Me.LabelCabTarifa1.Location = New System.Drawing.Point(450, 190)
        Me.LabelCabTarifa1.Name = "LabelCabTarifa1"
        Me.LabelCabTarifa1.Text = "Tarifa"
        Me.Controls.Add(Me.LabelCabTarifa1)
        Me.LabelCabHora1.AutoSize = True
        Me.LabelCabHora1.Location = New System.Drawing.Point(400, 190)
        Me.LabelCabHora1.Name = "LabelCabHora1"
        Me.LabelCabHora1.Text = "Hora"
        Me.Controls.Add(Me.LabelCabHora1)
        Me.LabelHora11.AutoSize = True
        Me.LabelHora11.Location = New System.Drawing.Point(10, 486)
        Me.LabelHora11.Name = "LabelHora11"
        Me.LabelHora11.Text = "11:00"
        Me.Controls.Add(Me.LabelHora11)
        Me.LabelHora10.AutoSize = True
        Me.LabelHora10.Location = New System.Drawing.Point(10, 461)
        Me.LabelHora10.Name = "LabelHora10"
        Me.LabelHora10.Text = "10:00"
        Me.Controls.Add(Me.LabelHora10)
        Me.LabelHora9.AutoSize = True
        Me.LabelHora9.Location = New System.Drawing.Point(10, 436)
        Me.LabelHora9.Name = "LabelHora9"
        Me.LabelHora9.Text = "09:00"
        Me.Controls.Add(Me.LabelHora9)
        Me.LabelHora8.AutoSize = True
        Me.LabelHora8.Location = New System.Drawing.Point(10, 411)
        Me.LabelHora8.Name = "LabelHora8"
        Me.LabelHora8.Text = "08:00"
        Me.Controls.Add(Me.LabelHora8)
        Me.LabelHora7.AutoSize = True
        Me.LabelHora7.Location = New System.Drawing.Point(10, 386)
        Me.LabelHora7.Name = "LabelHora7"
        Me.LabelHora7.Text = "07:00"
        Me.Controls.Add(Me.LabelHora7)
        Me.LabelHora6.AutoSize = True
        Me.LabelHora6.Location = New System.Drawing.Point(10, 361)
        Me.LabelHora6.Name = "LabelHora6"
        Me.LabelHora6.Text = "06:00"
        Me.Controls.Add(Me.LabelHora6)
        Me.LabelHora5.AutoSize = True
        Me.LabelHora5.Location = New System.Drawing.Point(10, 336)
        Me.LabelHora5.Name = "LabelHora5"
        Me.LabelHora5.Text = "05:00"
        Me.Controls.Add(Me.LabelHora5)
        Me.LabelHora4.AutoSize = True
        Me.LabelHora4.Location = New System.Drawing.Point(10, 311)
        Me.LabelHora4.Name = "LabelHora4"
        Me.LabelHora4.Text = "04:00"
        Me.Controls.Add(Me.LabelHora4)
        Me.LabelHora3.AutoSize = True
        Me.LabelHora3.Location = New System.Drawing.Point(10, 286)
        Me.LabelHora3.Name = "LabelHora3"
        Me.LabelHora3.Text = "03:00"
        Me.Controls.Add(Me.LabelHora3)
        Me.LabelHora2.AutoSize = True
        Me.LabelHora2.Location = New System.Drawing.Point(10, 261)
        Me.LabelHora2.Name = "LabelHora2"
        Me.LabelHora2.Text = "02:00"
        Me.Controls.Add(Me.LabelHora2)
        Me.LabelHora1.AutoSize = True
        Me.LabelHora1.Location = New System.Drawing.Point(10, 236)
        Me.LabelHora1.Name = "LabelHora1"
        Me.LabelHora1.Text = "01:00"
        Me.Controls.Add(Me.LabelHora1)
        Me.LabelHora0.AutoSize = True
        Me.LabelHora0.Location = New System.Drawing.Point(10, 211)
        Me.LabelHora0.Name = "LabelHora0"
        Me.LabelHora0.Text = "00:00"
        Me.Controls.Add(Me.LabelHora0)
        Me.LabelCabDto0.AutoSize = True
        Me.LabelCabDto0.Location = New System.Drawing.Point(310, 190)
        Me.LabelCabDto0.Name = "LabelCabDto0"
        Me.LabelCabDto0.Text = "Dto."
        Me.Controls.Add(Me.LabelCabDto0)
        Me.LabelCabFamilia0.AutoSize = True
        Me.LabelCabFamilia0.Location = New System.Drawing.Point(120, 190)
        Me.LabelCabFamilia0.Name = "LabelCabFamilia0"
        Me.LabelCabFamilia0.Text = "Familia"
        Me.Controls.Add(Me.LabelCabFamilia0)
        Me.LabelCabTarifa0.AutoSize = True
        Me.LabelCabTarifa0.Location = New System.Drawing.Point(60, 190)
        Me.LabelCabTarifa0.Name = "LabelCabTarifa0"
        Me.LabelCabTarifa0.Text = "Tarifa"
        Me.Controls.Add(Me.LabelCabTarifa0)
        Me.LabelCabHora0.AutoSize = True
        Me.LabelCabHora0.Location = New System.Drawing.Point(10, 190)
        Me.LabelCabHora0.Name = "LabelCabHora0"
        Me.LabelCabHora0.Text = "Hora"
        Me.Controls.Add(Me.LabelCabHora0)
        Me.LabelSel.AutoSize = True
        Me.LabelSel.Location = New System.Drawing.Point(455, 13)
        Me.LabelSel.Name = "LabelSel"
        Me.LabelSel.Text = "Excepción seleccionada:"
        Me.Controls.Add(Me.LabelSel)
        Me.LabelFecha.AutoSize = True
        Me.LabelFecha.Location = New System.Drawing.Point(215, 13)
        Me.LabelFecha.Name = "LabelFecha"
        Me.LabelFecha.Text = "Fecha de la Excepción:"
        Me.Controls.Add(Me.LabelFecha)
        Me.LabelTPV.AutoSize = True
        Me.LabelTPV.Location = New System.Drawing.Point(10, 13)
        Me.LabelTPV.Name = "LabelTPV"
        Me.LabelTPV.Text = "TPV:"
        Me.Controls.Add(Me.LabelTPV)
        Me.ComboBox25.Location = New System.Drawing.Point(10, 10)
        Me.ComboBox25.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Visible = False
        Me.ComboBox26.Location = New System.Drawing.Point(166, 10)
        Me.ComboBox26.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Visible = False
        Me.ComboBox27.Location = New System.Drawing.Point(322, 10)
        Me.ComboBox27.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Visible = False
        Me.ComboBox28.Location = New System.Drawing.Point(478, 10)
        Me.ComboBox28.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Visible = False
        Me.ComboBox29.Location = New System.Drawing.Point(634, 10)
        Me.ComboBox29.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Visible = False
        Me.ComboBox30.Location = New System.Drawing.Point(790, 10)
        Me.ComboBox30.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Visible = False
        Me.ComboBox31.Location = New System.Drawing.Point(946, 10)
        Me.ComboBox31.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox31.Name = "ComboBox31"
        Me.ComboBox31.Visible = False
        Me.ComboBox32.Location = New System.Drawing.Point(10, 37)
        Me.ComboBox32.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Visible = False
        Me.ComboBox33.Location = New System.Drawing.Point(166, 37)
        Me.ComboBox33.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Visible = False
        Me.ComboBox34.Location = New System.Drawing.Point(322, 37)
        Me.ComboBox34.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Visible = False
        Me.ComboBox35.Location = New System.Drawing.Point(478, 37)
        Me.ComboBox35.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Visible = False
        Me.ComboBox36.Location = New System.Drawing.Point(634, 37)
        Me.ComboBox36.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Visible = False
        Me.ComboBox37.Location = New System.Drawing.Point(790, 37)
        Me.ComboBox37.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Visible = False
        Me.ComboBox38.Location = New System.Drawing.Point(946, 37)
        Me.ComboBox38.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Visible = False
        Me.ComboBox39.Location = New System.Drawing.Point(10, 64)
        Me.ComboBox39.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Visible = False
        Me.ComboBox40.Location = New System.Drawing.Point(166, 64)
        Me.ComboBox40.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox40.Name = "ComboBox40"
        Me.ComboBox40.Visible = False
        Me.ComboBox41.Location = New System.Drawing.Point(322, 64)
        Me.ComboBox41.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox41.Name = "ComboBox41"
        Me.ComboBox41.Visible = False
        Me.ComboBox42.Location = New System.Drawing.Point(478, 64)
        Me.ComboBox42.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox42.Name = "ComboBox42"
        Me.ComboBox42.Visible = False
        Me.ComboBox43.Location = New System.Drawing.Point(634, 64)
        Me.ComboBox43.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox43.Name = "ComboBox43"
        Me.ComboBox43.Visible = False
        Me.ComboBox44.Location = New System.Drawing.Point(790, 64)
        Me.ComboBox44.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox44.Name = "ComboBox44"
        Me.ComboBox44.Visible = False
        Me.ComboBox45.Location = New System.Drawing.Point(946, 64)
        Me.ComboBox45.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox45.Name = "ComboBox45"
        Me.ComboBox45.Visible = False
        Me.ComboBox46.Location = New System.Drawing.Point(10, 91)
        Me.ComboBox46.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox46.Name = "ComboBox46"
        Me.ComboBox46.Visible = False
        Me.ComboBox47.Location = New System.Drawing.Point(166, 91)
        Me.ComboBox47.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox47.Name = "ComboBox47"
        Me.ComboBox47.Visible = False
        Me.ComboBox48.Location = New System.Drawing.Point(322, 91)
        Me.ComboBox48.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox48.Name = "ComboBox48"
        Me.ComboBox48.Visible = False
        Me.ComboBox49.Location = New System.Drawing.Point(45, 10)
        Me.ComboBox49.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox49.Name = "ComboBox49"
        Me.ComboBox73.Location = New System.Drawing.Point(634, 91)
        Me.ComboBox73.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox73.Name = "ComboBox73"
        Me.ComboBox73.Visible = False
        Me.ComboBox74.Location = New System.Drawing.Point(790, 91)
        Me.ComboBox74.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox74.Name = "ComboBox74"
        Me.ComboBox74.Visible = False
        Me.ComboBox75.Location = New System.Drawing.Point(946, 91)
        Me.ComboBox75.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox75.Name = "ComboBox75"
        Me.ComboBox75.Visible = False
        Me.ComboBox76.Location = New System.Drawing.Point(10, 118)
        Me.ComboBox76.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox76.Name = "ComboBox76"
        Me.ComboBox76.Visible = False
        Me.ComboBox77.Location = New System.Drawing.Point(166, 118)
        Me.ComboBox77.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox77.Name = "ComboBox77"
        Me.ComboBox77.Visible = False
        Me.ComboBox78.Location = New System.Drawing.Point(322, 118)
        Me.ComboBox78.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox78.Name = "ComboBox78"
        Me.ComboBox78.Visible = False
        Me.ComboBox79.Location = New System.Drawing.Point(478, 118)
        Me.ComboBox79.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox79.Name = "ComboBox79"
        Me.ComboBox79.Visible = False
        Me.ComboBox80.Location = New System.Drawing.Point(634, 118)
        Me.ComboBox80.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox80.Name = "ComboBox80"
        Me.ComboBox80.Visible = False
        Me.ComboBox81.Location = New System.Drawing.Point(790, 118)
        Me.ComboBox81.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox81.Name = "ComboBox81"
        Me.ComboBox81.Visible = False
        Me.ComboBox82.Location = New System.Drawing.Point(946, 118)
        Me.ComboBox82.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox82.Name = "ComboBox82"
        Me.ComboBox82.Visible = False
        Me.ComboBox83.Location = New System.Drawing.Point(10, 145)
        Me.ComboBox83.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox83.Name = "ComboBox83"
        Me.ComboBox83.Visible = False
        Me.ComboBox84.Location = New System.Drawing.Point(166, 145)
        Me.ComboBox84.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox84.Name = "ComboBox84"
        Me.ComboBox84.Visible = False
        Me.ComboBox85.Location = New System.Drawing.Point(322, 145)
        Me.ComboBox85.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox85.Name = "ComboBox85"
        Me.ComboBox85.Visible = False
        Me.ComboBox86.Location = New System.Drawing.Point(478, 145)
        Me.ComboBox86.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox86.Name = "ComboBox86"
        Me.ComboBox86.Visible = False
        Me.ComboBox87.Location = New System.Drawing.Point(634, 145)
        Me.ComboBox87.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox87.Name = "ComboBox87"
        Me.ComboBox87.Visible = False
        Me.ComboBox88.Location = New System.Drawing.Point(790, 145)
        Me.ComboBox88.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox88.Name = "ComboBox88"
        Me.ComboBox88.Visible = False
        Me.ComboBox89.Location = New System.Drawing.Point(946, 145)
        Me.ComboBox89.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox89.Name = "ComboBox89"
        Me.ComboBox89.Visible = False
        Me.ComboBox90.Location = New System.Drawing.Point(10, 172)
        Me.ComboBox90.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox90.Name = "ComboBox90"
        Me.ComboBox90.Visible = False
        Me.ComboBox91.Location = New System.Drawing.Point(166, 172)
        Me.ComboBox91.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox91.Name = "ComboBox91"
        Me.ComboBox91.Visible = False
        Me.ComboBox92.Location = New System.Drawing.Point(322, 172)
        Me.ComboBox92.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox92.Name = "ComboBox92"
        Me.ComboBox92.Visible = False
        Me.ComboBox93.Location = New System.Drawing.Point(478, 172)
        Me.ComboBox93.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox93.Name = "ComboBox93"
        Me.ComboBox93.Visible = False
        Me.ComboBox94.Location = New System.Drawing.Point(634, 172)
        Me.ComboBox94.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox94.Name = "ComboBox94"
        Me.ComboBox94.Visible = False
        Me.ComboBox95.Location = New System.Drawing.Point(790, 172)
        Me.ComboBox95.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox95.Name = "ComboBox95"
        Me.ComboBox95.Visible = False
        Me.ComboBox96.Location = New System.Drawing.Point(946, 172)
        Me.ComboBox96.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox96.Name = "ComboBox96"
        Me.ComboBox96.Visible = False
        Me.ComboBox121.Location = New System.Drawing.Point(10, 199)
        Me.ComboBox121.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox121.Name = "ComboBox121"
        Me.ComboBox121.Visible = False
        Me.ComboBox122.Location = New System.Drawing.Point(166, 199)
        Me.ComboBox122.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox122.Name = "ComboBox122"
        Me.ComboBox122.Visible = False
        Me.ComboBox123.Location = New System.Drawing.Point(322, 199)
        Me.ComboBox123.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox123.Name = "ComboBox123"
        Me.ComboBox123.Visible = False
        Me.ComboBox124.Location = New System.Drawing.Point(478, 199)
        Me.ComboBox124.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox124.Name = "ComboBox124"
        Me.ComboBox124.Visible = False
        Me.ComboBox125.Location = New System.Drawing.Point(634, 199)
        Me.ComboBox125.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox125.Name = "ComboBox125"
        Me.ComboBox125.Visible = False
        Me.ComboBox126.Location = New System.Drawing.Point(790, 199)
        Me.ComboBox126.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox126.Name = "ComboBox126"
        Me.ComboBox126.Visible = False
        Me.ComboBox127.Location = New System.Drawing.Point(946, 199)
        Me.ComboBox127.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox127.Name = "ComboBox127"
        Me.ComboBox127.Visible = False
        Me.ComboBox128.Location = New System.Drawing.Point(10, 226)
        Me.ComboBox128.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox128.Name = "ComboBox128"
        Me.ComboBox128.Visible = False
        Me.ComboBox129.Location = New System.Drawing.Point(166, 226)
        Me.ComboBox129.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox129.Name = "ComboBox129"
        Me.ComboBox129.Visible = False
        Me.ComboBox130.Location = New System.Drawing.Point(322, 226)
        Me.ComboBox130.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox130.Name = "ComboBox130"
        Me.ComboBox130.Visible = False
        Me.ComboBox131.Location = New System.Drawing.Point(478, 226)
        Me.ComboBox131.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox131.Name = "ComboBox131"
        Me.ComboBox131.Visible = False
        Me.ComboBox132.Location = New System.Drawing.Point(634, 226)
        Me.ComboBox132.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox132.Name = "ComboBox132"
        Me.ComboBox132.Visible = False
        Me.ComboBox133.Location = New System.Drawing.Point(790, 226)
        Me.ComboBox133.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox133.Name = "ComboBox133"
        Me.ComboBox133.Visible = False
        Me.ComboBox134.Location = New System.Drawing.Point(946, 226)
        Me.ComboBox134.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox134.Name = "ComboBox134"
        Me.ComboBox134.Visible = False
        Me.ComboBox135.Location = New System.Drawing.Point(10, 253)
        Me.ComboBox135.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox135.Name = "ComboBox135"
        Me.ComboBox135.Visible = False
        Me.ComboBox136.Location = New System.Drawing.Point(166, 253)
        Me.ComboBox136.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox136.Name = "ComboBox136"
        Me.ComboBox136.Visible = False
        Me.ComboBox137.Location = New System.Drawing.Point(322, 253)
        Me.ComboBox137.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox137.Name = "ComboBox137"
        Me.ComboBox137.Visible = False
        Me.ComboBox138.Location = New System.Drawing.Point(478, 253)
        Me.ComboBox138.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox138.Name = "ComboBox138"
        Me.ComboBox138.Visible = False
        Me.ComboBox139.Location = New System.Drawing.Point(634, 253)
        Me.ComboBox139.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox139.Name = "ComboBox139"
        Me.ComboBox139.Visible = False
        Me.ComboBox140.Location = New System.Drawing.Point(790, 253)
        Me.ComboBox140.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox140.Name = "ComboBox140"
        Me.ComboBox140.Visible = False
        Me.ComboBox141.Location = New System.Drawing.Point(946, 253)
        Me.ComboBox141.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox141.Name = "ComboBox141"
        Me.ComboBox141.Visible = False
        Me.ComboBox142.Location = New System.Drawing.Point(10, 280)
        Me.ComboBox142.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox142.Name = "ComboBox142"
        Me.ComboBox142.Visible = False
        Me.ComboBox143.Location = New System.Drawing.Point(166, 280)
        Me.ComboBox143.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox143.Name = "ComboBox143"
        Me.ComboBox143.Visible = False
        Me.ComboBox144.Location = New System.Drawing.Point(322, 280)
        Me.ComboBox144.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox144.Name = "ComboBox144"
        Me.ComboBox144.Visible = False
        Me.ComboBox169.Location = New System.Drawing.Point(478, 280)
        Me.ComboBox169.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox169.Name = "ComboBox169"
        Me.ComboBox169.Visible = False
        Me.ComboBox170.Location = New System.Drawing.Point(634, 280)
        Me.ComboBox170.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox170.Name = "ComboBox170"
        Me.ComboBox170.Visible = False
        Me.ComboBox171.Location = New System.Drawing.Point(790, 280)
        Me.ComboBox171.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox171.Name = "ComboBox171"
        Me.ComboBox171.Visible = False
        Me.ComboBox172.Location = New System.Drawing.Point(946, 280)
        Me.ComboBox172.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox172.Name = "ComboBox172"
        Me.ComboBox172.Visible = False
        Me.ComboBox173.Location = New System.Drawing.Point(10, 307)
        Me.ComboBox173.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox173.Name = "ComboBox173"
        Me.ComboBox173.Visible = False
        Me.ComboBox174.Location = New System.Drawing.Point(166, 307)
        Me.ComboBox174.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox174.Name = "ComboBox174"
        Me.ComboBox174.Visible = False
        Me.ComboBox175.Location = New System.Drawing.Point(322, 307)
        Me.ComboBox175.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox175.Name = "ComboBox175"
        Me.ComboBox175.Visible = False
        Me.ComboBox176.Location = New System.Drawing.Point(478, 307)
        Me.ComboBox176.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox176.Name = "ComboBox176"
        Me.ComboBox176.Visible = False
        Me.ComboBox177.Location = New System.Drawing.Point(634, 307)
        Me.ComboBox177.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox177.Name = "ComboBox177"
        Me.ComboBox177.Visible = False
        Me.ComboBox178.Location = New System.Drawing.Point(790, 307)
        Me.ComboBox178.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox178.Name = "ComboBox178"
        Me.ComboBox178.Visible = False
        Me.ComboBox179.Location = New System.Drawing.Point(946, 307)
        Me.ComboBox179.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox179.Name = "ComboBox179"
        Me.ComboBox179.Visible = False
        Me.ComboBox180.Location = New System.Drawing.Point(10, 334)
        Me.ComboBox180.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox180.Name = "ComboBox180"
        Me.ComboBox180.Visible = False
        Me.ComboBox181.Location = New System.Drawing.Point(166, 334)
        Me.ComboBox181.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox181.Name = "ComboBox181"
        Me.ComboBox181.Visible = False
        Me.ComboBox182.Location = New System.Drawing.Point(322, 334)
        Me.ComboBox182.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox182.Name = "ComboBox182"
        Me.ComboBox182.Visible = False
        Me.ComboBox183.Location = New System.Drawing.Point(478, 334)
        Me.ComboBox183.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox183.Name = "ComboBox183"
        Me.ComboBox183.Visible = False
        Me.ComboBox184.Location = New System.Drawing.Point(634, 334)
        Me.ComboBox184.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox184.Name = "ComboBox184"
        Me.ComboBox184.Visible = False
        Me.ComboBox185.Location = New System.Drawing.Point(790, 334)
        Me.ComboBox185.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox185.Name = "ComboBox185"
        Me.ComboBox185.Visible = False
        Me.ComboBox186.Location = New System.Drawing.Point(946, 334)
        Me.ComboBox186.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox186.Name = "ComboBox186"
        Me.ComboBox186.Visible = False
        Me.ComboBox187.Location = New System.Drawing.Point(10, 361)
        Me.ComboBox187.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox187.Name = "ComboBox187"
        Me.ComboBox187.Visible = False
        Me.ComboBox188.Location = New System.Drawing.Point(166, 361)
        Me.ComboBox188.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox188.Name = "ComboBox188"
        Me.ComboBox188.Visible = False
        Me.ComboBox189.Location = New System.Drawing.Point(322, 361)
        Me.ComboBox189.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox189.Name = "ComboBox189"
        Me.ComboBox189.Visible = False
        Me.ComboBox190.Location = New System.Drawing.Point(478, 361)
        Me.ComboBox190.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox190.Name = "ComboBox190"
        Me.ComboBox190.Visible = False
        Me.ComboBox191.Location = New System.Drawing.Point(634, 361)
        Me.ComboBox191.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox191.Name = "ComboBox191"
        Me.ComboBox191.Visible = False
        Me.ComboBox192.Location = New System.Drawing.Point(790, 361)
        Me.ComboBox192.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox192.Name = "ComboBox192"
        Me.ComboBox192.Visible = False
        Me.ComboBox217.Location = New System.Drawing.Point(946, 361)
        Me.ComboBox217.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox217.Name = "ComboBox217"
        Me.ComboBox217.Visible = False
        Me.ComboBox218.Location = New System.Drawing.Point(10, 388)
        Me.ComboBox218.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox218.Name = "ComboBox218"
        Me.ComboBox218.Visible = False
        Me.ComboBox219.Location = New System.Drawing.Point(166, 388)
        Me.ComboBox219.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox219.Name = "ComboBox219"
        Me.ComboBox219.Visible = False
        Me.ComboBox220.Location = New System.Drawing.Point(322, 388)
        Me.ComboBox220.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox220.Name = "ComboBox220"
        Me.ComboBox220.Visible = False
        Me.ComboBox221.Location = New System.Drawing.Point(478, 388)
        Me.ComboBox221.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox221.Name = "ComboBox221"
        Me.ComboBox221.Visible = False
        Me.ComboBox222.Location = New System.Drawing.Point(634, 388)
        Me.ComboBox222.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox222.Name = "ComboBox222"
        Me.ComboBox222.Visible = False
        Me.ComboBox223.Location = New System.Drawing.Point(790, 388)
        Me.ComboBox223.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox223.Name = "ComboBox223"
        Me.ComboBox223.Visible = False
        Me.ComboBox224.Location = New System.Drawing.Point(946, 388)
        Me.ComboBox224.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox224.Name = "ComboBox224"
        Me.ComboBox224.Visible = False
        Me.ComboBox225.Location = New System.Drawing.Point(10, 415)
        Me.ComboBox225.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox225.Name = "ComboBox225"
        Me.ComboBox225.Visible = False
        Me.ComboBox226.Location = New System.Drawing.Point(166, 415)
        Me.ComboBox226.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox226.Name = "ComboBox226"
        Me.ComboBox226.Visible = False
        Me.ComboBox227.Location = New System.Drawing.Point(322, 415)
        Me.ComboBox227.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox227.Name = "ComboBox227"
        Me.ComboBox227.Visible = False
        Me.ComboBox228.Location = New System.Drawing.Point(478, 415)
        Me.ComboBox228.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox228.Name = "ComboBox228"
        Me.ComboBox228.Visible = False
        Me.ComboBox229.Location = New System.Drawing.Point(634, 415)
        Me.ComboBox229.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox229.Name = "ComboBox229"
        Me.ComboBox229.Visible = False
        Me.ComboBox230.Location = New System.Drawing.Point(790, 415)
        Me.ComboBox230.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox230.Name = "ComboBox230"
        Me.ComboBox230.Visible = False
        Me.ComboBox231.Location = New System.Drawing.Point(946, 415)
        Me.ComboBox231.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox231.Name = "ComboBox231"
        Me.ComboBox231.Visible = False
        Me.ComboBox232.Location = New System.Drawing.Point(10, 442)
        Me.ComboBox232.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox232.Name = "ComboBox232"
        Me.ComboBox232.Visible = False
        Me.ComboBox233.Location = New System.Drawing.Point(166, 442)
        Me.ComboBox233.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox233.Name = "ComboBox233"
        Me.ComboBox233.Visible = False
        Me.ComboBox234.Location = New System.Drawing.Point(322, 442)
        Me.ComboBox234.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox234.Name = "ComboBox234"
        Me.ComboBox234.Visible = False
        Me.ComboBox235.Location = New System.Drawing.Point(478, 442)
        Me.ComboBox235.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox235.Name = "ComboBox235"
        Me.ComboBox235.Visible = False
        Me.ComboBox236.Location = New System.Drawing.Point(634, 442)
        Me.ComboBox236.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox236.Name = "ComboBox236"
        Me.ComboBox236.Visible = False
        Me.ComboBox237.Location = New System.Drawing.Point(790, 442)
        Me.ComboBox237.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox237.Name = "ComboBox237"
        Me.ComboBox237.Visible = False
        Me.ComboBox238.Location = New System.Drawing.Point(946, 442)
        Me.ComboBox238.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox238.Name = "ComboBox238"
        Me.ComboBox238.Visible = False
        Me.ComboBox239.Location = New System.Drawing.Point(10, 469)
        Me.ComboBox239.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox239.Name = "ComboBox239"
        Me.ComboBox239.Visible = False
        Me.ComboBox240.Location = New System.Drawing.Point(166, 469)
        Me.ComboBox240.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox240.Name = "ComboBox240"
        Me.ComboBox240.Visible = False
        Me.ComboBox265.Location = New System.Drawing.Point(322, 469)
        Me.ComboBox265.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox265.Name = "ComboBox265"
        Me.ComboBox265.Visible = False
        Me.ComboBox266.Location = New System.Drawing.Point(478, 469)
        Me.ComboBox266.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox266.Name = "ComboBox266"
        Me.ComboBox266.Visible = False
        Me.ComboBox267.Location = New System.Drawing.Point(634, 469)
        Me.ComboBox267.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox267.Name = "ComboBox267"
        Me.ComboBox267.Visible = False
        Me.ComboBox268.Location = New System.Drawing.Point(790, 469)
        Me.ComboBox268.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox268.Name = "ComboBox268"
        Me.ComboBox268.Visible = False
        Me.ComboBox269.Location = New System.Drawing.Point(946, 469)
        Me.ComboBox269.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox269.Name = "ComboBox269"
        Me.ComboBox269.Visible = False
        Me.ComboBox270.Location = New System.Drawing.Point(10, 496)
        Me.ComboBox270.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox270.Name = "ComboBox270"
        Me.ComboBox270.Visible = False
        Me.ComboBox271.Location = New System.Drawing.Point(166, 496)
        Me.ComboBox271.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox271.Name = "ComboBox271"
        Me.ComboBox271.Visible = False
        Me.ComboBox272.Location = New System.Drawing.Point(322, 496)
        Me.ComboBox272.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox272.Name = "ComboBox272"
        Me.ComboBox272.Visible = False
        Me.ComboBox273.Location = New System.Drawing.Point(478, 496)
        Me.ComboBox273.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox273.Name = "ComboBox273"
        Me.ComboBox273.Visible = False
        Me.ComboBox274.Location = New System.Drawing.Point(634, 496)
        Me.ComboBox274.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox274.Name = "ComboBox274"
        Me.ComboBox274.Visible = False
        Me.ComboBox275.Location = New System.Drawing.Point(790, 496)
        Me.ComboBox275.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox275.Name = "ComboBox275"
        Me.ComboBox275.Visible = False
        Me.ComboBox276.Location = New System.Drawing.Point(946, 496)
        Me.ComboBox276.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox276.Name = "ComboBox276"
        Me.ComboBox276.Visible = False
        Me.ComboBox277.Location = New System.Drawing.Point(10, 523)
        Me.ComboBox277.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox277.Name = "ComboBox277"
        Me.ComboBox277.Visible = False
        Me.ComboBox278.Location = New System.Drawing.Point(166, 523)
        Me.ComboBox278.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox278.Name = "ComboBox278"
        Me.ComboBox278.Visible = False
        Me.ComboBox279.Location = New System.Drawing.Point(322, 523)
        Me.ComboBox279.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox279.Name = "ComboBox279"
        Me.ComboBox279.Visible = False
        Me.ComboBox280.Location = New System.Drawing.Point(478, 523)
        Me.ComboBox280.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox280.Name = "ComboBox280"
        Me.ComboBox280.Visible = False
        Me.ComboBox281.Location = New System.Drawing.Point(634, 523)
        Me.ComboBox281.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox281.Name = "ComboBox281"
        Me.ComboBox281.Visible = False
        Me.ComboBox282.Location = New System.Drawing.Point(790, 523)
        Me.ComboBox282.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox282.Name = "ComboBox282"
        Me.ComboBox282.Visible = False
        Me.ComboBox283.Location = New System.Drawing.Point(946, 523)
        Me.ComboBox283.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox283.Name = "ComboBox283"
        Me.ComboBox283.Visible = False
        Me.ComboBox284.Location = New System.Drawing.Point(10, 550)
        Me.ComboBox284.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox284.Name = "ComboBox284"
        Me.ComboBox284.Visible = False
        Me.ComboBox285.Location = New System.Drawing.Point(166, 550)
        Me.ComboBox285.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox285.Name = "ComboBox285"
        Me.ComboBox285.Visible = False
        Me.ComboBox286.Location = New System.Drawing.Point(322, 550)
        Me.ComboBox286.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox286.Name = "ComboBox286"
        Me.ComboBox286.Visible = False
        Me.ComboBox287.Location = New System.Drawing.Point(478, 550)
        Me.ComboBox287.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox287.Name = "ComboBox287"
        Me.ComboBox287.Visible = False
        Me.ComboBox288.Location = New System.Drawing.Point(634, 550)
        Me.ComboBox288.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox288.Name = "ComboBox288"
        Me.ComboBox288.Visible = False
        Me.ComboBox313.Location = New System.Drawing.Point(790, 550)
        Me.ComboBox313.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox313.Name = "ComboBox313"
        Me.ComboBox313.Visible = False
        Me.ComboBox314.Location = New System.Drawing.Point(946, 550)
        Me.ComboBox314.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox314.Name = "ComboBox314"
        Me.ComboBox314.Visible = False
        Me.ComboBox315.Location = New System.Drawing.Point(10, 577)
        Me.ComboBox315.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox315.Name = "ComboBox315"
        Me.ComboBox315.Visible = False
        Me.ComboBox316.Location = New System.Drawing.Point(166, 577)
        Me.ComboBox316.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox316.Name = "ComboBox316"
        Me.ComboBox316.Visible = False
        Me.ComboBox317.Location = New System.Drawing.Point(322, 577)
        Me.ComboBox317.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox317.Name = "ComboBox317"
        Me.ComboBox317.Visible = False
        Me.ComboBox318.Location = New System.Drawing.Point(478, 577)
        Me.ComboBox318.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox318.Name = "ComboBox318"
        Me.ComboBox318.Visible = False
        Me.ComboBox319.Location = New System.Drawing.Point(634, 577)
        Me.ComboBox319.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox319.Name = "ComboBox319"
        Me.ComboBox319.Visible = False
        Me.ComboBox320.Location = New System.Drawing.Point(790, 577)
        Me.ComboBox320.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox320.Name = "ComboBox320"
        Me.ComboBox320.Visible = False
        Me.ComboBox321.Location = New System.Drawing.Point(946, 577)
        Me.ComboBox321.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox321.Name = "ComboBox321"
        Me.ComboBox321.Visible = False
        Me.ComboBox322.Location = New System.Drawing.Point(10, 604)
        Me.ComboBox322.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox322.Name = "ComboBox322"
        Me.ComboBox322.Visible = False
        Me.ComboBox323.Location = New System.Drawing.Point(166, 604)
        Me.ComboBox323.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox323.Name = "ComboBox323"
        Me.ComboBox323.Visible = False
        Me.ComboBox324.Location = New System.Drawing.Point(322, 604)
        Me.ComboBox324.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox324.Name = "ComboBox324"
        Me.ComboBox324.Visible = False
        Me.ComboBox325.Location = New System.Drawing.Point(478, 604)
        Me.ComboBox325.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox325.Name = "ComboBox325"
        Me.ComboBox325.Visible = False
        Me.ComboBox326.Location = New System.Drawing.Point(634, 604)
        Me.ComboBox326.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox326.Name = "ComboBox326"
        Me.ComboBox326.Visible = False
        Me.ComboBox327.Location = New System.Drawing.Point(790, 604)
        Me.ComboBox327.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox327.Name = "ComboBox327"
        Me.ComboBox327.Visible = False
        Me.ComboBox328.Location = New System.Drawing.Point(946, 604)
        Me.ComboBox328.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox328.Name = "ComboBox328"
        Me.ComboBox328.Visible = False
        Me.ComboBox329.Location = New System.Drawing.Point(10, 631)
        Me.ComboBox329.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox329.Name = "ComboBox329"
        Me.ComboBox329.Visible = False
        Me.ComboBox330.Location = New System.Drawing.Point(166, 631)
        Me.ComboBox330.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox330.Name = "ComboBox330"
        Me.ComboBox330.Visible = False
        Me.ComboBox331.Location = New System.Drawing.Point(322, 631)
        Me.ComboBox331.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox331.Name = "ComboBox331"
        Me.ComboBox331.Visible = False
        Me.ComboBox332.Location = New System.Drawing.Point(478, 631)
        Me.ComboBox332.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox332.Name = "ComboBox332"
        Me.ComboBox332.Visible = False
        Me.ComboBox333.Location = New System.Drawing.Point(634, 631)
        Me.ComboBox333.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox333.Name = "ComboBox333"
        Me.ComboBox333.Visible = False
        Me.ComboBox334.Location = New System.Drawing.Point(790, 631)
        Me.ComboBox334.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox334.Name = "ComboBox334"
        Me.ComboBox334.Visible = False
        Me.ComboBox335.Location = New System.Drawing.Point(946, 631)
        Me.ComboBox335.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox335.Name = "ComboBox335"
        Me.ComboBox335.Visible = False
        Me.ComboBox336.Location = New System.Drawing.Point(10, 658)
        Me.ComboBox336.Size = New System.Drawing.Size(150, 21)
        Me.ComboBox336.Name = "ComboBox336"
        Me.ComboBox336.Visible = False
        Me.ComboBox338.Location = New System.Drawing.Point(450, 483)
        Me.ComboBox338.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox338.Name = "ComboBox338"
        Me.ComboBox338.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox339.Location = New System.Drawing.Point(450, 458)
        Me.ComboBox339.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox339.Name = "ComboBox339"
        Me.ComboBox339.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox340.Location = New System.Drawing.Point(450, 433)
        Me.ComboBox340.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox340.Name = "ComboBox340"
        Me.ComboBox340.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox341.Location = New System.Drawing.Point(450, 408)
        Me.ComboBox341.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox341.Name = "ComboBox341"
        Me.ComboBox341.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox342.Location = New System.Drawing.Point(450, 383)
        Me.ComboBox342.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox342.Name = "ComboBox342"
        Me.ComboBox342.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox343.Location = New System.Drawing.Point(450, 358)
        Me.ComboBox343.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox343.Name = "ComboBox343"
        Me.ComboBox343.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox344.Location = New System.Drawing.Point(450, 333)
        Me.ComboBox344.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox344.Name = "ComboBox344"
        Me.ComboBox344.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox345.Location = New System.Drawing.Point(450, 308)
        Me.ComboBox345.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox345.Name = "ComboBox345"
        Me.ComboBox345.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox346.Location = New System.Drawing.Point(450, 283)
        Me.ComboBox346.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox346.Name = "ComboBox346"
        Me.ComboBox346.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox347.Location = New System.Drawing.Point(450, 258)
        Me.ComboBox347.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox347.Name = "ComboBox347"
        Me.ComboBox347.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox348.Location = New System.Drawing.Point(450, 233)
        Me.ComboBox348.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox348.Name = "ComboBox348"
        Me.ComboBox348.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox349.Location = New System.Drawing.Point(450, 208)
        Me.ComboBox349.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox349.Name = "ComboBox349"
        Me.ComboBox349.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox350.Location = New System.Drawing.Point(60, 483)
        Me.ComboBox350.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox350.Name = "ComboBox350"
        Me.ComboBox350.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox351.Location = New System.Drawing.Point(60, 458)
        Me.ComboBox351.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox351.Name = "ComboBox351"
        Me.ComboBox351.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox352.Location = New System.Drawing.Point(60, 433)
        Me.ComboBox352.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox352.Name = "ComboBox352"
        Me.ComboBox352.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox353.Location = New System.Drawing.Point(60, 408)
        Me.ComboBox353.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox353.Name = "ComboBox353"
        Me.ComboBox353.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox354.Location = New System.Drawing.Point(60, 383)
        Me.ComboBox354.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox354.Name = "ComboBox354"
        Me.ComboBox354.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox355.Location = New System.Drawing.Point(60, 358)
        Me.ComboBox355.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox355.Name = "ComboBox355"
        Me.ComboBox355.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox356.Location = New System.Drawing.Point(60, 333)
        Me.ComboBox356.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox356.Name = "ComboBox356"
        Me.ComboBox356.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox357.Location = New System.Drawing.Point(60, 308)
        Me.ComboBox357.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox357.Name = "ComboBox357"
        Me.ComboBox357.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox358.Location = New System.Drawing.Point(60, 283)
        Me.ComboBox358.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox358.Name = "ComboBox358"
        Me.ComboBox358.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox359.Location = New System.Drawing.Point(60, 258)
        Me.ComboBox359.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox359.Name = "ComboBox359"
        Me.ComboBox359.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox360.Location = New System.Drawing.Point(60, 233)
        Me.ComboBox360.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox360.Name = "ComboBox360"
        Me.ComboBox360.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ComboBox361.Location = New System.Drawing.Point(510, 483)
        Me.ComboBox361.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox361.Name = "ComboBox361"
        Me.ComboBox362.Location = New System.Drawing.Point(510, 458)
        Me.ComboBox362.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox362.Name = "ComboBox362"
        Me.ComboBox363.Location = New System.Drawing.Point(510, 433)
        Me.ComboBox363.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox363.Name = "ComboBox363"
        Me.ComboBox364.Location = New System.Drawing.Point(510, 408)
        Me.ComboBox364.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox364.Name = "ComboBox364"
        Me.ComboBox365.Location = New System.Drawing.Point(510, 383)
        Me.ComboBox365.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox365.Name = "ComboBox365"
        Me.ComboBox366.Location = New System.Drawing.Point(510, 358)
        Me.ComboBox366.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox366.Name = "ComboBox366"
        Me.ComboBox367.Location = New System.Drawing.Point(510, 333)
        Me.ComboBox367.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox367.Name = "ComboBox367"
        Me.ComboBox368.Location = New System.Drawing.Point(510, 308)
        Me.ComboBox368.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox368.Name = "ComboBox368"
        Me.ComboBox369.Location = New System.Drawing.Point(510, 283)
        Me.ComboBox369.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox369.Name = "ComboBox369"
        Me.ComboBox370.Location = New System.Drawing.Point(510, 258)
        Me.ComboBox370.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox370.Name = "ComboBox370"
        Me.ComboBox371.Location = New System.Drawing.Point(510, 233)
        Me.ComboBox371.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox371.Name = "ComboBox371"
        Me.ComboBox372.Location = New System.Drawing.Point(510, 208)
        Me.ComboBox372.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox372.Name = "ComboBox372"
        Me.ComboBox373.Location = New System.Drawing.Point(120, 483)
        Me.ComboBox373.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox373.Name = "ComboBox373"
        Me.ComboBox374.Location = New System.Drawing.Point(120, 458)
        Me.ComboBox374.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox374.Name = "ComboBox374"
        Me.ComboBox375.Location = New System.Drawing.Point(120, 433)
        Me.ComboBox375.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox375.Name = "ComboBox375"
        Me.ComboBox376.Location = New System.Drawing.Point(120, 408)
        Me.ComboBox376.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox376.Name = "ComboBox376"
        Me.ComboBox377.Location = New System.Drawing.Point(120, 383)
        Me.ComboBox377.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox377.Name = "ComboBox377"
        Me.ComboBox378.Location = New System.Drawing.Point(120, 358)
        Me.ComboBox378.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox378.Name = "ComboBox378"
        Me.ComboBox379.Location = New System.Drawing.Point(120, 333)
        Me.ComboBox379.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox379.Name = "ComboBox379"
        Me.ComboBox380.Location = New System.Drawing.Point(120, 308)
        Me.ComboBox380.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox380.Name = "ComboBox380"
        Me.ComboBox381.Location = New System.Drawing.Point(120, 283)
        Me.ComboBox381.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox381.Name = "ComboBox381"
        Me.ComboBox382.Location = New System.Drawing.Point(120, 258)
        Me.ComboBox382.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox382.Name = "ComboBox382"
        Me.ComboBox383.Location = New System.Drawing.Point(120, 233)
        Me.ComboBox383.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox383.Name = "ComboBox383"
        Me.ComboBox384.Location = New System.Drawing.Point(120, 208)
        Me.ComboBox384.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox384.Name = "ComboBox384"
        Me.ComboBox385.Location = New System.Drawing.Point(60, 208)
        Me.ComboBox385.Size = New System.Drawing.Size(50, 21)
        Me.ComboBox385.Name = "ComboBox385"
        Me.ComboBox385.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.Label396.Location = New System.Drawing.Point(595, 13)
        Me.Label396.Size = New System.Drawing.Size(100, 20)
        Me.Label396.Name = "Label396"
        Me.Label396.Text = ""
        Me.TextBox169.Location = New System.Drawing.Point(700, 483)
        Me.TextBox169.Size = New System.Drawing.Size(50, 20)
        Me.TextBox169.Name = "TextBox169"
        Me.TextBox170.Location = New System.Drawing.Point(700, 458)
        Me.TextBox170.Size = New System.Drawing.Size(50, 20)
        Me.TextBox170.Name = "TextBox170"
        Me.TextBox171.Location = New System.Drawing.Point(700, 433)
        Me.TextBox171.Size = New System.Drawing.Size(50, 20)
        Me.TextBox171.Name = "TextBox171"
        Me.TextBox172.Location = New System.Drawing.Point(700, 408)
        Me.TextBox172.Size = New System.Drawing.Size(50, 20)
        Me.TextBox172.Name = "TextBox172"
        Me.TextBox173.Location = New System.Drawing.Point(700, 383)
        Me.TextBox173.Size = New System.Drawing.Size(50, 20)
        Me.TextBox173.Name = "TextBox173"
        Me.TextBox174.Location = New System.Drawing.Point(700, 358)
        Me.TextBox174.Size = New System.Drawing.Size(50, 20)
        Me.TextBox174.Name = "TextBox174"
        Me.TextBox175.Location = New System.Drawing.Point(700, 333)
        Me.TextBox175.Size = New System.Drawing.Size(50, 20)
        Me.TextBox175.Name = "TextBox175"
        Me.TextBox176.Location = New System.Drawing.Point(700, 308)
        Me.TextBox176.Size = New System.Drawing.Size(50, 20)
        Me.TextBox176.Name = "TextBox176"
        Me.TextBox177.Location = New System.Drawing.Point(700, 283)
        Me.TextBox177.Size = New System.Drawing.Size(50, 20)
        Me.TextBox177.Name = "TextBox177"
        Me.TextBox178.Location = New System.Drawing.Point(700, 258)
        Me.TextBox178.Size = New System.Drawing.Size(50, 20)
        Me.TextBox178.Name = "TextBox178"
        Me.TextBox179.Location = New System.Drawing.Point(700, 233)
        Me.TextBox179.Size = New System.Drawing.Size(50, 20)
        Me.TextBox179.Name = "TextBox179"
        Me.TextBox180.Location = New System.Drawing.Point(700, 208)
        Me.TextBox180.Size = New System.Drawing.Size(50, 20)
        Me.TextBox180.Name = "TextBox180"
        Me.TextBox181.Location = New System.Drawing.Point(310, 483)
        Me.TextBox181.Size = New System.Drawing.Size(50, 20)
        Me.TextBox181.Name = "TextBox181"
        Me.TextBox182.Location = New System.Drawing.Point(310, 458)
        Me.TextBox182.Size = New System.Drawing.Size(50, 20)
        Me.TextBox182.Name = "TextBox182"
        Me.TextBox183.Location = New System.Drawing.Point(310, 433)
        Me.TextBox183.Size = New System.Drawing.Size(50, 20)
        Me.TextBox183.Name = "TextBox183"
        Me.TextBox184.Location = New System.Drawing.Point(310, 408)
        Me.TextBox184.Size = New System.Drawing.Size(50, 20)
        Me.TextBox184.Name = "TextBox184"
        Me.TextBox185.Location = New System.Drawing.Point(310, 383)
        Me.TextBox185.Size = New System.Drawing.Size(50, 20)
        Me.TextBox185.Name = "TextBox185"
        Me.TextBox186.Location = New System.Drawing.Point(310, 358)
        Me.TextBox186.Size = New System.Drawing.Size(50, 20)
        Me.TextBox186.Name = "TextBox186"
        Me.TextBox187.Location = New System.Drawing.Point(310, 333)
        Me.TextBox187.Size = New System.Drawing.Size(50, 20)
        Me.TextBox187.Name = "TextBox187"
        Me.TextBox188.Location = New System.Drawing.Point(310, 308)
        Me.TextBox188.Size = New System.Drawing.Size(50, 20)
        Me.TextBox188.Name = "TextBox188"
        Me.TextBox189.Location = New System.Drawing.Point(310, 283)
        Me.TextBox189.Size = New System.Drawing.Size(50, 20)
        Me.TextBox189.Name = "TextBox189"
        Me.TextBox190.Location = New System.Drawing.Point(310, 258)
        Me.TextBox190.Size = New System.Drawing.Size(50, 20)
        Me.TextBox190.Name = "TextBox190"
        Me.TextBox191.Location = New System.Drawing.Point(310, 233)
        Me.TextBox191.Size = New System.Drawing.Size(50, 20)
        Me.TextBox191.Name = "TextBox191"
        Me.TextBox192.Location = New System.Drawing.Point(310, 208)
        Me.TextBox192.Size = New System.Drawing.Size(50, 20)
        Me.TextBox192.Name = "TextBox192"
        Me.TextBox193.Location = New System.Drawing.Point(345, 10)
        Me.TextBox193.Size = New System.Drawing.Size(90, 20)
        Me.TextBox193.Name = "TextBox193"
        Me.MC1.Location = New System.Drawing.Point(345, 32)
        Me.MC1.Name = "MC1"
        Me.MC1.Visible = False
        Me.DataGridView1.Location = New System.Drawing.Point(10, 40)
        Me.DataGridView1.Size = New System.Drawing.Size(770, 140)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.Button1.Location = New System.Drawing.Point(10, 516)
        Me.Button1.Size = New System.Drawing.Size(150, 26)
        Me.Button1.Name = "Button1"
        Me.Button1.Text = "Añadir Excepción"
        Me.Button2.Location = New System.Drawing.Point(170, 516)
        Me.Button2.Size = New System.Drawing.Size(150, 26)
        Me.Button2.Name = "Button2"
        Me.Button2.Text = "Modificar Excepción"
        Me.Button3.Location = New System.Drawing.Point(630, 516)
        Me.Button3.Size = New System.Drawing.Size(150, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Text = "Cerrar"
        Me.Controls.Add(Me.MC1)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox25, Me.ComboBox26, Me.ComboBox27, Me.ComboBox28, Me.ComboBox29, Me.ComboBox30})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox31, Me.ComboBox32, Me.ComboBox33, Me.ComboBox34, Me.ComboBox35, Me.ComboBox36})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox37, Me.ComboBox38, Me.ComboBox39, Me.ComboBox40, Me.ComboBox41, Me.ComboBox42})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox43, Me.ComboBox44, Me.ComboBox45, Me.ComboBox46, Me.ComboBox47, Me.ComboBox48})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox49, Me.ComboBox73, Me.ComboBox74, Me.ComboBox75, Me.ComboBox76, Me.ComboBox77})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox78, Me.ComboBox79, Me.ComboBox80, Me.ComboBox81, Me.ComboBox82, Me.ComboBox83})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox84, Me.ComboBox85, Me.ComboBox86, Me.ComboBox87, Me.ComboBox88, Me.ComboBox89})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox90, Me.ComboBox91, Me.ComboBox92, Me.ComboBox93, Me.ComboBox94, Me.ComboBox95})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox96, Me.ComboBox121, Me.ComboBox122, Me.ComboBox123, Me.ComboBox124, Me.ComboBox125})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox126, Me.ComboBox127, Me.ComboBox128, Me.ComboBox129, Me.ComboBox130, Me.ComboBox131})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox132, Me.ComboBox133, Me.ComboBox134, Me.ComboBox135, Me.ComboBox136, Me.ComboBox137})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox138, Me.ComboBox139, Me.ComboBox140, Me.ComboBox141, Me.ComboBox142, Me.ComboBox143})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox144, Me.ComboBox169, Me.ComboBox170, Me.ComboBox171, Me.ComboBox172, Me.ComboBox173})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox174, Me.ComboBox175, Me.ComboBox176, Me.ComboBox177, Me.ComboBox178, Me.ComboBox179})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox180, Me.ComboBox181, Me.ComboBox182, Me.ComboBox183, Me.ComboBox184, Me.ComboBox185})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox186, Me.ComboBox187, Me.ComboBox188, Me.ComboBox189, Me.ComboBox190, Me.ComboBox191})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox192, Me.ComboBox217, Me.ComboBox218, Me.ComboBox219, Me.ComboBox220, Me.ComboBox221})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox222, Me.ComboBox223, Me.ComboBox224, Me.ComboBox225, Me.ComboBox226, Me.ComboBox227})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox228, Me.ComboBox229, Me.ComboBox230, Me.ComboBox231, Me.ComboBox232, Me.ComboBox233})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox234, Me.ComboBox235, Me.ComboBox236, Me.ComboBox237, Me.ComboBox238, Me.ComboBox239})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox240, Me.ComboBox265, Me.ComboBox266, Me.ComboBox267, Me.ComboBox268, Me.ComboBox269})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox270, Me.ComboBox271, Me.ComboBox272, Me.ComboBox273, Me.ComboBox274, Me.ComboBox275})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox276, Me.ComboBox277, Me.ComboBox278, Me.ComboBox279, Me.ComboBox280, Me.ComboBox281})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox282, Me.ComboBox283, Me.ComboBox284, Me.ComboBox285, Me.ComboBox286, Me.ComboBox287})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox288, Me.ComboBox313, Me.ComboBox314, Me.ComboBox315, Me.ComboBox316, Me.ComboBox317})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox318, Me.ComboBox319, Me.ComboBox320, Me.ComboBox321, Me.ComboBox322, Me.ComboBox323})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox324, Me.ComboBox325, Me.ComboBox326, Me.ComboBox327, Me.ComboBox328, Me.ComboBox329})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox330, Me.ComboBox331, Me.ComboBox332, Me.ComboBox333, Me.ComboBox334, Me.ComboBox335})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox336, Me.ComboBox338, Me.ComboBox339, Me.ComboBox340, Me.ComboBox341, Me.ComboBox342})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox343, Me.ComboBox344, Me.ComboBox345, Me.ComboBox346, Me.ComboBox347, Me.ComboBox348})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox349, Me.ComboBox350, Me.ComboBox351, Me.ComboBox352, Me.ComboBox353, Me.ComboBox354})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox355, Me.ComboBox356, Me.ComboBox357, Me.ComboBox358, Me.ComboBox359, Me.ComboBox360})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox361, Me.ComboBox362, Me.ComboBox363, Me.ComboBox364, Me.ComboBox365, Me.ComboBox366})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox367, Me.ComboBox368, Me.ComboBox369, Me.ComboBox370, Me.ComboBox371, Me.ComboBox372})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox373, Me.ComboBox374, Me.ComboBox375, Me.ComboBox376, Me.ComboBox377, Me.ComboBox378})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox379, Me.ComboBox380, Me.ComboBox381, Me.ComboBox382, Me.ComboBox383, Me.ComboBox384})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.ComboBox385, Me.Label396, Me.TextBox169, Me.TextBox170, Me.TextBox171, Me.TextBox172})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox173, Me.TextBox174, Me.TextBox175, Me.TextBox176, Me.TextBox177, Me.TextBox178})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox179, Me.TextBox180, Me.TextBox181, Me.TextBox182, Me.TextBox183, Me.TextBox184})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox185, Me.TextBox186, Me.TextBox187, Me.TextBox188, Me.TextBox189, Me.TextBox190})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TextBox191, Me.TextBox192, Me.TextBox193, Me.DataGridView1, Me.Button1, Me.Button2})
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3})
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(790, 552)
        Me.Name = "tarifas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Text = "Tarifas"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox33 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox34 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox35 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox36 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox37 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox38 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox39 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox40 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox41 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox42 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox43 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox44 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox45 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox46 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox47 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox48 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox49 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox73 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox74 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox75 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox76 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox77 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox78 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox79 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox80 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox81 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox82 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox83 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox84 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox85 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox86 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox87 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox88 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox89 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox90 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox91 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox92 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox93 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox94 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox95 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox96 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox121 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox122 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox123 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox124 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox125 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox126 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox127 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox128 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox129 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox130 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox131 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox132 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox133 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox134 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox135 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox136 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox137 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox138 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox139 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox140 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox141 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox142 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox143 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox144 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox169 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox170 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox171 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox172 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox173 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox174 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox175 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox176 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox177 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox178 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox179 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox180 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox181 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox182 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox183 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox184 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox185 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox186 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox187 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox188 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox189 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox190 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox191 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox192 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox217 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox218 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox219 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox220 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox221 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox222 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox223 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox224 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox225 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox226 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox227 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox228 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox229 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox230 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox231 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox232 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox233 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox234 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox235 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox236 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox237 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox238 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox239 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox240 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox265 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox266 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox267 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox268 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox269 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox270 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox271 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox272 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox273 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox274 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox275 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox276 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox277 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox278 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox279 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox280 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox281 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox282 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox283 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox284 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox285 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox286 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox287 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox288 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox313 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox314 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox315 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox316 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox317 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox318 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox319 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox320 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox321 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox322 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox323 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox324 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox325 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox326 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox327 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox328 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox329 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox330 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox331 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox332 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox333 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox334 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox335 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox336 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox338 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox339 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox340 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox341 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox342 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox343 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox344 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox345 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox346 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox347 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox348 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox349 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox350 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox351 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox352 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox353 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox354 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox355 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox356 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox357 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox358 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox359 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox360 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox361 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox362 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox363 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox364 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox365 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox366 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox367 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox368 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox369 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox370 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox371 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox372 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox373 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox374 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox375 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox376 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox377 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox378 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox379 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox380 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox381 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox382 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox383 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox384 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox385 As System.Windows.Forms.ComboBox
    Friend WithEvents Label396 As System.Windows.Forms.Label
    Friend WithEvents TextBox169 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox170 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox171 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox172 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox173 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox174 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox175 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox176 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox177 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox178 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox179 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox180 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox181 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox182 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox183 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox184 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox185 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox186 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox187 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox188 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox189 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox190 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox191 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox192 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox193 As System.Windows.Forms.TextBox
    Friend WithEvents MC1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents LabelTPV As System.Windows.Forms.Label
    Friend WithEvents LabelFecha As System.Windows.Forms.Label
    Friend WithEvents LabelSel As System.Windows.Forms.Label
    Friend WithEvents LabelCabHora0 As System.Windows.Forms.Label
    Friend WithEvents LabelCabTarifa0 As System.Windows.Forms.Label
    Friend WithEvents LabelCabFamilia0 As System.Windows.Forms.Label
    Friend WithEvents LabelCabDto0 As System.Windows.Forms.Label
    Friend WithEvents LabelHora0 As System.Windows.Forms.Label
    Friend WithEvents LabelHora1 As System.Windows.Forms.Label
    Friend WithEvents LabelHora2 As System.Windows.Forms.Label
    Friend WithEvents LabelHora3 As System.Windows.Forms.Label
    Friend WithEvents LabelHora4 As System.Windows.Forms.Label
    Friend WithEvents LabelHora5 As System.Windows.Forms.Label
    Friend WithEvents LabelHora6 As System.Windows.Forms.Label
    Friend WithEvents LabelHora7 As System.Windows.Forms.Label
    Friend WithEvents LabelHora8 As System.Windows.Forms.Label
    Friend WithEvents LabelHora9 As System.Windows.Forms.Label
    Friend WithEvents LabelHora10 As System.Windows.Forms.Label
    Friend WithEvents LabelHora11 As System.Windows.Forms.Label
    Friend WithEvents LabelCabHora1 As System.Windows.Forms.Label
    Friend WithEvents LabelCabTarifa1 As System.Windows.Forms.Label
    Friend WithEvents LabelCabFamilia1 As System.Windows.Forms.Label
    Friend WithEvents LabelCabDto1 As System.Windows.Forms.Label
    Friend WithEvents LabelHora12 As System.Windows.Forms.Label
    Friend WithEvents LabelHora13 As System.Windows.Forms.Label
    Friend WithEvents LabelHora14 As System.Windows.Forms.Label
    Friend WithEvents LabelHora15 As System.Windows.Forms.Label
    Friend WithEvents LabelHora16 As System.Windows.Forms.Label
    Friend WithEvents LabelHora17 As System.Windows.Forms.Label
    Friend WithEvents LabelHora18 As System.Windows.Forms.Label
    Friend WithEvents LabelHora19 As System.Windows.Forms.Label
    Friend WithEvents LabelHora20 As System.Windows.Forms.Label
    Friend WithEvents LabelHora21 As System.Windows.Forms.Label
    Friend WithEvents LabelHora22 As System.Windows.Forms.Label
    Friend WithEvents LabelHora23 As System.Windows.Forms.Label
End Class
