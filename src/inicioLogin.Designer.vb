<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inicioLogin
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tusuario = New System.Windows.Forms.TextBox
        Me.tclave = New System.Windows.Forms.TextBox
        Me.baceptar = New System.Windows.Forms.Button
        Me.bcancelar = New System.Windows.Forms.Button
        Me.bconexion = New System.Windows.Forms.Button
        Me.lversion = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.SCC_Login
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(360, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Usuario:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Clave:"
        '
        'tusuario
        '
        Me.tusuario.Location = New System.Drawing.Point(120, 96)
        Me.tusuario.Name = "tusuario"
        Me.tusuario.Size = New System.Drawing.Size(220, 22)
        Me.tusuario.TabIndex = 1
        '
        'tclave
        '
        Me.tclave.Location = New System.Drawing.Point(120, 126)
        Me.tclave.Name = "tclave"
        Me.tclave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tclave.Size = New System.Drawing.Size(220, 22)
        Me.tclave.TabIndex = 2
        '
        'baceptar
        '
        Me.baceptar.Location = New System.Drawing.Point(120, 164)
        Me.baceptar.Name = "baceptar"
        Me.baceptar.Size = New System.Drawing.Size(105, 28)
        Me.baceptar.TabIndex = 3
        Me.baceptar.Text = "Aceptar"
        '
        'bcancelar
        '
        Me.bcancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bcancelar.Location = New System.Drawing.Point(235, 164)
        Me.bcancelar.Name = "bcancelar"
        Me.bcancelar.Size = New System.Drawing.Size(105, 28)
        Me.bcancelar.TabIndex = 4
        Me.bcancelar.Text = "Cancelar"
        '
        'bconexion
        '
        Me.bconexion.Location = New System.Drawing.Point(12, 210)
        Me.bconexion.Name = "bconexion"
        Me.bconexion.Size = New System.Drawing.Size(150, 26)
        Me.bconexion.TabIndex = 5
        Me.bconexion.Text = "Conexión..."
        '
        'lversion
        '
        Me.lversion.Location = New System.Drawing.Point(172, 215)
        Me.lversion.Name = "lversion"
        Me.lversion.Size = New System.Drawing.Size(200, 16)
        Me.lversion.TabIndex = 6
        Me.lversion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'inicioLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bcancelar
        Me.ClientSize = New System.Drawing.Size(384, 248)
        Me.Controls.Add(Me.lversion)
        Me.Controls.Add(Me.bconexion)
        Me.Controls.Add(Me.bcancelar)
        Me.Controls.Add(Me.baceptar)
        Me.Controls.Add(Me.tclave)
        Me.Controls.Add(Me.tusuario)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "inicioLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inicio de Sesión"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tusuario As System.Windows.Forms.TextBox
    Friend WithEvents tclave As System.Windows.Forms.TextBox
    Friend WithEvents baceptar As System.Windows.Forms.Button
    Friend WithEvents bcancelar As System.Windows.Forms.Button
    Friend WithEvents bconexion As System.Windows.Forms.Button
    Friend WithEvents lversion As System.Windows.Forms.Label
End Class
