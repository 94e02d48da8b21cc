<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Caja_Cierre
    Inherits System.Windows.Forms.Form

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Caja_Cierre))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lresp = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lfecape = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lhost = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lfeccie = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lista = New System.Windows.Forms.ListView()
        Me.Detalle = New System.Windows.Forms.ColumnHeader()
        Me.Monto = New System.Windows.Forms.ColumnHeader()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.menuSalir = New System.Windows.Forms.ToolStripButton()
        Me.ltotal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ltotegr = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ltoting = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ldif = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tmon = New LanteVia.NumericTextBox()
        Me.ltipoCierre = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 16)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Fecha Apertura: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 16)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Responsable:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lresp
        '
        Me.lresp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lresp.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lresp.Location = New System.Drawing.Point(146, 68)
        Me.lresp.Name = "lresp"
        Me.lresp.Size = New System.Drawing.Size(167, 16)
        Me.lresp.TabIndex = 83
        Me.lresp.Text = "Gomez, Carlos Alberto"
        Me.lresp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = My.Resources.Resources.bannercaja
        Me.PictureBox1.Image = My.Resources.Resources.banner_cierre
        Me.PictureBox1.InitialImage = My.Resources.Resources.bannercaja
        Me.PictureBox1.Location = New System.Drawing.Point(0, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(631, 51)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        '
        'lfecape
        '
        Me.lfecape.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lfecape.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lfecape.Location = New System.Drawing.Point(146, 18)
        Me.lfecape.Name = "lfecape"
        Me.lfecape.Size = New System.Drawing.Size(167, 16)
        Me.lfecape.TabIndex = 82
        Me.lfecape.Text = "27/07/2011 15:10:00"
        Me.lfecape.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ltipoCierre)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.lhost)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lfeccie)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.lfecape)
        Me.GroupBox1.Controls.Add(Me.lresp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(613, 123)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos de Caja"
        '
        'lhost
        '
        Me.lhost.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lhost.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lhost.Location = New System.Drawing.Point(146, 93)
        Me.lhost.Name = "lhost"
        Me.lhost.Size = New System.Drawing.Size(444, 16)
        Me.lhost.TabIndex = 86
        Me.lhost.Text = "Puesto Nro 1"
        Me.lhost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(22, 93)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 16)
        Me.Label8.TabIndex = 85
        Me.Label8.Text = "Host:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lfeccie
        '
        Me.lfeccie.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lfeccie.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lfeccie.Location = New System.Drawing.Point(146, 43)
        Me.lfeccie.Name = "lfeccie"
        Me.lfeccie.Size = New System.Drawing.Size(167, 16)
        Me.lfeccie.TabIndex = 84
        Me.lfeccie.Text = "27/07/2011 15:10:00"
        Me.lfeccie.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(22, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 16)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "Fecha Cierre: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lista)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(9, 214)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(613, 191)
        Me.GroupBox2.TabIndex = 86
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Detalle de Caja"
        '
        'lista
        '
        Me.lista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lista.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Detalle, Me.Monto})
        Me.lista.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lista.FullRowSelect = True
        Me.lista.GridLines = True
        Me.lista.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lista.Location = New System.Drawing.Point(45, 30)
        Me.lista.Name = "lista"
        Me.lista.Size = New System.Drawing.Size(528, 149)
        Me.lista.TabIndex = 0
        Me.lista.UseCompatibleStateImageBehavior = False
        Me.lista.View = System.Windows.Forms.View.Details
        '
        'Detalle
        '
        Me.Detalle.Text = "DETALLE"
        Me.Detalle.Width = 404
        '
        'Monto
        '
        Me.Monto.Text = "MONTO"
        Me.Monto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Monto.Width = 107
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(634, 25)
        Me.ToolStrip1.TabIndex = 87
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'menuSalir
        '
        Me.menuSalir.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.menuSalir.Image = My.Resources.Resources.isalir
        Me.menuSalir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuSalir.Name = "menuSalir"
        Me.menuSalir.Size = New System.Drawing.Size(73, 22)
        Me.menuSalir.Text = "Salir        "
        Me.menuSalir.ToolTipText = "Sale de pantalla actual."
        '
        'ltotal
        '
        Me.ltotal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ltotal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltotal.Location = New System.Drawing.Point(167, 467)
        Me.ltotal.Name = "ltotal"
        Me.ltotal.Size = New System.Drawing.Size(75, 16)
        Me.ltotal.TabIndex = 98
        Me.ltotal.Text = "$ 0"
        Me.ltotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(51, 467)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(107, 16)
        Me.Label10.TabIndex = 97
        Me.Label10.Text = "Total en Caja: "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ltotegr
        '
        Me.ltotegr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ltotegr.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltotegr.ForeColor = System.Drawing.Color.Maroon
        Me.ltotegr.Location = New System.Drawing.Point(164, 442)
        Me.ltotegr.Name = "ltotegr"
        Me.ltotegr.Size = New System.Drawing.Size(78, 16)
        Me.ltotegr.TabIndex = 96
        Me.ltotegr.Text = "$ 100"
        Me.ltotegr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(54, 442)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 16)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "Total Engresos: "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ltoting
        '
        Me.ltoting.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ltoting.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltoting.Location = New System.Drawing.Point(167, 417)
        Me.ltoting.Name = "ltoting"
        Me.ltoting.Size = New System.Drawing.Size(75, 16)
        Me.ltoting.TabIndex = 94
        Me.ltoting.Text = "$ 100"
        Me.ltoting.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(51, 417)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 16)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Total Ingresos: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(390, 417)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Monto en Caja: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ldif
        '
        Me.ldif.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ldif.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ldif.ForeColor = System.Drawing.Color.Maroon
        Me.ldif.Location = New System.Drawing.Point(504, 442)
        Me.ldif.Name = "ldif"
        Me.ldif.Size = New System.Drawing.Size(78, 16)
        Me.ldif.TabIndex = 101
        Me.ldif.Text = "$ 0"
        Me.ldif.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(390, 442)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Diferencia: "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tmon
        '
        Me.tmon.AllowSpace = False
        Me.tmon.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tmon.Location = New System.Drawing.Point(496, 413)
        Me.tmon.MaxLength = 10
        Me.tmon.Name = "tmon"
        Me.tmon.Size = New System.Drawing.Size(86, 25)
        Me.tmon.TabIndex = 0
        Me.tmon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ltipoCierre
        '
        Me.ltipoCierre.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ltipoCierre.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltipoCierre.Location = New System.Drawing.Point(440, 68)
        Me.ltipoCierre.Name = "ltipoCierre"
        Me.ltipoCierre.Size = New System.Drawing.Size(167, 16)
        Me.ltipoCierre.TabIndex = 88
        Me.ltipoCierre.Text = "NEGOCIO / UNICO / NO"
        Me.ltipoCierre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(316, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(118, 16)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "Tipo Cierre:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Caja_Cierre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 490)
        Me.Controls.Add(Me.ldif)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.tmon)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ltotal)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.ltotegr)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ltoting)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Caja_Cierre"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CIERRE DE CAJA"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lresp As System.Windows.Forms.Label
    Friend WithEvents lfecape As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lfeccie As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lhost As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lista As System.Windows.Forms.ListView
    Friend WithEvents Detalle As System.Windows.Forms.ColumnHeader
    Friend WithEvents Monto As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ltotal As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ltotegr As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ltoting As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tmon As LanteVia.NumericTextBox
    Friend WithEvents ldif As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ltipoCierre As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
