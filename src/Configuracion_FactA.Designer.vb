<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuracion_FactA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuracion_FactA))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.menuGuardar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.menuExportar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.menuSalir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Label13 = New System.Windows.Forms.Label
        Me.bdia = New System.Windows.Forms.Button
        Me.bmes = New System.Windows.Forms.Button
        Me.banio = New System.Windows.Forms.Button
        Me.bclie_dat = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.bclie_dir = New System.Windows.Forms.Button
        Me.bcuit = New System.Windows.Forms.Button
        Me.bcantidad = New System.Windows.Forms.Button
        Me.bdetalle = New System.Windows.Forms.Button
        Me.bunitario = New System.Windows.Forms.Button
        Me.bimporte = New System.Windows.Forms.Button
        Me.btotal = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.biva = New System.Windows.Forms.Button
        Me.bsubtotal = New System.Windows.Forms.Button
        Me.ltitulo = New System.Windows.Forms.Label
        Me.tcan = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.AplicationDataSet = New LanteVia.AplicationDataSet
        Me.bCodigo = New System.Windows.Forms.Button
        Me.blocalidad = New System.Windows.Forms.Button
        Me.bcondiva = New System.Windows.Forms.Button
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AplicationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuGuardar, Me.ToolStripSeparator5, Me.menuExportar, Me.ToolStripSeparator4, Me.menuSalir, Me.ToolStripSeparator1})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(576, 25)
        Me.ToolStrip.TabIndex = 15
        Me.ToolStrip.Text = "ToolStrip"
        '
        'menuGuardar
        '
        Me.menuGuardar.Image = My.Resources.Resources.disk_blue
        Me.menuGuardar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuGuardar.Name = "menuGuardar"
        Me.menuGuardar.Size = New System.Drawing.Size(69, 22)
        Me.menuGuardar.Text = "Guardar"
        Me.menuGuardar.ToolTipText = "Guardar Datos"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'menuExportar
        '
        Me.menuExportar.Image = My.Resources.Resources.printer
        Me.menuExportar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuExportar.Name = "menuExportar"
        Me.menuExportar.Size = New System.Drawing.Size(104, 22)
        Me.menuExportar.Text = "Probar Factura"
        Me.menuExportar.ToolTipText = "Exportar a Excel el Listado"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'menuSalir
        '
        Me.menuSalir.Image = My.Resources.Resources.isalir
        Me.menuSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSalir.Name = "menuSalir"
        Me.menuSalir.Size = New System.Drawing.Size(49, 22)
        Me.menuSalir.Text = "Salir"
        Me.menuSalir.ToolTipText = "Salir de Ventana Actual"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 631)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(344, 13)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "* Todas las medidas estan expresadas en centimetros (cm aprox x pixel)"
        '
        'bdia
        '
        Me.bdia.Location = New System.Drawing.Point(392, 116)
        Me.bdia.Name = "bdia"
        Me.bdia.Size = New System.Drawing.Size(32, 23)
        Me.bdia.TabIndex = 151
        Me.bdia.Text = "D"
        Me.bdia.UseVisualStyleBackColor = True
        '
        'bmes
        '
        Me.bmes.Location = New System.Drawing.Point(434, 116)
        Me.bmes.Name = "bmes"
        Me.bmes.Size = New System.Drawing.Size(32, 23)
        Me.bmes.TabIndex = 152
        Me.bmes.Text = "M"
        Me.bmes.UseVisualStyleBackColor = True
        '
        'banio
        '
        Me.banio.Location = New System.Drawing.Point(478, 116)
        Me.banio.Name = "banio"
        Me.banio.Size = New System.Drawing.Size(32, 23)
        Me.banio.TabIndex = 153
        Me.banio.Text = "A"
        Me.banio.UseVisualStyleBackColor = True
        '
        'bclie_dat
        '
        Me.bclie_dat.Location = New System.Drawing.Point(88, 201)
        Me.bclie_dat.Name = "bclie_dat"
        Me.bclie_dat.Size = New System.Drawing.Size(89, 20)
        Me.bclie_dat.TabIndex = 154
        Me.bclie_dat.Text = "Datos Cliente"
        Me.bclie_dat.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.factura
        Me.PictureBox1.Location = New System.Drawing.Point(25, 58)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(516, 570)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 150
        Me.PictureBox1.TabStop = False
        '
        'bclie_dir
        '
        Me.bclie_dir.Location = New System.Drawing.Point(88, 227)
        Me.bclie_dir.Name = "bclie_dir"
        Me.bclie_dir.Size = New System.Drawing.Size(89, 20)
        Me.bclie_dir.TabIndex = 155
        Me.bclie_dir.Text = "Datos Domicilio"
        Me.bclie_dir.UseVisualStyleBackColor = True
        '
        'bcuit
        '
        Me.bcuit.Location = New System.Drawing.Point(421, 247)
        Me.bcuit.Name = "bcuit"
        Me.bcuit.Size = New System.Drawing.Size(89, 20)
        Me.bcuit.TabIndex = 156
        Me.bcuit.Text = "Cuit"
        Me.bcuit.UseVisualStyleBackColor = True
        '
        'bcantidad
        '
        Me.bcantidad.Location = New System.Drawing.Point(32, 329)
        Me.bcantidad.Name = "bcantidad"
        Me.bcantidad.Size = New System.Drawing.Size(35, 22)
        Me.bcantidad.TabIndex = 157
        Me.bcantidad.Text = "Can"
        Me.bcantidad.UseVisualStyleBackColor = True
        '
        'bdetalle
        '
        Me.bdetalle.Location = New System.Drawing.Point(135, 329)
        Me.bdetalle.Name = "bdetalle"
        Me.bdetalle.Size = New System.Drawing.Size(118, 22)
        Me.bdetalle.TabIndex = 158
        Me.bdetalle.Text = "Detalle de Producto"
        Me.bdetalle.UseVisualStyleBackColor = True
        '
        'bunitario
        '
        Me.bunitario.Location = New System.Drawing.Point(394, 329)
        Me.bunitario.Name = "bunitario"
        Me.bunitario.Size = New System.Drawing.Size(74, 22)
        Me.bunitario.TabIndex = 159
        Me.bunitario.Text = "P. Uni s/Iva"
        Me.bunitario.UseVisualStyleBackColor = True
        '
        'bimporte
        '
        Me.bimporte.Location = New System.Drawing.Point(478, 329)
        Me.bimporte.Name = "bimporte"
        Me.bimporte.Size = New System.Drawing.Size(56, 22)
        Me.bimporte.TabIndex = 160
        Me.bimporte.Text = "Importe"
        Me.bimporte.UseVisualStyleBackColor = True
        '
        'btotal
        '
        Me.btotal.Location = New System.Drawing.Point(450, 586)
        Me.btotal.Name = "btotal"
        Me.btotal.Size = New System.Drawing.Size(74, 22)
        Me.btotal.TabIndex = 161
        Me.btotal.Text = "Total c/ IVA"
        Me.btotal.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(284, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 34)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "A"
        '
        'biva
        '
        Me.biva.Location = New System.Drawing.Point(351, 586)
        Me.biva.Name = "biva"
        Me.biva.Size = New System.Drawing.Size(73, 22)
        Me.biva.TabIndex = 163
        Me.biva.Text = "Total IVA"
        Me.biva.UseVisualStyleBackColor = True
        '
        'bsubtotal
        '
        Me.bsubtotal.Location = New System.Drawing.Point(54, 586)
        Me.bsubtotal.Name = "bsubtotal"
        Me.bsubtotal.Size = New System.Drawing.Size(62, 22)
        Me.bsubtotal.TabIndex = 164
        Me.bsubtotal.Text = "SubTotal"
        Me.bsubtotal.UseVisualStyleBackColor = True
        '
        'ltitulo
        '
        Me.ltitulo.AutoSize = True
        Me.ltitulo.Font = New System.Drawing.Font("Arial", 12.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltitulo.ForeColor = System.Drawing.Color.Maroon
        Me.ltitulo.Location = New System.Drawing.Point(21, 36)
        Me.ltitulo.Name = "ltitulo"
        Me.ltitulo.Size = New System.Drawing.Size(223, 19)
        Me.ltitulo.TabIndex = 14
        Me.ltitulo.Text = "Configuracion de Factura A"
        '
        'tcan
        '
        Me.tcan.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcan.Location = New System.Drawing.Point(499, 30)
        Me.tcan.Name = "tcan"
        Me.tcan.Size = New System.Drawing.Size(42, 22)
        Me.tcan.TabIndex = 166
        Me.tcan.Text = "0"
        Me.tcan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(363, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 22)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "Cant. Items por Factura"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AplicationDataSet
        '
        Me.AplicationDataSet.DataSetName = "AplicationDataSet"
        Me.AplicationDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bCodigo
        '
        Me.bCodigo.Location = New System.Drawing.Point(81, 329)
        Me.bCodigo.Name = "bCodigo"
        Me.bCodigo.Size = New System.Drawing.Size(48, 22)
        Me.bCodigo.TabIndex = 167
        Me.bCodigo.Text = "Codigo"
        Me.bCodigo.UseVisualStyleBackColor = True
        '
        'blocalidad
        '
        Me.blocalidad.Location = New System.Drawing.Point(192, 227)
        Me.blocalidad.Name = "blocalidad"
        Me.blocalidad.Size = New System.Drawing.Size(89, 20)
        Me.blocalidad.TabIndex = 173
        Me.blocalidad.Text = "Localidad"
        Me.blocalidad.UseVisualStyleBackColor = True
        '
        'bcondiva
        '
        Me.bcondiva.Location = New System.Drawing.Point(421, 201)
        Me.bcondiva.Name = "bcondiva"
        Me.bcondiva.Size = New System.Drawing.Size(89, 20)
        Me.bcondiva.TabIndex = 172
        Me.bcondiva.Text = "Cond IVA"
        Me.bcondiva.UseVisualStyleBackColor = True
        '
        'Configuracion_FactA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 654)
        Me.Controls.Add(Me.blocalidad)
        Me.Controls.Add(Me.bcondiva)
        Me.Controls.Add(Me.bCodigo)
        Me.Controls.Add(Me.tcan)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.bsubtotal)
        Me.Controls.Add(Me.biva)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btotal)
        Me.Controls.Add(Me.bimporte)
        Me.Controls.Add(Me.bunitario)
        Me.Controls.Add(Me.bdetalle)
        Me.Controls.Add(Me.bcantidad)
        Me.Controls.Add(Me.bcuit)
        Me.Controls.Add(Me.bclie_dir)
        Me.Controls.Add(Me.bclie_dat)
        Me.Controls.Add(Me.banio)
        Me.Controls.Add(Me.bmes)
        Me.Controls.Add(Me.bdia)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.ltitulo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configuracion_FactA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracion de Factura A (Preimpresa)"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AplicationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents menuExportar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents AplicationDataSet As LanteVia.AplicationDataSet
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bdia As System.Windows.Forms.Button
    Friend WithEvents bmes As System.Windows.Forms.Button
    Friend WithEvents banio As System.Windows.Forms.Button
    Friend WithEvents bclie_dat As System.Windows.Forms.Button
    Friend WithEvents bclie_dir As System.Windows.Forms.Button
    Friend WithEvents bcuit As System.Windows.Forms.Button
    Friend WithEvents bcantidad As System.Windows.Forms.Button
    Friend WithEvents bdetalle As System.Windows.Forms.Button
    Friend WithEvents bunitario As System.Windows.Forms.Button
    Friend WithEvents bimporte As System.Windows.Forms.Button
    Friend WithEvents btotal As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents biva As System.Windows.Forms.Button
    Friend WithEvents bsubtotal As System.Windows.Forms.Button
    Friend WithEvents ltitulo As System.Windows.Forms.Label
    Friend WithEvents tcan As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents bCodigo As System.Windows.Forms.Button
    Friend WithEvents blocalidad As System.Windows.Forms.Button
    Friend WithEvents bcondiva As System.Windows.Forms.Button
End Class
