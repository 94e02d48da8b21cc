<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Proveedores_PAGO_MAN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Proveedores_PAGO_MAN))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuAplicar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.tcant = New LanteVia.NumericTextBox
        Me.lcaja = New System.Windows.Forms.Label
        Me.check_cheque = New System.Windows.Forms.RadioButton
        Me.check_efectivo = New System.Windows.Forms.RadioButton
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(474, 36)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Ingrese el importe de pago al proveedor. El mismo sera asignado automaticamente  a" & _
            " una factura con deuda, sino como saldo a favor. Luego presione Enter"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(143, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Importe $"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.menuAplicar, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(494, 25)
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
        Me.menuAplicar.Image = Global.LanteVia.My.Resources.Resources.requerir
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
        'tcant
        '
        Me.tcant.AllowSpace = False
        Me.tcant.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcant.Location = New System.Drawing.Point(209, 91)
        Me.tcant.MaxLength = 9
        Me.tcant.Name = "tcant"
        Me.tcant.Size = New System.Drawing.Size(106, 29)
        Me.tcant.TabIndex = 0
        Me.tcant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lcaja
        '
        Me.lcaja.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcaja.Location = New System.Drawing.Point(207, 166)
        Me.lcaja.Name = "lcaja"
        Me.lcaja.Size = New System.Drawing.Size(269, 23)
        Me.lcaja.TabIndex = 16
        Me.lcaja.Text = "El pago ingresado NO genera movimiento de caja"
        Me.lcaja.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'check_cheque
        '
        Me.check_cheque.AutoSize = True
        Me.check_cheque.Location = New System.Drawing.Point(277, 143)
        Me.check_cheque.Name = "check_cheque"
        Me.check_cheque.Size = New System.Drawing.Size(70, 20)
        Me.check_cheque.TabIndex = 105
        Me.check_cheque.Text = "Cheque"
        Me.check_cheque.UseVisualStyleBackColor = True
        '
        'check_efectivo
        '
        Me.check_efectivo.AutoSize = True
        Me.check_efectivo.Checked = True
        Me.check_efectivo.Location = New System.Drawing.Point(157, 142)
        Me.check_efectivo.Name = "check_efectivo"
        Me.check_efectivo.Size = New System.Drawing.Size(71, 20)
        Me.check_efectivo.TabIndex = 104
        Me.check_efectivo.TabStop = True
        Me.check_efectivo.Text = "Efectivo"
        Me.check_efectivo.UseVisualStyleBackColor = True
        '
        'Proveedores_PAGO_MAN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 198)
        Me.Controls.Add(Me.check_cheque)
        Me.Controls.Add(Me.check_efectivo)
        Me.Controls.Add(Me.lcaja)
        Me.Controls.Add(Me.tcant)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Proveedores_PAGO_MAN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PAGO A PROVEEDORES"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tcant As LanteVia.NumericTextBox
    Friend WithEvents lcaja As System.Windows.Forms.Label
    Friend WithEvents check_cheque As System.Windows.Forms.RadioButton
    Friend WithEvents check_efectivo As System.Windows.Forms.RadioButton
End Class
