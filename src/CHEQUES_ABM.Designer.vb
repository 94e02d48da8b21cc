<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CHEQUES_ABM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CHEQUES_ABM))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.menuNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.botonGUARDAR = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuEliminar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuSalir = New System.Windows.Forms.ToolStripButton()
        Me.lcaja = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tobs = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cestado = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tfeccob = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tdes = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tfecemi = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tnum = New System.Windows.Forms.TextBox()
        Me.tbco = New System.Windows.Forms.ComboBox()
        Me.timp = New LanteVia.NumericTextBox()
        Me.ltitulo = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AccessibleDescription = Nothing
        Me.ToolStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.BackgroundImage = Nothing
        Me.ToolStrip1.Font = Nothing
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuNuevo, Me.ToolStripSeparator3, Me.botonGUARDAR, Me.ToolStripSeparator2, Me.menuEliminar, Me.ToolStripSeparator7, Me.menuSalir})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'menuNuevo
        '
        Me.menuNuevo.AccessibleDescription = Nothing
        Me.menuNuevo.AccessibleName = Nothing
        resources.ApplyResources(Me.menuNuevo, "menuNuevo")
        Me.menuNuevo.BackgroundImage = Nothing
        Me.menuNuevo.Image = My.Resources.Resources.nuevo
        Me.menuNuevo.Name = "menuNuevo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AccessibleDescription = Nothing
        Me.ToolStripSeparator3.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'botonGUARDAR
        '
        Me.botonGUARDAR.AccessibleDescription = Nothing
        Me.botonGUARDAR.AccessibleName = Nothing
        resources.ApplyResources(Me.botonGUARDAR, "botonGUARDAR")
        Me.botonGUARDAR.BackgroundImage = Nothing
        Me.botonGUARDAR.Image = My.Resources.Resources.disk_blue
        Me.botonGUARDAR.Name = "botonGUARDAR"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AccessibleDescription = Nothing
        Me.ToolStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'menuEliminar
        '
        Me.menuEliminar.AccessibleDescription = Nothing
        Me.menuEliminar.AccessibleName = Nothing
        resources.ApplyResources(Me.menuEliminar, "menuEliminar")
        Me.menuEliminar.BackgroundImage = Nothing
        Me.menuEliminar.Image = My.Resources.Resources.delete2
        Me.menuEliminar.Name = "menuEliminar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.AccessibleDescription = Nothing
        Me.ToolStripSeparator7.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        '
        'menuSalir
        '
        Me.menuSalir.AccessibleDescription = Nothing
        Me.menuSalir.AccessibleName = Nothing
        resources.ApplyResources(Me.menuSalir, "menuSalir")
        Me.menuSalir.BackgroundImage = Nothing
        Me.menuSalir.Image = My.Resources.Resources.isalir
        Me.menuSalir.Name = "menuSalir"
        '
        'lcaja
        '
        Me.lcaja.AccessibleDescription = Nothing
        Me.lcaja.AccessibleName = Nothing
        resources.ApplyResources(Me.lcaja, "lcaja")
        Me.lcaja.Name = "lcaja"
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.tobs)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cestado)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.tfeccob)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tdes)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.tfecemi)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tnum)
        Me.GroupBox2.Controls.Add(Me.tbco)
        Me.GroupBox2.Controls.Add(Me.timp)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.AccessibleDescription = Nothing
        Me.Label5.AccessibleName = Nothing
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'tobs
        '
        Me.tobs.AccessibleDescription = Nothing
        Me.tobs.AccessibleName = Nothing
        resources.ApplyResources(Me.tobs, "tobs")
        Me.tobs.BackgroundImage = Nothing
        Me.tobs.Name = "tobs"
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cestado
        '
        Me.cestado.AccessibleDescription = Nothing
        Me.cestado.AccessibleName = Nothing
        resources.ApplyResources(Me.cestado, "cestado")
        Me.cestado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cestado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cestado.BackgroundImage = Nothing
        Me.cestado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cestado.FormattingEnabled = True
        Me.cestado.Name = "cestado"
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'tfeccob
        '
        Me.tfeccob.AccessibleDescription = Nothing
        Me.tfeccob.AccessibleName = Nothing
        resources.ApplyResources(Me.tfeccob, "tfeccob")
        Me.tfeccob.BackgroundImage = Nothing
        Me.tfeccob.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tfeccob.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.tfeccob.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.tfeccob.Name = "tfeccob"
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'tdes
        '
        Me.tdes.AccessibleDescription = Nothing
        Me.tdes.AccessibleName = Nothing
        resources.ApplyResources(Me.tdes, "tdes")
        Me.tdes.BackColor = System.Drawing.Color.White
        Me.tdes.BackgroundImage = Nothing
        Me.tdes.Name = "tdes"
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label12
        '
        Me.Label12.AccessibleDescription = Nothing
        Me.Label12.AccessibleName = Nothing
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.AccessibleDescription = Nothing
        Me.Label13.AccessibleName = Nothing
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'tfecemi
        '
        Me.tfecemi.AccessibleDescription = Nothing
        Me.tfecemi.AccessibleName = Nothing
        resources.ApplyResources(Me.tfecemi, "tfecemi")
        Me.tfecemi.BackgroundImage = Nothing
        Me.tfecemi.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tfecemi.MaxDate = New Date(2050, 12, 31, 0, 0, 0, 0)
        Me.tfecemi.MinDate = New Date(2010, 1, 1, 0, 0, 0, 0)
        Me.tfecemi.Name = "tfecemi"
        '
        'Label9
        '
        Me.Label9.AccessibleDescription = Nothing
        Me.Label9.AccessibleName = Nothing
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'tnum
        '
        Me.tnum.AccessibleDescription = Nothing
        Me.tnum.AccessibleName = Nothing
        resources.ApplyResources(Me.tnum, "tnum")
        Me.tnum.BackColor = System.Drawing.Color.White
        Me.tnum.BackgroundImage = Nothing
        Me.tnum.Name = "tnum"
        '
        'tbco
        '
        Me.tbco.AccessibleDescription = Nothing
        Me.tbco.AccessibleName = Nothing
        resources.ApplyResources(Me.tbco, "tbco")
        Me.tbco.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.tbco.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tbco.BackgroundImage = Nothing
        Me.tbco.FormattingEnabled = True
        Me.tbco.Name = "tbco"
        '
        'timp
        '
        Me.timp.AccessibleDescription = Nothing
        Me.timp.AccessibleName = Nothing
        Me.timp.AllowSpace = False
        resources.ApplyResources(Me.timp, "timp")
        Me.timp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.timp.BackgroundImage = Nothing
        Me.timp.ForeColor = System.Drawing.Color.Black
        Me.timp.Name = "timp"
        '
        'ltitulo
        '
        Me.ltitulo.AccessibleDescription = Nothing
        Me.ltitulo.AccessibleName = Nothing
        Me.ltitulo.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        resources.ApplyResources(Me.ltitulo, "ltitulo")
        Me.ltitulo.Name = "ltitulo"
        '
        'CHEQUES_ABM
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ltitulo)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lcaja)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CHEQUES_ABM"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lcaja As System.Windows.Forms.Label
    Friend WithEvents botonGUARDAR As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tfeccob As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tdes As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tfecemi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tnum As System.Windows.Forms.TextBox
    Friend WithEvents tbco As System.Windows.Forms.ComboBox
    Friend WithEvents timp As LanteVia.NumericTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cestado As System.Windows.Forms.ComboBox
    Friend WithEvents ltitulo As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tobs As System.Windows.Forms.TextBox
    Friend WithEvents menuEliminar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuSalir As System.Windows.Forms.ToolStripButton
    Friend WithEvents menuNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
End Class
