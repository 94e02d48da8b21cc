' Form that records a new expense or edits an existing one. Enter moves the user from amount to
' expense type to description, and Enter in the description starts the save. The save checks the
' input, asks for password confirmation, then builds a parameterized INSERT or UPDATE depending on
' vGASTO_ID. It runs that statement in a transaction on the shared ODBC connection and reports the
' outcome through vGuardadoOK. Only after a commit does it write an audit log entry and close the
' form.
Imports Microsoft.Data.Odbc

Public Class Ventas_Carga_Gastos
    ''' <summary>
    ''' Zero selects an INSERT of a new expense, and any other value is the gasto_id that the UPDATE
    ''' targets. It is public so the caller can set it before showing the form.
    ''' </summary>
    Public vGASTO_ID As Double = 0
    ''' <summary>
    ''' Receives the user returned by the password dialog when confirmation succeeds.
    ''' </summary>
    Dim vautoriza As String
    ''' <summary>
    ''' Set by GuardoMovimientoCaja_SQL: True only when the statement was committed.
    ''' </summary>
    Dim vGuardadoOK As Boolean

    ''' <summary>
    ''' Escape closes the form, and setting Handled stops further processing of the key.
    ''' </summary>
    Private Sub CARGA_GASTOS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub Ventas_forma_pago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LlenoCombo_GASTOS_DETALLE(cgas)
    End Sub

    Private Sub ProximoFoco()
        tgas_monto.Focus()
        tgas_monto.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter sends focus to the amount field through ProximoFoco, and Escape closes the form.
    ''' </summary>
    Private Sub CMOV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call ProximoFoco()
        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
            Exit Sub
        End If

    End Sub

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        Call GuardoMovimientoCaja()
    End Sub

    ''' <summary>
    ''' Shows the password dialog modally and disposes it on both paths. On failure it returns False
    ''' with an error message, and on success it stores the confirmed user in vautoriza.
    ''' </summary>
    Private Function ValidoAntesGuardar() As Boolean

        Dim voPass As New Password_CONF
        voPass.ShowDialog()
        If Not voPass.ConfirmacionCorrecta Then
            voPass.Dispose()
            ValidoAntesGuardar = False
            MessageBox.Show("La clave ingresada es incorrecta, Ud. no posee permisos", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            vautoriza = voPass.RecuperoUsuario
            voPass.Dispose()
            ValidoAntesGuardar = True
        End If
    End Function

    Private Sub GuardoMovimientoCaja()

        Dim i As Integer
        Dim sSQL_Movi As String = ""
        Dim sSQL_Evento As String = ""
        Dim sTituloEvento As String = ""
        Dim vParametros As New List(Of String)

        i = 0


        ' *******************************************************************************************************
        ' VALIDO QUE LA ENTRADA DE DATOS SEA CORRECTA
        ' *******************************************************************************************************
        If tgas_det.Text = "" Or (Not IsNumeric(tgas_monto.Text)) Then
            MessageBox.Show("Ingrese un monto y una descripcion válida.", vsistema_nombre, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            ' The typed combo text must match an existing descrip in gastos_det. This check runs
            ' before the password prompt, so invalid input never asks for credentials.
            If Existe_DatoEnCombo(cgas.Text, "gastos_det", "descrip") = False Then
                MsgBox("Verifique el tipo de gasto seleccionado", MsgBoxStyle.Critical, "ATENCION")
                cgas.Focus()
                Exit Sub
            End If
        End If

        ' Confirmation comes after validation and before any SQL is built, so cancelling leaves
        ' nothing to undo.
        If ValidoAntesGuardar() = False Then Exit Sub

        ' *******************************************************************************************************
        ' NUEVO GASTO
        ' *******************************************************************************************************
        Dim vGastoDetID As Integer = Recupero_GASTO_DET_ID(cgas.Text)

        If vGASTO_ID = 0 Then

            ' The ? placeholders are bound by position, so vParametros must be filled in exactly
            ' this order. The caja column is always written as the literal 'NO'.
            sSQL_Movi = "INSERT INTO gastos(gasto_descrip, gasto_monto,caja,usuario, gasto_det_id, negocio)" & _
                        " VALUES ( ?, ?,'NO', ?, ?, ?) "
            vParametros.Add(tgas_det.Text)
            vParametros.Add(Convertir(tgas_monto.Text))
            vParametros.Add(vclass_login.NombreUsuario)
            vParametros.Add(CStr(vGastoDetID))
            vParametros.Add(inicioCentral.sys_negocio)

            ' The audit text uses the amount exactly as typed, not the value passed through
            ' Convertir.
            sSQL_Evento = "Nuevo Gasto $ " & tgas_monto.Text & "  |  Descipcion: " & tgas_det.Text & "  |  Tipo Gasto: " & cgas.Text

            sTituloEvento = "Alta de Gasto"

        Else

            ' The parameter order is description, amount, detail id, the current user into
            ' gasto_modifi, and last the id for the WHERE clause.
            sSQL_Movi = "UPDATE gastos SET gasto_descrip= ? , gasto_monto= ?" & _
                        ", gasto_det_id= ?, gasto_modifi= ? where gasto_id= ?"
            vParametros.Add(tgas_det.Text)
            vParametros.Add(Convertir(tgas_monto.Text))
            vParametros.Add(CStr(vGastoDetID))
            vParametros.Add(vclass_login.NombreUsuario)
            vParametros.Add(CStr(vGASTO_ID))

            sSQL_Evento = "Modificacion Gasto: $ " & tgas_monto.Text & "  |  Descipcion: " & tgas_det.Text & "  |  Tipo Gasto: " & cgas.Text

            sTituloEvento = "Modificacion de Gasto"

        End If

        ' Errors are shown and rolled back inside; the log entry and close below run only when
        ' the save committed.
        Call GuardoMovimientoCaja_SQL(sSQL_Movi, vParametros)
        If Not vGuardadoOK Then Exit Sub

        ' *******************************************************************************************************
        ' GRABO EL EVENTO PARA IMPACTAR LA AUDIOTRIA DEL SISTEMA
        ' *******************************************************************************************************
        Call class_ConexionODBC.CargoEventoLog(sTituloEvento, sSQL_Evento)

        ' Dispose follows Close, so the form instance cannot be shown again.
        Me.Close()
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' Each string becomes an unnamed OdbcParameter in list order, because ODBC matches ? markers
    ''' by position. Commit sets vGuardadoOK, and any exception shows the message and attempts a
    ''' rollback.
    ''' </summary>
    Private Sub GuardoMovimientoCaja_SQL(ByVal unSQL As String, ByVal unosParametros As List(Of String))
        Dim oCommand As New OdbcCommand
        Dim oTrans As OdbcTransaction
        oCommand.Connection = class_ConexionODBC.CONN
        oTrans = class_ConexionODBC.CONN.BeginTransaction()
        ' The flag is reset so that a failure at any later step leaves it False for the caller.
        vGuardadoOK = False

        Try

            With oCommand
                .Connection = class_ConexionODBC.CONN
                .Transaction = oTrans
                .CommandText = unSQL
                For Each vValor As String In unosParametros
                    ' A Nothing entry is bound as an empty string rather than a null parameter
                    ' value.
                    .Parameters.Add(New OdbcParameter("", If(vValor, "")))
                Next
                .ExecuteNonQuery()
            End With

            oTrans.Commit()
            vGuardadoOK = True
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            ' The nested Try keeps a failing rollback from hiding the error that was already
            ' shown.
            Try
                oTrans.Rollback()
            Catch

            End Try

        Finally
            oTrans.Dispose()
            oCommand.Dispose()
        End Try

    End Sub

    Private Sub tgas_det_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgas_det.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call GuardoMovimientoCaja()
        End If
    End Sub

    ''' <summary>
    ''' A typed period is turned into a comma, so the amount uses a comma as decimal separator, and
    ''' Enter moves on to the expense type.
    ''' </summary>
    Private Sub tgas_monto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tgas_monto.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            cgas.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the description field, whose own Enter handler triggers the save.
    ''' </summary>
    Private Sub cgas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cgas.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            tgas_det.Focus()
        End If
    End Sub
End Class
