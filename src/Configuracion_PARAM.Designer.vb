<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuracion_PARAM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuracion_PARAM))
        Me.Label4 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.menuGuardar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuEliminar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuSalir = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.tmar_izq = New System.Windows.Forms.TextBox
        Me.tmar_sup = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ttam = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tneg = New System.Windows.Forms.CheckBox
        Me.lcampo = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(450, 36)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Ingrese la posicion de la factura, conjuntamente el tamaño de tipografia y format" & _
            "o, presione guardar para continuar."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuGuardar, Me.ToolStripSeparator2, Me.MenuEliminar, Me.ToolStripSeparator1, Me.menuSalir})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(474, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'MenuEliminar
        '
        Me.MenuEliminar.Image = My.Resources.Resources.delete2
        Me.MenuEliminar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MenuEliminar.Name = "MenuEliminar"
        Me.MenuEliminar.Size = New System.Drawing.Size(70, 22)
        Me.MenuEliminar.Text = "Eliminar"
        Me.MenuEliminar.ToolTipText = "Eliminar Datos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(161, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Margen Izq"
        '
        'tmar_izq
        '
        Me.tmar_izq.Location = New System.Drawing.Point(239, 106)
        Me.tmar_izq.Name = "tmar_izq"
        Me.tmar_izq.Size = New System.Drawing.Size(64, 22)
        Me.tmar_izq.TabIndex = 0
        Me.tmar_izq.Text = "0"
        '
        'tmar_sup
        '
        Me.tmar_sup.Location = New System.Drawing.Point(239, 134)
        Me.tmar_sup.Name = "tmar_sup"
        Me.tmar_sup.Size = New System.Drawing.Size(64, 22)
        Me.tmar_sup.TabIndex = 1
        Me.tmar_sup.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(155, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Margen Sup"
        '
        'ttam
        '
        Me.ttam.Location = New System.Drawing.Point(239, 162)
        Me.ttam.Name = "ttam"
        Me.ttam.Size = New System.Drawing.Size(64, 22)
        Me.ttam.TabIndex = 2
        Me.ttam.Text = "12"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(120, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 16)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Tamaño Tipografia"
        '
        'tneg
        '
        Me.tneg.AutoSize = True
        Me.tneg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tneg.Location = New System.Drawing.Point(185, 190)
        Me.tneg.Name = "tneg"
        Me.tneg.Size = New System.Drawing.Size(68, 20)
        Me.tneg.TabIndex = 3
        Me.tneg.Text = "Negrita"
        Me.tneg.UseVisualStyleBackColor = True
        '
        'lcampo
        '
        Me.lcampo.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcampo.Location = New System.Drawing.Point(12, 76)
        Me.lcampo.Name = "lcampo"
        Me.lcampo.Size = New System.Drawing.Size(450, 27)
        Me.lcampo.TabIndex = 23
        Me.lcampo.Text = "Detalle de Producto"
        '
        'Configuracion_PARAM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(474, 220)
        Me.Controls.Add(Me.lcampo)
        Me.Controls.Add(Me.tneg)
        Me.Controls.Add(Me.ttam)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.tmar_sup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tmar_izq)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Label4)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Configuracion_PARAM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Configuracion Facturas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tmar_izq As System.Windows.Forms.TextBox
    Friend WithEvents tmar_sup As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ttam As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tneg As System.Windows.Forms.CheckBox
    Friend WithEvents menuGuardar As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lcampo As System.Windows.Forms.Label
End Class
