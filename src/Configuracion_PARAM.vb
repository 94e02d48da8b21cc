''' <summary>
''' Edits one row of conf_facturas, keyed by the pair vfactura and vcampo, that holds the left and
''' top margins, font size and bold flag for a field printed on a preprinted invoice. On load the
''' form reads that row into its controls, or shows defaults when none exists. Saving either inserts
''' or updates the row, and deleting asks for confirmation first. Each write is logged through
''' class_ConexionODBC and then the form closes. The caller must set vfactura and vcampo before the
''' form loads, because every query filters on them.
''' </summary>
Public Class Configuracion_PARAM
    Public vcampo As String
    Public vfactura As String

    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        Dim vin, cad As String
        Dim odb_cmd As System.Data.Odbc.OdbcCommand
        ' The pair's existence picks the statement: an INSERT when Existe_Campo_Factura returns
        ' False, an UPDATE otherwise.
        If Existe_Campo_Factura(vcampo, vfactura) = False Then
            vin = "INSERT INTO conf_facturas (factura,campo,margen_izq,margen_sup,tamanio_tipog,negrita) VALUES (?,?,?,?,?,? )"
            odb_cmd = New System.Data.Odbc.OdbcCommand(vin, class_ConexionODBC.CONN)
            ' ODBC binds "?" markers by position, not by name, so parameters must be added in the
            ' same order as the markers in the SQL.
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("factura", CObj(vfactura)))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("campo", CObj(vcampo)))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("margen_izq", CObj(Convertir(tmar_izq.Text))))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("margen_sup", CObj(Convertir(tmar_sup.Text))))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("tamanio_tipog", CObj(Convertir(ttam.Text))))
            ' The bold flag is stored as the Boolean's string form ("True" or "False"), which
            ' recupero_Configuracion reads back with Convert.ToBoolean.
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("negrita", CObj(CStr(tneg.Checked))))
            cad = "Alta de " & vfactura & ": " & vcampo
        Else
            ' Unlike the INSERT, the four values come first here and the key pair comes last,
            ' matching the order of the markers in SET and WHERE.
            vin = "UPDATE conf_facturas SET margen_izq=?,margen_sup=?,tamanio_tipog=?,negrita= ? WHERE factura=? AND campo =?"
            odb_cmd = New System.Data.Odbc.OdbcCommand(vin, class_ConexionODBC.CONN)
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("margen_izq", CObj(Convertir(tmar_izq.Text))))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("margen_sup", CObj(Convertir(tmar_sup.Text))))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("tamanio_tipog", CObj(Convertir(ttam.Text))))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("negrita", CObj(CStr(tneg.Checked))))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("factura", CObj(vfactura)))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("campo", CObj(vcampo)))
            cad = "Modificacion de " & vfactura & ": " & vcampo
        End If
        ' The log entry and the close happen only if this statement does not throw.
        odb_cmd.ExecuteNonQuery()
        class_ConexionODBC.CargoEventoLog("Campos de Factura", cad)
        Me.Close()
    End Sub

    Private Sub Configuracion_PARAM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Enter is swallowed and replaced by a TAB keystroke, so it moves focus to the next
        ' control instead of submitting.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
        ' Escape closes the form without saving.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Sub recupero_Configuracion()

        Dim odb_cmd As System.Data.Odbc.OdbcCommand
        Dim odb_dr As System.Data.Odbc.OdbcDataReader
        Dim vin As String
        vin = "SELECT * from conf_facturas WHERE factura=? and campo=? "
        odb_cmd = New System.Data.Odbc.OdbcCommand(vin, class_ConexionODBC.CONN)
        odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("factura", CObj(vfactura)))
        odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("campo", CObj(vcampo)))
        odb_dr = odb_cmd.ExecuteReader
        ' Only the first matching row is used.
        If odb_dr.Read = True Then
            tmar_izq.Text = Convert.ToString(odb_dr("margen_izq"))
            tmar_sup.Text = Convert.ToString(odb_dr("margen_sup"))
            ttam.Text = Convert.ToString(odb_dr("tamanio_tipog"))
            tneg.Checked = Convert.ToBoolean(odb_dr("negrita"))
        Else
            ' With no stored row, the defaults are zero margins, size 12 and not bold. A later
            ' save inserts these unless they are edited.
            tmar_izq.Text = "0"
            tmar_sup.Text = "0"
            ttam.Text = "12"
            tneg.Checked = False
        End If
        ' The reader must be closed before another command runs on the same shared connection.
        odb_dr.Close()
    End Sub

    Private Sub Configuracion_PARAM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        recupero_Configuracion()
    End Sub

    Private Sub tmar_izq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tmar_izq.KeyPress
        ' A typed dot becomes a comma, so entering 2.5 shows as 2,5 in the box that Convertir
        ' later parses.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tmar_SUP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tmar_sup.KeyPress
        ' Same dot-to-comma swap for the top margin.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub ttam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ttam.KeyPress
        ' Same swap for the font size.
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
    End Sub

    Private Sub MenuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEliminar.Click
        Dim resp As VariantType
        ' Button2 makes No the default, so pressing Enter on the dialog does not delete.
        resp = MessageBox.Show("Esta seguro que desea eliminar el campo actual de la factura preimpresa?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        ' DialogResult.Yes and vbYes share the value 6, so the comparison matches a Yes click.
        If resp = vbYes Then
            Dim vin, cad As String
            vin = "DELETE FROM  conf_facturas  WHERE factura=? AND campo =?"
            ' The log text is built from the key pair before the row is removed.
            cad = "Eliminacion de " & vfactura & ": " & vcampo
            Dim odb_cmd As New System.Data.Odbc.OdbcCommand(vin, class_ConexionODBC.CONN)
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("factura", CObj(vfactura)))
            odb_cmd.Parameters.Add(New System.Data.Odbc.OdbcParameter("campo", CObj(vcampo)))
            odb_cmd.ExecuteNonQuery()
            class_ConexionODBC.CargoEventoLog("Campos de Factura", cad)
            Me.Close()
        End If

    End Sub
End Class
