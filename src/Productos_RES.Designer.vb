<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Productos_RES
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Productos_RES))
        Me.grafico_ventas = New ZedGraph.ZedGraphControl()
        Me.lcant7 = New System.Windows.Forms.Label()
        Me.lcant15 = New System.Windows.Forms.Label()
        Me.lcant30 = New System.Windows.Forms.Label()
        Me.ltitulo = New System.Windows.Forms.Label()
        Me.lmejorprecio = New System.Windows.Forms.Label()
        Me.lultimacompra = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lpeorprecio = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grafico_ventas
        '
        Me.grafico_ventas.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.grafico_ventas.BackColor = System.Drawing.Color.White
        Me.grafico_ventas.EditButtons = System.Windows.Forms.MouseButtons.None
        Me.grafico_ventas.EditModifierKeys = System.Windows.Forms.Keys.None
        Me.grafico_ventas.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grafico_ventas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grafico_ventas.IsEnableHPan = False
        Me.grafico_ventas.IsEnableHZoom = False
        Me.grafico_ventas.IsEnableVPan = False
        Me.grafico_ventas.IsEnableVZoom = False
        Me.grafico_ventas.IsPrintFillPage = False
        Me.grafico_ventas.IsPrintKeepAspectRatio = False
        Me.grafico_ventas.IsPrintScaleAll = False
        Me.grafico_ventas.IsShowContextMenu = False
        Me.grafico_ventas.IsShowCopyMessage = False
        Me.grafico_ventas.LinkButtons = System.Windows.Forms.MouseButtons.None
        Me.grafico_ventas.LinkModifierKeys = System.Windows.Forms.Keys.None
        Me.grafico_ventas.Location = New System.Drawing.Point(6, 173)
        Me.grafico_ventas.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grafico_ventas.Name = "grafico_ventas"
        Me.grafico_ventas.ScrollGrace = 0.0R
        Me.grafico_ventas.ScrollMaxX = 0.0R
        Me.grafico_ventas.ScrollMaxY = 0.0R
        Me.grafico_ventas.ScrollMaxY2 = 0.0R
        Me.grafico_ventas.ScrollMinX = 0.0R
        Me.grafico_ventas.ScrollMinY = 0.0R
        Me.grafico_ventas.ScrollMinY2 = 0.0R
        Me.grafico_ventas.Size = New System.Drawing.Size(685, 241)
        Me.grafico_ventas.TabIndex = 70
        Me.grafico_ventas.ZoomButtons = System.Windows.Forms.MouseButtons.None
        '
        'lcant7
        '
        Me.lcant7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcant7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lcant7.Location = New System.Drawing.Point(12, 92)
        Me.lcant7.Name = "lcant7"
        Me.lcant7.Size = New System.Drawing.Size(299, 16)
        Me.lcant7.TabIndex = 71
        Me.lcant7.Text = "Cantidad Vendida 7 dias: "
        Me.lcant7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lcant15
        '
        Me.lcant15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcant15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lcant15.Location = New System.Drawing.Point(12, 118)
        Me.lcant15.Name = "lcant15"
        Me.lcant15.Size = New System.Drawing.Size(299, 16)
        Me.lcant15.TabIndex = 72
        Me.lcant15.Text = "Cantidad Vendida 7 dias: "
        Me.lcant15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lcant30
        '
        Me.lcant30.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lcant30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lcant30.Location = New System.Drawing.Point(12, 144)
        Me.lcant30.Name = "lcant30"
        Me.lcant30.Size = New System.Drawing.Size(299, 16)
        Me.lcant30.TabIndex = 73
        Me.lcant30.Text = "Cantidad Vendida 7 dias: "
        Me.lcant30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ltitulo
        '
        Me.ltitulo.AutoSize = True
        Me.ltitulo.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ltitulo.ForeColor = System.Drawing.Color.Maroon
        Me.ltitulo.Location = New System.Drawing.Point(11, 58)
        Me.ltitulo.Name = "ltitulo"
        Me.ltitulo.Size = New System.Drawing.Size(357, 22)
        Me.ltitulo.TabIndex = 74
        Me.ltitulo.Text = "P R O D U C T O    D E S C R I P C I O N"
        '
        'lmejorprecio
        '
        Me.lmejorprecio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lmejorprecio.ForeColor = System.Drawing.Color.Maroon
        Me.lmejorprecio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lmejorprecio.Location = New System.Drawing.Point(292, 93)
        Me.lmejorprecio.Name = "lmejorprecio"
        Me.lmejorprecio.Size = New System.Drawing.Size(374, 16)
        Me.lmejorprecio.TabIndex = 75
        Me.lmejorprecio.Text = "Mejor Precio"
        Me.lmejorprecio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lultimacompra
        '
        Me.lultimacompra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lultimacompra.ForeColor = System.Drawing.Color.Navy
        Me.lultimacompra.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lultimacompra.Location = New System.Drawing.Point(292, 144)
        Me.lultimacompra.Name = "lultimacompra"
        Me.lultimacompra.Size = New System.Drawing.Size(389, 16)
        Me.lultimacompra.TabIndex = 76
        Me.lultimacompra.Text = "Ultima Compra"
        Me.lultimacompra.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.LanteVia.My.Resources.Resources.baner_resumen1
        Me.PictureBox1.Location = New System.Drawing.Point(-26, -6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(862, 51)
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        '
        'lpeorprecio
        '
        Me.lpeorprecio.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lpeorprecio.ForeColor = System.Drawing.Color.Black
        Me.lpeorprecio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lpeorprecio.Location = New System.Drawing.Point(292, 119)
        Me.lpeorprecio.Name = "lpeorprecio"
        Me.lpeorprecio.Size = New System.Drawing.Size(389, 16)
        Me.lpeorprecio.TabIndex = 78
        Me.lpeorprecio.Text = "Peor Precio"
        Me.lpeorprecio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Productos_RES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 420)
        Me.Controls.Add(Me.lpeorprecio)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lultimacompra)
        Me.Controls.Add(Me.lmejorprecio)
        Me.Controls.Add(Me.ltitulo)
        Me.Controls.Add(Me.lcant30)
        Me.Controls.Add(Me.lcant15)
        Me.Controls.Add(Me.lcant7)
        Me.Controls.Add(Me.grafico_ventas)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Productos_RES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RESUMEN DE PRODUCTO"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grafico_ventas As ZedGraph.ZedGraphControl
    Friend WithEvents lcant7 As System.Windows.Forms.Label
    Friend WithEvents lcant15 As System.Windows.Forms.Label
    Friend WithEvents lcant30 As System.Windows.Forms.Label
    Friend WithEvents ltitulo As System.Windows.Forms.Label
    Friend WithEvents lmejorprecio As System.Windows.Forms.Label
    Friend WithEvents lultimacompra As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lpeorprecio As System.Windows.Forms.Label
End Class
