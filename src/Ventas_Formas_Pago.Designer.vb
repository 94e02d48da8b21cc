<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ventas_Formas_Pago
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
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuAplicar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cfpago = New System.Windows.Forms.ComboBox
        Me.cdet = New System.Windows.Forms.ComboBox
        Me.ctarjeta = New System.Windows.Forms.ComboBox
        Me.tpostnet = New System.Windows.Forms.TextBox
        Me.tefectivo = New NumericTextBox
        Me.tentrega = New NumericTextBox
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(462, 36)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Seleccione la forma de pago de la venta actual y presione Aplicar para guardar l" & _
            "os cambios."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Forma de Pago:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Detalle:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 16)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Tarjeta:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 175)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 16)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Cupon Postnet:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 205)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(140, 16)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Pago en Efectivo $:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 235)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 16)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Entrega a Cuenta $:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.menuAplicar, Me.ToolStripSeparator2})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(486, 25)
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
        'cfpago
        '
        Me.cfpago.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cfpago.FormattingEnabled = True
        Me.cfpago.Location = New System.Drawing.Point(158, 81)
        Me.cfpago.Name = "cfpago"
        Me.cfpago.Size = New System.Drawing.Size(230, 24)
        Me.cfpago.TabIndex = 0
        '
        'cdet
        '
        Me.cdet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cdet.FormattingEnabled = True
        Me.cdet.Location = New System.Drawing.Point(158, 111)
        Me.cdet.Name = "cdet"
        Me.cdet.Size = New System.Drawing.Size(230, 24)
        Me.cdet.TabIndex = 1
        '
        'ctarjeta
        '
        Me.ctarjeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ctarjeta.FormattingEnabled = True
        Me.ctarjeta.Location = New System.Drawing.Point(158, 141)
        Me.ctarjeta.Name = "ctarjeta"
        Me.ctarjeta.Size = New System.Drawing.Size(230, 24)
        Me.ctarjeta.TabIndex = 2
        '
        'tpostnet
        '
        Me.tpostnet.Location = New System.Drawing.Point(158, 172)
        Me.tpostnet.MaxLength = 100
        Me.tpostnet.Name = "tpostnet"
        Me.tpostnet.Size = New System.Drawing.Size(150, 22)
        Me.tpostnet.TabIndex = 3
        '
        'tefectivo
        '
        Me.tefectivo.AllowSpace = False
        Me.tefectivo.Location = New System.Drawing.Point(158, 202)
        Me.tefectivo.MaxLength = 12
        Me.tefectivo.Name = "tefectivo"
        Me.tefectivo.Size = New System.Drawing.Size(100, 22)
        Me.tefectivo.TabIndex = 4
        Me.tefectivo.Text = "0"
        Me.tefectivo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tentrega
        '
        Me.tentrega.AllowSpace = False
        Me.tentrega.Location = New System.Drawing.Point(158, 232)
        Me.tentrega.MaxLength = 12
        Me.tentrega.Name = "tentrega"
        Me.tentrega.Size = New System.Drawing.Size(100, 22)
        Me.tentrega.TabIndex = 5
        Me.tentrega.Text = "0"
        Me.tentrega.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ventas_Formas_Pago
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 272)
        Me.Controls.Add(Me.tentrega)
        Me.Controls.Add(Me.tefectivo)
        Me.Controls.Add(Me.tpostnet)
        Me.Controls.Add(Me.ctarjeta)
        Me.Controls.Add(Me.cdet)
        Me.Controls.Add(Me.cfpago)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ventas_Formas_Pago"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FORMAS DE PAGO"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuAplicar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cfpago As System.Windows.Forms.ComboBox
    Friend WithEvents cdet As System.Windows.Forms.ComboBox
    Friend WithEvents ctarjeta As System.Windows.Forms.ComboBox
    Friend WithEvents tpostnet As System.Windows.Forms.TextBox
    Friend WithEvents tefectivo As NumericTextBox
    Friend WithEvents tentrega As NumericTextBox
End Class
