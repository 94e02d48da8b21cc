' Lets the user edit the B invoice layout one field at a time and save how many items a B invoice
' holds. Each field button writes a caption, a field key and "FacturaB" into Configuracion_PARAM
' and then opens it as a dialog. The export menu prints a test B invoice through
' Configuracion_IMPRESION. Guardar writes the item count to conf_sistema inside an ODBC
' transaction and then copies it into inicioCentral.sys_can_item_fb, which Load reads back into
' tcan.
Imports Microsoft.Data.Odbc
Public Class Configuracion_FactB

    ''' <summary>
    ''' The Handles clause wires this handler to bdia, whatever its name says. Like every field
    ''' button below, it sets lcampo, vcampo and vfactura before calling ShowDialog, so the dialog
    ''' already has them when it opens; ShowDialog blocks until that dialog is closed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bdia.Click
        Configuracion_PARAM.lcampo.Text = "Campo DIA"
        Configuracion_PARAM.vcampo = "Dia"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bmes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmes.Click
        Configuracion_PARAM.lcampo.Text = "Campo MES"
        Configuracion_PARAM.vcampo = "Mes"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub banio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles banio.Click
        Configuracion_PARAM.lcampo.Text = "Campo AÑO"
        Configuracion_PARAM.vcampo = "Anio"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bclie_dat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclie_dat.Click
        Configuracion_PARAM.lcampo.Text = "Datos del Cliente"
        Configuracion_PARAM.vcampo = "DatosCliente"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bclie_dir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclie_dir.Click
        Configuracion_PARAM.lcampo.Text = "Datos del Domicilio y Localidad"
        Configuracion_PARAM.vcampo = "DatosDomicilio"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bcuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcuit.Click
        Configuracion_PARAM.lcampo.Text = "Datos del Cuit"
        Configuracion_PARAM.vcampo = "DatosCuit"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Wired to bcantidad by its Handles clause. Button8, Button9 and Button10 below are likewise
    ''' wired to bdetalle, bunitario and bimporte.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcantidad.Click
        Configuracion_PARAM.lcampo.Text = "Datos de la Cantidad"
        Configuracion_PARAM.vcampo = "Cantidad"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bdetalle.Click
        Configuracion_PARAM.lcampo.Text = "Detalle del Producto"
        Configuracion_PARAM.vcampo = "Producto"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bunitario.Click
        Configuracion_PARAM.lcampo.Text = "Precio Unitario"
        Configuracion_PARAM.vcampo = "PUnitario"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bimporte.Click
        Configuracion_PARAM.lcampo.Text = "Importe"
        Configuracion_PARAM.vcampo = "Importe"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub btotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btotal.Click
        Configuracion_PARAM.lcampo.Text = "Total a Pagar"
        Configuracion_PARAM.vcampo = "Total"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub blocalidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blocalidad.Click
        Configuracion_PARAM.lcampo.Text = "Localidad"
        Configuracion_PARAM.vcampo = "Localidad"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bcondiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcondiva.Click
        Configuracion_PARAM.lcampo.Text = "Condicion IVA"
        Configuracion_PARAM.vcampo = "CondIVA"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    ''' <summary>
    ''' vcampo values in these handlers are keys that Configuracion_PARAM receives, not display
    ''' text. Only lcampo carries the visible caption, so changing a key affects more than what the
    ''' user sees.
    ''' </summary>
    Private Sub bCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCodigo.Click
        Configuracion_PARAM.lcampo.Text = "Codigo"
        Configuracion_PARAM.vcampo = "Codigo"
        Configuracion_PARAM.vfactura = "FacturaB"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        ' Prints a sample B invoice with the argument "Prueba". It uses nothing saved from this
        ' form.
        Call Configuracion_IMPRESION.ImprimirFacturaB_prueba("Prueba")
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        ' Dispose after Close releases the form's resources at once when the user leaves through
        ' the menu.
        Me.Close()
        Me.Dispose()
    End Sub


    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click

        ' Text that is not a whole number is rejected before any transaction is opened, so the
        ' database is not touched.
        Dim vcan As Integer
        If Integer.TryParse(tcan.Text, vcan) = False Then
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & _
                   "La cantidad de items por factura debe ser un numero", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        Dim cmd As New OdbcCommand

        cmd.Connection = CONN
        Dim miTransaction As OdbcTransaction
        ' CONN must already be open at this point, because the transaction is started on it
        ' directly and the command joins that transaction below.
        miTransaction = CONN.BeginTransaction

        Try
            cmd.Connection = CONN
            cmd.Transaction = miTransaction

            ' The UPDATE has no WHERE, so every row of conf_sistema gets the new count. ODBC binds
            ' "?" by position, so the name "@can" plays no part and the parameter order must match
            ' the placeholders.
            cmd.CommandText = "UPDATE conf_sistema SET sys_can_item_fb = ?  "
            cmd.Parameters.Add(New OdbcParameter("@can", CObj(vcan)))
            cmd.ExecuteNonQuery()
            ' Commit happens before the in-memory copy changes, so inicioCentral is updated only
            ' after the database write has succeeded. For example, tcan "12" gives vcan 12, and
            ' both the column and sys_can_item_fb become 12.
            miTransaction.Commit()

            inicioCentral.sys_can_item_fb = vcan
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, "ATENCION")
            ' The rollback sits in its own Try so that a failing rollback cannot raise a second
            ' error after the user has already seen the first message.
            Try
                miTransaction.Rollback()
            Catch
            End Try
        End Try
    End Sub

    Private Sub Configuracion_FactB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the count cached in inicioCentral, not a fresh read of conf_sistema, so
        ' menuGuardar must keep the cache in step with the table.
        tcan.Text = inicioCentral.sys_can_item_fb
    End Sub
End Class
