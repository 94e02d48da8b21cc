''' <summary>
''' Parametrizar Impresion de Factura A
''' </summary>
Public Class Configuracion_FactA

    ''' <summary>
    ''' Each button handler follows the same pattern: fill in the caption and the two fields on the
    ''' shared Configuracion_PARAM dialog, then open it modally. The three assignments must come
    ''' before ShowDialog so the dialog reads this field's values when it loads. This handler serves
    ''' the bdia button.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bdia.Click
        Configuracion_PARAM.lcampo.Text = "Campo DIA"
        Configuracion_PARAM.vcampo = "Dia"
        ' vfactura is always "FacturaA" on this form, so every field edited from here is tagged to
        ' invoice type A, whatever vcampo names.
        Configuracion_PARAM.vfactura = "FacturaA"
        ' ShowDialog blocks until the dialog closes. Because the same default instance is reused,
        ' vcampo and vfactura keep their last values until the next button overwrites them.
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub bmes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bmes.Click
        Configuracion_PARAM.lcampo.Text = "Campo MES"
        Configuracion_PARAM.vcampo = "Mes"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub banio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles banio.Click
        Configuracion_PARAM.lcampo.Text = "Campo AÑO"
        Configuracion_PARAM.vcampo = "Anio"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub bclie_dat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclie_dat.Click
        Configuracion_PARAM.lcampo.Text = "Datos del Cliente"
        Configuracion_PARAM.vcampo = "DatosCliente"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub bclie_dir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bclie_dir.Click
        Configuracion_PARAM.lcampo.Text = "Datos del Domicilio y Localidad"
        Configuracion_PARAM.vcampo = "DatosDomicilio"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub bcuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcuit.Click
        Configuracion_PARAM.lcampo.Text = "Datos del Cuit"
        Configuracion_PARAM.vcampo = "DatosCuit"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    ''' <summary>
    ''' Same pattern as the other buttons. The method name differs from the button it handles
    ''' (bcantidad), so the Handles clause, not the name, decides which click runs it.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcantidad.Click
        Configuracion_PARAM.lcampo.Text = "Datos de la Cantidad"
        Configuracion_PARAM.vcampo = "Cantidad"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bdetalle.Click
        Configuracion_PARAM.lcampo.Text = "Detalle del Producto"
        Configuracion_PARAM.vcampo = "Producto"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bunitario.Click
        Configuracion_PARAM.lcampo.Text = "Precio Unitario"
        Configuracion_PARAM.vcampo = "PUnitario"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bimporte.Click
        Configuracion_PARAM.lcampo.Text = "Importe"
        Configuracion_PARAM.vcampo = "Importe"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub btotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btotal.Click
        Configuracion_PARAM.lcampo.Text = "Total a Pagar"
        Configuracion_PARAM.vcampo = "Total"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()

    End Sub

    Private Sub bsubtotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bsubtotal.Click
        Configuracion_PARAM.lcampo.Text = "SubTotal a Pagar"
        Configuracion_PARAM.vcampo = "SubTotal"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub biva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles biva.Click
        Configuracion_PARAM.lcampo.Text = "Total IVA"
        Configuracion_PARAM.vcampo = "TotalIVA"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub blocalidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blocalidad.Click
        Configuracion_PARAM.lcampo.Text = "Localidad"
        Configuracion_PARAM.vcampo = "Localidad"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bcondiva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcondiva.Click
        Configuracion_PARAM.lcampo.Text = "Condicion IVA"
        Configuracion_PARAM.vcampo = "CondIVA"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub bCodigo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCodigo.Click
        Configuracion_PARAM.lcampo.Text = "Codigo"
        Configuracion_PARAM.vcampo = "Codigo"
        Configuracion_PARAM.vfactura = "FacturaA"
        Configuracion_PARAM.ShowDialog()
    End Sub

    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click

        ' Runs a test print of invoice A with the literal "Prueba", so the field positions set
        ' here can be checked on paper before real use.
        Call Configuracion_IMPRESION.ImprimirFacturaA_prueba("Prueba")

    End Sub

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click

        ' The check runs before any transaction is opened, so text that is not a whole number never
        ' reaches the database.
        Dim vcan As Integer
        ' Example: "25" passes and sets vcan to 25, while "abc" or "2.5" fail and the handler
        ' exits with nothing written.
        If Not Integer.TryParse(tcan.Text, vcan) Then
            ' Style 16 + 0 shows a critical icon with only an OK button.
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & "La cantidad de items por factura debe ser un numero", 16 + 0, vsistema_nombre)
            Exit Sub
        End If

        Dim cmd_PARAM As New System.Data.Odbc.OdbcCommand
        ' The command and the transaction both use the shared class_ConexionODBC.CONN.
        ' BeginTransaction needs that connection to be already open.
        cmd_PARAM.Connection = class_ConexionODBC.CONN

        Dim odbctran_param As System.Data.Odbc.OdbcTransaction
        odbctran_param = class_ConexionODBC.CONN.BeginTransaction()

        Try

            With cmd_PARAM
                .Connection = class_ConexionODBC.CONN
                .Transaction = odbctran_param

                ' ODBC binds "?" placeholders by position, not by name, so the "@sys_can_item_fa"
                ' name is a label and the order of Parameters.Add is what matters. The UPDATE has
                ' no WHERE clause, so it sets the column on every row of conf_sistema.
                .CommandText = "UPDATE conf_sistema SET sys_can_item_fa = ?  "
                .Parameters.Add(New System.Data.Odbc.OdbcParameter("@sys_can_item_fa", tcan.Text))
                .ExecuteNonQuery()
            End With

            ' The commit comes before the in-memory copy is updated. If the database write fails,
            ' inicioCentral.sys_can_item_fa keeps its old value and stays in step with what is
            ' stored.
            odbctran_param.Commit()

            ' tcan.Text already passed Integer.TryParse, so CInt produces the same number held in
            ' vcan. For example, "25" becomes 25.
            inicioCentral.sys_can_item_fa = CInt(tcan.Text)

        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, 16 + 0, "ATENCION")

            Try
                ' The rollback sits in its own Try with an empty Catch. If the error was raised
                ' after Commit, for example on the CInt line, rolling back a finished transaction
                ' would throw a second exception; this way it is dropped and the user sees only
                ' the first message.
                odbctran_param.Rollback()
            Catch
            End Try
        End Try
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        ' Close ends the form, and Dispose then frees its controls. The next reference to the
        ' default instance gets a fresh form, and its Load reloads tcan.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Configuracion_FactA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The box is filled from the in-memory value, not from the database. That is the same
        ' value menuGuardar updates after a successful commit, so reopening the form shows the
        ' last saved count.
        tcan.Text = CStr(inicioCentral.sys_can_item_fa)
    End Sub
End Class
