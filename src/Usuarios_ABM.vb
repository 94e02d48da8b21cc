Imports Microsoft.Data.Odbc
Public Class Usuarios_ABM
    ''' <summary>
    ''' vedicion is True while the fields hold a row picked from the grid and False for a new
    ''' record; it picks UPDATE or INSERT on save, skips the duplicate-name rule on save, and is
    ''' required before a delete runs.
    ''' </summary>
    Dim vedicion As Boolean
    ''' <summary>
    ''' Table and column names carry their own surrounding spaces, so they can be joined straight
    ''' into SQL text without adding separators.
    ''' </summary>
    Dim vtabla As String = " usuarios "
    Dim vcampo_id As String = " usu_id "
    Dim vcampo_desc As String = " usu_nombre "
    Dim vtitulo As String = "Administracion de Usuarios"
    ''' <summary>
    ''' Because KeyPreview is set on load, the form sees each key before the focused control; Enter
    ''' is swallowed and sent on as Tab, so Enter moves to the next field.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview must be True for Form1_KeyPress to receive keys typed into child controls.
        Me.KeyPreview = True
        ActualizoGrilla()
        Me.Text = vtitulo
        ltitulo.Text = vtitulo
        vedicion = False
        ' The profile combo filled here is the one grilla_CellClick sets by description and
        ' validar requires to be non-empty.
        LIBRERIAS.LlenoCombo_Perfiles(cper)
    End Sub
    ''' <summary>
    ''' Reloads the grid, matching the search box text anywhere in either the login name or the full
    ''' name; an empty box gives the pattern "%%", which matches every non-null name.
    ''' </summary>
    Public Sub ActualizoGrilla()
        Dim sSQL As String = "SELECT " & vcampo_id & "," & vcampo_desc & ",usu_nomyap,usu_clave,usu_perfil,usu_dir,usu_tel,usu_activo " & _
        "from " & vtabla & " WHERE usu_nombre like ? " & _
        "or usu_nomyap like ?  "
        Dim cmd As OdbcCommand = New OdbcCommand(sSQL, class_ConexionODBC.CONN)
        ' ODBC binds the ? markers by position, so these two parameters must be added in the same
        ' order as the markers; their names are not used for matching.
        cmd.Parameters.Add(New OdbcParameter("@usu_nombre", "%" & tbus.Text & "%"))
        cmd.Parameters.Add(New OdbcParameter("@usu_nomyap", "%" & tbus.Text & "%"))
        ' The reader is opened before the Try, so the Finally only runs its Close once
        ' ExecuteReader has succeeded.
        Dim dr As OdbcDataReader = cmd.ExecuteReader
        'Actualizo la grilla 
        Try
            grilla.Rows.Clear()
            While dr.Read
                ' Values are added in SELECT order, so grid columns 0 to 7 are usu_id through
                ' usu_activo; the click handler, the export and the saves all rely on this order.
                grilla.Rows.Add(dr.GetString(0), dr.GetString(1), dr.GetString(2), dr.GetString(3), dr.GetString(4), dr.GetString(5), dr.GetString(6), dr.GetString(7))
            End While
            litems.Text = "Cantidad de Items en Seleccion: " & grilla.RowCount
        Finally
            dr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal: O'Brien becomes
    ''' O''Brien.
    ''' </summary>
    Private Function EscapoComillas(ByVal texto As String) As String
        Return Replace(texto, "'", "''")
    End Function
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Copies the clicked row into the edit fields and switches to edit mode; the login name is
    ''' locked, and the UPDATE and DELETE later find the row by the id placed in tcod.
    ''' </summary>
    Private Sub grilla_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellClick
        If grilla.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = grilla.CurrentRow.Index
        tcod.Text = grilla.Item(0, i).Value 'Id de usuario
        tusu.Text = grilla.Item(1, i).Value 'Codigo
        tdes.Text = grilla.Item(2, i).Value 'Apellido y Nombres
        tpas.Text = grilla.Item(3, i).Value 'Clave de acceso
        ' Column 4 holds the profile id, shown as its description here; on save Recupero_PERFIL_ID
        ' turns the description back into the id.
        cper.Text = LIBRERIAS.Recupero_PERFIL_DESC(grilla.Item(4, i).Value) 'Codigo de Perfil
        tdir.Text = grilla.Item(5, i).Value 'Direccion
        ttel.Text = grilla.Item(6, i).Value 'Telefono
        ' Any value other than "SI" leaves the active box unchecked.
        If grilla.Item(7, i).Value = "SI" Then
            chab.Checked = True
        Else
            chab.Checked = False
        End If
        tusu.Enabled = False
        vedicion = True
    End Sub
    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        inicializoCampos()
        tusu.Focus()
    End Sub
    Private Sub inicializoCampos()
        ' When no grid row is selected, SelectedRows(0) below has no item to read; On Error Resume
        ' Next lets the method end without an error in that case.
        On Error Resume Next
        tcod.Text = ""
        tdes.Text = ""
        tusu.Text = ""
        ttel.Text = ""
        tdir.Text = ""
        tpas.Text = ""
        ' New records start as active, and edit mode is turned off so the next save inserts.
        chab.Checked = True
        vedicion = False
        tusu.Enabled = True
        'Quito la seleccion
        grilla.SelectedRows(0).Selected = False
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, showing a message and focusing that
    ''' field; the result stays True only when every check passes.
    ''' </summary>
    Private Function validar() As Boolean
        validar = True
        If tusu.Text = "" Then
            MsgBox("El Campo Usuario no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tusu.Focus()
            Return False
        ElseIf tdes.Text = "" Then
            MsgBox("El Campo Nombre y Apellido no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tdes.Focus()
            Return False
        ElseIf tpas.Text = "" Then
            MsgBox("El Campo Clave no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            tpas.Focus()
            Return False
        ElseIf cper.Text = "" Then
            MsgBox("El Campo Perfil no puede ser vacio", MsgBoxStyle.Critical, "ATENCION")
            cper.Focus()
            Return False
        ElseIf LIBRERIAS.Existe_DatoEnTabla(tusu.Text, "usuarios", "usu_nombre") And Not vedicion Then
            MsgBox("El nombre de usuario seleccionado ya esta en uso.", MsgBoxStyle.Critical, "ATENCION")
            tusu.Focus()
            Return False
        End If
    End Function
    Private Sub menuGuardar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuGuardar.Click
        If validar() = False Then Exit Sub
        Dim SqlStr_graba As String
        ' "SI"/"NO" are the same values grilla_CellClick tests to set the check box.
        Dim vact As String = IIf(chab.Checked = True, "SI", "NO")
        Dim vcperfil As Integer = LIBRERIAS.Recupero_PERFIL_ID(Me.cper.Text)
        If vedicion = False Then
            ' usu_id is not supplied in the INSERT.
            SqlStr_graba = "INSERT INTO " & vtabla & "(" & vcampo_desc & ",usu_nomyap,usu_clave,usu_perfil,usu_dir,usu_tel,usu_activo ) VALUES ('" & EscapoComillas(tusu.Text) & "','" & EscapoComillas(tdes.Text) & "','" & EscapoComillas(tpas.Text) & "','" & vcperfil & "','" & EscapoComillas(tdir.Text) & "','" & EscapoComillas(ttel.Text) & "','" & vact & "' )"
        Else
            SqlStr_graba = "UPDATE " & vtabla & " SET " & vcampo_desc & "='" & EscapoComillas(tusu.Text) & "',usu_nomyap='" & EscapoComillas(tdes.Text) & "',usu_clave='" & EscapoComillas(tpas.Text) & "',usu_perfil='" & vcperfil & "',usu_dir='" & EscapoComillas(tdir.Text) & "',usu_tel='" & EscapoComillas(ttel.Text) & "',usu_activo='" & vact & "' WHERE " & vcampo_id & "= '" & EscapoComillas(tcod.Text) & "'"
        End If
        ' The grid reload and field reset happen only when the transaction reports success;
        ' otherwise the typed values stay on screen.
        If class_ConexionODBC.ExecuteTransaction(SqlStr_graba) = True Then
            ActualizoGrilla()
            inicializoCampos()
        End If
    End Sub
    Private Sub menuBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuBuscar.Click
        ActualizoGrilla()
    End Sub
    ''' <summary>
    ''' Shared by the menu and the grid's context menu. A user whose name appears in logs.log_usu is
    ''' refused; otherwise deletion needs edit mode (a row picked) and a Yes answer, with No as the
    ''' default button.
    ''' </summary>
    Private Sub EliminoUsuario()
        'Funcion para eliminar el usuario seleccionado
        Dim SqlStr_elimina As String = "DELETE FROM " & vtabla & " WHERE " & vcampo_id & " = '" & EscapoComillas(tcod.Text) & "' "
        If LIBRERIAS.Existe_DatoEnTabla(tusu.Text, "logs", "log_usu") Then
            MsgBox("El usuario no puede ser eliminado ya que esta asociado a un modulo del sistema", MsgBoxStyle.Critical, "ATENCION")
            tusu.Focus()
            Exit Sub
        End If
        If vedicion Then
            Dim RESULT As MsgBoxResult = MessageBox.Show("Esta seguro que desea eliminar el item " & tdes.Text & "?", vsistema_nombre, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If RESULT = MsgBoxResult.Yes Then
                If class_ConexionODBC.ExecuteTransaction(SqlStr_elimina) = True Then
                    ActualizoGrilla()
                    inicializoCampos()
                End If
            End If
        End If
    End Sub
    Private Sub menuEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuEliminar.Click
        EliminoUsuario()
    End Sub
    Private Sub MenuContextualEliminarUsuario_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuContextualEliminarUsuario.Click
        EliminoUsuario()
    End Sub
    Private Sub menuExportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuExportar.Click
        Exportar()
    End Sub
    ''' <summary>
    ''' Writes every grid row to a semicolon-separated UTF-8 file named after the form title in the
    ''' application folder, a header of column names first, then opens it with the program linked to
    ''' .csv.
    ''' </summary>
    Private Sub Exportar()
        Dim ii, jj As Object
        Dim cantfilas, cantcolum As Integer
        Dim encabezado As Object
        cantfilas = grilla.Rows.Count
        cantcolum = grilla.Columns.Count
        Dim fic As String
        fic = System.Windows.Forms.Application.StartupPath & "\" & vtitulo & ".csv"
        Dim ss As System.IO.Stream = AbroArchivoExportacion(fic)
        ' If the file could not be opened, nothing is written.
        If ss Is Nothing Then Exit Sub
        Dim ficherosalida As New System.IO.StreamWriter(ss, System.Text.Encoding.UTF8)
        encabezado = ""
        For ii = 0 To cantcolum - 1
            encabezado = encabezado & grilla.Columns.Item(ii).Name & ";"
        Next
        ' Each line is built with a trailing ";" and Mid, which counts from 1, keeps all but the
        ' last character: "a;b;" becomes "a;b".
        encabezado = Mid(encabezado, 1, encabezado.ToString.Length - 1)
        ficherosalida.WriteLine(encabezado)
        ' Resetting to Nothing makes the next line start empty, because Nothing joined with & acts
        ' as an empty string.
        encabezado = Nothing
        For ii = 0 To cantfilas - 1
            For jj = 0 To cantcolum - 1
                encabezado = encabezado & CampoCsv(grilla.Item(jj, ii).Value) & ";"
            Next
            encabezado = Mid(encabezado, 1, encabezado.ToString.Length - 1)
            ficherosalida.WriteLine(encabezado)
            encabezado = Nothing
        Next
        ficherosalida.Close()
        Try
            ' A failure to open the written file is shown in a message box; the file itself is
            ' already saved by then.
            System.Diagnostics.Process.Start(fic)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ex.Source)
        End Try
    End Sub
    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick
    End Sub
End Class
