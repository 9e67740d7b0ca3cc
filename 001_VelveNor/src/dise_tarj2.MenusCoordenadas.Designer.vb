Partial Class dise_tarj2
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripTextBox7 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox8 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox3 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox4 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox9 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox10 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox11 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem38 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox12 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox13 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox14 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox15 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem42 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox16 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox21 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripMenuItem48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripTextBox22 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents EstablecerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecimientoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecimientoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecimientoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecerToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EstablecimientoToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Codigo_barras_n_socio As System.Windows.Forms.PictureBox
    Friend WithEvents CodigoDeBarrasDelNºDeSocioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
