<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proveedores_COMPRAS_IMP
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Proveedores_COMPRAS_IMP))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuAplicar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.lcaja = New System.Windows.Forms.Label()
        Me.lfact = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ttot = New LanteVia.NumericTextBox()
        Me.tgrav = New LanteVia.NumericTextBox()
        Me.tperiibb = New LanteVia.NumericTextBox()
        Me.tperiva = New LanteVia.NumericTextBox()
        Me.tneto27 = New LanteVia.NumericTextBox()
        Me.tiva27 = New LanteVia.NumericTextBox()
        Me.tneto10 = New LanteVia.NumericTextBox()
        Me.tiva10 = New LanteVia.NumericTextBox()
        Me.tneto21 = New LanteVia.NumericTextBox()
        Me.tiva21 = New LanteVia.NumericTextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.menuAplicar, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(513, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'menuAplicar
        '
        Me.menuAplicar.Image = My.Resources.Resources.requerir
        Me.menuAplicar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.menuAplicar.Name = "menuAplicar"
        Me.menuAplicar.Size = New System.Drawing.Size(64, 22)
        Me.menuAplicar.Text = "Aplicar"
        Me.menuAplicar.ToolTipText = "Guardar Datos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'lcaja
        '
        Me.lcaja.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcaja.Location = New System.Drawing.Point(207, 193)
        Me.lcaja.Name = "lcaja"
        Me.lcaja.Size = New System.Drawing.Size(306, 23)
        Me.lcaja.TabIndex = 16
        Me.lcaja.Text = "Ingrese los valores correspondientes para guardar en el sistema"
        Me.lcaja.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lfact
        '
        Me.lfact.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lfact.Location = New System.Drawing.Point(232, 0)
        Me.lfact.Name = "lfact"
        Me.lfact.Size = New System.Drawing.Size(269, 23)
        Me.lfact.TabIndex = 19
        Me.lfact.Text = "FACTURA NRO 5668888"
        Me.lfact.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(238, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(74, 19)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "Neto 21%"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(69, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 16)
        Me.Label11.TabIndex = 99
        Me.Label11.Text = "IVA 21%"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(238, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 19)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Neto 10%"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(69, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 16)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "IVA 10%"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(238, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 19)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Neto 27%"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(69, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 16)
        Me.Label4.TabIndex = 107
        Me.Label4.Text = "IVA 27%"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(226, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 19)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Per IIBB"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(69, 145)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 16)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Per IVA"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(45, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 16)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "No Gravado"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(212, 173)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 16)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "Total Factura $"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ttot
        '
        Me.ttot.AllowSpace = False
        Me.ttot.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ttot.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ttot.ForeColor = System.Drawing.Color.Black
        Me.ttot.Location = New System.Drawing.Point(316, 170)
        Me.ttot.Name = "ttot"
        Me.ttot.Size = New System.Drawing.Size(71, 22)
        Me.ttot.TabIndex = 9
        Me.ttot.Text = "0"
        Me.ttot.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tgrav
        '
        Me.tgrav.AllowSpace = False
        Me.tgrav.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tgrav.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgrav.ForeColor = System.Drawing.Color.Black
        Me.tgrav.Location = New System.Drawing.Point(135, 170)
        Me.tgrav.Name = "tgrav"
        Me.tgrav.Size = New System.Drawing.Size(71, 22)
        Me.tgrav.TabIndex = 8
        Me.tgrav.Text = "0"
        Me.tgrav.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tperiibb
        '
        Me.tperiibb.AllowSpace = False
        Me.tperiibb.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tperiibb.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tperiibb.ForeColor = System.Drawing.Color.Black
        Me.tperiibb.Location = New System.Drawing.Point(316, 142)
        Me.tperiibb.Name = "tperiibb"
        Me.tperiibb.Size = New System.Drawing.Size(71, 22)
        Me.tperiibb.TabIndex = 7
        Me.tperiibb.Text = "0"
        Me.tperiibb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tperiva
        '
        Me.tperiva.AllowSpace = False
        Me.tperiva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tperiva.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tperiva.ForeColor = System.Drawing.Color.Black
        Me.tperiva.Location = New System.Drawing.Point(135, 142)
        Me.tperiva.Name = "tperiva"
        Me.tperiva.Size = New System.Drawing.Size(71, 22)
        Me.tperiva.TabIndex = 6
        Me.tperiva.Text = "0"
        Me.tperiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tneto27
        '
        Me.tneto27.AllowSpace = False
        Me.tneto27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tneto27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tneto27.ForeColor = System.Drawing.Color.Black
        Me.tneto27.Location = New System.Drawing.Point(316, 114)
        Me.tneto27.Name = "tneto27"
        Me.tneto27.Size = New System.Drawing.Size(71, 22)
        Me.tneto27.TabIndex = 5
        Me.tneto27.Text = "0"
        Me.tneto27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tiva27
        '
        Me.tiva27.AllowSpace = False
        Me.tiva27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiva27.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tiva27.ForeColor = System.Drawing.Color.Black
        Me.tiva27.Location = New System.Drawing.Point(135, 114)
        Me.tiva27.Name = "tiva27"
        Me.tiva27.Size = New System.Drawing.Size(71, 22)
        Me.tiva27.TabIndex = 4
        Me.tiva27.Text = "0"
        Me.tiva27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tneto10
        '
        Me.tneto10.AllowSpace = False
        Me.tneto10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tneto10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tneto10.ForeColor = System.Drawing.Color.Black
        Me.tneto10.Location = New System.Drawing.Point(316, 86)
        Me.tneto10.Name = "tneto10"
        Me.tneto10.Size = New System.Drawing.Size(71, 22)
        Me.tneto10.TabIndex = 3
        Me.tneto10.Text = "0"
        Me.tneto10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tiva10
        '
        Me.tiva10.AllowSpace = False
        Me.tiva10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiva10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tiva10.ForeColor = System.Drawing.Color.Black
        Me.tiva10.Location = New System.Drawing.Point(135, 86)
        Me.tiva10.Name = "tiva10"
        Me.tiva10.Size = New System.Drawing.Size(71, 22)
        Me.tiva10.TabIndex = 2
        Me.tiva10.Text = "0"
        Me.tiva10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tneto21
        '
        Me.tneto21.AllowSpace = False
        Me.tneto21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tneto21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tneto21.ForeColor = System.Drawing.Color.Black
        Me.tneto21.Location = New System.Drawing.Point(316, 58)
        Me.tneto21.Name = "tneto21"
        Me.tneto21.Size = New System.Drawing.Size(71, 22)
        Me.tneto21.TabIndex = 1
        Me.tneto21.Text = "0"
        Me.tneto21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tiva21
        '
        Me.tiva21.AllowSpace = False
        Me.tiva21.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.tiva21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tiva21.ForeColor = System.Drawing.Color.Black
        Me.tiva21.Location = New System.Drawing.Point(135, 58)
        Me.tiva21.Name = "tiva21"
        Me.tiva21.Size = New System.Drawing.Size(71, 22)
        Me.tiva21.TabIndex = 0
        Me.tiva21.Text = "0"
        Me.tiva21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Proveedores_COMPRAS_IMP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 220)
        Me.Controls.Add(Me.ttot)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tgrav)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.tperiibb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tperiva)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.tneto27)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tiva27)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tneto10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tiva10)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tneto21)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.tiva21)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lfact)
        Me.Controls.Add(Me.lcaja)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Proveedores_COMPRAS_IMP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DETALLE DE IMPUESTOS"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lcaja As System.Windows.Forms.Label
    Friend WithEvents lfact As System.Windows.Forms.Label
    Friend WithEvents tneto21 As LanteVia.NumericTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tiva21 As LanteVia.NumericTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tneto10 As LanteVia.NumericTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tiva10 As LanteVia.NumericTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tneto27 As LanteVia.NumericTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tiva27 As LanteVia.NumericTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tperiibb As LanteVia.NumericTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tperiva As LanteVia.NumericTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tgrav As LanteVia.NumericTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ttot As LanteVia.NumericTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
