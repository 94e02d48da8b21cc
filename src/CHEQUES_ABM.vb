' A Windows Forms editor for a single cheque record in the cheques table, which refers to a bank
' in bancos through banco_id. RecuperoCheque fills the controls from the database. The save button
' then either inserts a new row or updates the loaded one inside an ODBC transaction, and the
' delete menu removes the current row. The fields vEdicion and unChequeID carry the record's
' identity between these steps. Both date pickers show a blank custom format to mean "no date",
' and saving turns that blank into SQL Null.
Imports Microsoft.Data.Odbc

Public Class CHEQUES_ABM
    ''' <summary>
    ''' Key of the cheque being edited. It is set by RecuperoCheque or by a successful insert, and
    ''' is used in the UPDATE and DELETE statements.
    ''' </summary>
    Public unChequeID As Double


    ''' <summary>
    ''' True once the form holds a row that exists in the database. Saving then issues an UPDATE
    ''' instead of an INSERT, and deleting is allowed.
    ''' </summary>
    Public vEdicion As Boolean = False

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        ' Clearing vEdicion makes the next save insert a new row, even though unChequeID still
        ' holds the previous key.
        vEdicion = False

        tnum.Text = ""
        tbco.Text = ""
        tdes.Text = ""
        timp.Text = "0"
        tobs.Text = ""
        cestado.Text = "Inicial"


        FormateoDatePicker()

    End Sub

    Private Sub timp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles timp.KeyPress
        ' Turns a typed dot into a comma, so the amount is entered with a comma as the decimal
        ' separator before Convertir reads it on save.
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    Private Sub FORMULARIO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' Enter moves focus to the next control by sending a simulated Tab, and Escape closes the
        ' form.
        If KeyAscii = 13 Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If

        If KeyAscii = 27 Then
            e.Handled = True
            Me.Close()

        End If
    End Sub


    ''' <summary>
    ''' Returns True only when a matching row was found and loaded. If no row matches, micarga keeps
    ''' its default False and the controls are left as they were.
    ''' </summary>
    Public Function RecuperoCheque(ByVal unNumero As Double) As Boolean
        Dim fc As OdbcCommand
        Dim fr As OdbcDataReader
        Dim sqlc As String
        Dim micarga As Boolean
        Dim textoCopia As String = ""


        sqlc = "SELECT * FROM cheques c INNER JOIN bancos b ON c.banco_id=b.id  where cheque_id = '" & unNumero & "' "


        fc = New OdbcCommand(sqlc, class_ConexionODBC.CONN)

        fr = fc.ExecuteReader()
        Try


        ' Only the first row is read, so at most one cheque is loaded.
        If fr.Read Then
            unChequeID = unNumero


            ' Convert.ToString turns a database null into an empty string, which CargoFechaEmision
            ' shows as a blank picker.
            CargoFechaEmision(Convert.ToString(fr.Item("fecha_emi")))

            CargoFechaCobro(Convert.ToString(fr.Item("fecha_cob")))

            tnum.Text = Convert.ToString(fr.Item("cheque_nro"))
            tbco.Text = Convert.ToString(fr.Item("descrip"))
            tdes.Text = Convert.ToString(fr.Item("cheque_dest"))
            timp.Text = Convert.ToString(fr.Item("cheque_imp"))
            tobs.Text = Convert.ToString(fr.Item("cheque_obs"))
            cestado.Text = Convert.ToString(fr.Item("estado"))


            ' A successful load switches the form to edit mode, so the next save updates this row.
            vEdicion = True
            micarga = True


        End If


        Finally
            ' Closing the reader in Finally frees the shared connection even if filling a control
            ' throws.
            fr.Close()
        End Try

        Return micarga

    End Function

    
    Private Sub FORMULARIO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LIBRERIAS.LlenoCombo_CHEQUE_ESTADO(cestado)
        LIBRERIAS.LlenoCombo_BANCOS(tbco)

        tbco.Text = ""


        FormateoDatePicker()

    End Sub

    Private Sub botonGUARDAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botonGUARDAR.Click
        Dim micomando As OdbcCommand
        Dim mitransaccion As OdbcTransaction
        Dim op_sql As String
        Dim op_id As Double = 0
        Dim op_tipo, op_desc As String
        Dim comi_sql, sfecemi, sfeccob As String
        Dim verr As String

        op_tipo = ""
        op_desc = ""

        micomando = New OdbcCommand

        sfeccob = ""
        sfecemi = ""

        If Len(tnum.Text) = 0 Then
            MsgBox("Ingrese un Numero de Cheque", MsgBoxStyle.Critical, vsistema_nombre)
            tnum.Focus()
            Exit Sub
        End If


        If LIBRERIAS.Existe_DatoEnCombo(tbco.Text, "bancos", "descrip") = False Then
            MsgBox("Verifique el Banco seleccionado", vbCritical, vsistema_nombre)
            tbco.Focus()
            Exit Sub
        End If

        ' A blank picker has Text " " and becomes the unquoted literal Null. Otherwise the date is
        ' quoted in yyyy-MM-dd form and placed straight into the SQL text.
        If tfecemi.Text <> " " And tfecemi.Text <> "" Then sfecemi = " '" & Format(tfecemi.Value, "yyyy-MM-dd") & "' " Else sfecemi = "Null"
        If tfeccob.Text <> " " And tfeccob.Text <> "" Then sfeccob = " '" & Format(tfeccob.Value, "yyyy-MM-dd") & "' " Else sfeccob = "Null"


        'Recupero los datos necesarios del banco que sea recibe
        op_id = LIBRERIAS.Recupero_BANCO_ID(tbco.Text)


        micomando.Connection = class_ConexionODBC.CONN

        mitransaccion = class_ConexionODBC.CONN.BeginTransaction

        Try
            micomando.Connection = class_ConexionODBC.CONN
            micomando.Transaction = mitransaccion

            ' Only the ? markers are bound to parameters. ODBC binds them by position, so the
            ' Parameters.Add calls below must keep the order nro, imp, dest, obs, estado used in
            ' both statements.
            If vEdicion Then
                comi_sql = "UPDATE cheques  set cheque_nro=? ,fecha_cob=" & sfeccob & ",fecha_emi=" & sfecemi & " , banco_id='" & op_id & "',cheque_imp=?,cheque_dest=?, cheque_obs =?,estado=?   WHERE cheque_id= '" & unChequeID & "'   "

                verr = "Modificacion de Cheque"

            Else

                comi_sql = "INSERT into cheques (cheque_nro,fecha_cob,fecha_emi,banco_id,cheque_imp,cheque_dest, cheque_obs, estado)  VALUES ( ?," & sfeccob & "," & sfecemi & ",'" & op_id & "',?,?,?, ?  ) "

                verr = "Alta de Cheque"

            End If

            op_desc = "Cheque Numero: " & tnum.Text & " | Banco: " & tbco.Text & " | Destinatario: " & tdes.Text & " | Importe: " & timp.Text & " | Estado: " & cestado.Text

            micomando.CommandText = comi_sql
            micomando.Parameters.Add(New OdbcParameter("@cheque_nro", tnum.Text))
            micomando.Parameters.Add(New OdbcParameter("@cheque_imp", Convertir(timp.Text)))
            micomando.Parameters.Add(New OdbcParameter("@cheque_dest", tdes.Text))
            micomando.Parameters.Add(New OdbcParameter("@cheque_obs", tobs.Text))
            micomando.Parameters.Add(New OdbcParameter("@estado", cestado.Text))
            micomando.ExecuteNonQuery()

            If Not vEdicion Then


                ' The new key is read inside the still-open transaction, before Commit. Setting
                ' vEdicion makes a second click update this row instead of inserting a duplicate.
                unChequeID = LIBRERIAS.LastInsertID(mitransaccion)

                vEdicion = True
            End If


            mitransaccion.Commit()


            ' The log entry is written only after Commit succeeds, so failed saves are not logged.
            class_ConexionODBC.CargoEventoLogQuery(verr, verr, comi_sql)

            MsgBox("Los datos del cheque fueron actualizados correctamente", MsgBoxStyle.Information, vsistema_nombre)


        Catch excepcio As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & excepcio.Message, MsgBoxStyle.Critical, "ATENCION")
            ' Rollback has its own Try so that an error while rolling back does not hide the error
            ' already reported.
            Try
                mitransaccion.Rollback()

            Catch

            End Try

        End Try


    End Sub


    'FECHAS
    Private Sub CargoFechaCobro(ByVal unValor As String)
        If unValor = "" Then
            tfeccob.Format = DateTimePickerFormat.Custom
            tfeccob.CustomFormat = " "
        Else
            ' The string is assigned to the DateTime Value through implicit conversion. Switching
            ' to Short format makes the date visible again.
            tfeccob.Value = unValor
            tfeccob.Format = DateTimePickerFormat.Short

        End If


    End Sub
    Private Sub CargoFechaEmision(ByVal unValor As String)
        If unValor = "" Then
            tfecemi.Format = DateTimePickerFormat.Custom
            tfecemi.CustomFormat = " "
        Else
            tfecemi.Value = unValor
            tfecemi.Format = DateTimePickerFormat.Short

        End If

    End Sub
    ''' <summary>
    ''' Puts both pickers into the blank state that the save code reads as Null.
    ''' </summary>
    Private Sub FormateoDatePicker()
        tfeccob.Format = DateTimePickerFormat.Custom
        tfeccob.CustomFormat = " "

        tfecemi.Format = DateTimePickerFormat.Custom
        tfecemi.CustomFormat = " "

    End Sub

    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        ' Only a saved or loaded cheque (vEdicion) can be deleted.
        If Not vEdicion Then Exit Sub
        If MessageBox.Show("Esta seguro que desea eliminar el cheque " & tnum.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        ' The delete runs directly on the connection, with no transaction.
        Dim micomando As New OdbcCommand("DELETE FROM cheques WHERE cheque_id = ? ", class_ConexionODBC.CONN)
        micomando.Parameters.Add(New OdbcParameter("@cheque_id", CStr(unChequeID)))
        micomando.ExecuteNonQuery()
        class_ConexionODBC.CargoEventoLog("Eliminacion de Cheque", "Cheque Numero: " & tnum.Text & " | Banco: " & tbco.Text & " | Importe: " & timp.Text)
        ' Reuses the New handler to clear the controls and reset vEdicion after the row is gone.
        menuNuevo_Click(sender, e)
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Picking any date brings the date back into view by leaving the blank custom format.
    ''' </summary>
    Private Sub tfeccob_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tfeccob.ValueChanged
        tfeccob.Format = DateTimePickerFormat.Short

    End Sub

    Private Sub tfecemi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tfecemi.KeyDown
        ' Delete only blanks the display and leaves Value unchanged. Because Text becomes " ", the
        ' save treats this date as Null.
        If e.KeyCode = Keys.Delete Then
            tfecemi.Format = DateTimePickerFormat.Custom
            tfecemi.CustomFormat = " "
        End If

    End Sub

    Private Sub tfeccob_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tfeccob.KeyDown
        If e.KeyCode = Keys.Delete Then
            tfeccob.Format = DateTimePickerFormat.Custom
            tfeccob.CustomFormat = " "
        End If
        
    End Sub

    Private Sub tfecemi_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tfecemi.ValueChanged
        
        tfecemi.Format = DateTimePickerFormat.Short
    End Sub
End Class
