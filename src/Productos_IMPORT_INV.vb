Imports System.IO

Public Class Productos_IMPORT_INV
    ''' <summary>
    ''' Path of the last file loaded; "" means none, and both Comprobar and Importar refuse to run
    ''' then. Only a successful Cargar sets it.
    ''' </summary>
    Dim varchivo As String = ""
    Dim vcant_reg_err As Double
    Dim vcant_reg_ok As Double
    ''' <summary>
    ''' Set by MenuControl_Click and cleared by Nuevo; MenuImportar_Click refuses to save while it
    ''' is False.
    ''' </summary>
    Dim vcomprob As Boolean = False
    ''' <summary>
    ''' Positions of the file's columns, as the exported product list leaves them: code,
    ''' description and the counted quantity. The error column is added after the last one.
    ''' </summary>
    Dim vCol_Cod As Integer = 0
    Dim vCol_Cant As Integer = 2
    ''' <summary>
    ''' Set in Cargar to the index of the column it appends after the file's own columns.
    ''' </summary>
    Dim vCol_Error As Integer

    Private Sub Productos_IMPORT_INV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LlenoCombo_DESTINATARIOS_ORI(Me.cori)
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub menuNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        Nuevo()
        varchivo = ""
    End Sub

    Private Sub Nuevo()
        grilla.DataSource = Nothing
        vcant_reg_ok = 0
        vcant_reg_err = 0
        lcant.Text = "Total de Registros: 0"
        lcanimp.Text = "Registros a Importar: 0"
        lcanerr.Text = "Registros con Error: 0"
        vcomprob = False
    End Sub

    ''' <summary>
    ''' Reads the ";" separated file into the grid: the first line gives the column names, each
    ''' other line is one product. Extra fields in a line are dropped.
    ''' </summary>
    Public Sub Cargar(ByVal unArchivo As String)
        ' Grid and counters are cleared first, so a file that fails to load leaves the grid empty.
        Nuevo()
        Try
            If Not File.Exists(unArchivo) Then
                MsgBox("No se encontró el archivo: " & unArchivo, MsgBoxStyle.Critical, "Ruta inválida")
                Exit Sub
            End If
            ' An empty file has no lineas(0); the resulting exception is caught below and reported
            ' as a format error.
            Dim lineas() As String = File.ReadAllLines(unArchivo)
            Dim tabla As New DataTable
            ' Columns get automatic names and string type; the header text is kept only as the
            ' caption shown in the grid.
            For Each titulo As String In lineas(0).Split(";"c)
                tabla.Columns.Add()
                tabla.Columns(tabla.Columns.Count - 1).Caption = titulo
            Next
            ' At least three columns are needed so that vCol_Cant exists: a header
            ' "Codigo;Descripcion" gives 2 columns and ends in the format message.
            If tabla.Columns.Count <= vCol_Cant Then Throw New FormatException()
            For i As Integer = 1 To lineas.Length - 1
                If lineas(i).Trim <> "" Then
                    ' Blank lines are skipped; a short line leaves its missing cells empty: "123;"
                    ' gives code "123" and an empty quantity, which the check later marks CANTIDAD
                    ' NO NUMERICA.
                    tabla.Rows.Add(lineas(i).Split(";"c).Take(tabla.Columns.Count).ToArray())
                End If
            Next
            ' Added after the rows are filled, so no field of the file can land in the error
            ' column.
            tabla.Columns.Add("Errores Detectados")
            vCol_Error = tabla.Columns.Count - 1
            grilla.DataSource = tabla
            For Each columna As DataGridViewColumn In grilla.Columns
                ' Grid columns follow the table's column order, so the same index gives the
                ' caption.
                columna.HeaderText = tabla.Columns(columna.Index).Caption
            Next
            grilla.Columns(vCol_Error).HeaderText = "Errores Detectados"
            grilla.Columns(vCol_Error).Width = 300
            grilla.Columns(vCol_Error).ReadOnly = True
            varchivo = unArchivo
            lcant.Text = "Total de Registros: " & grilla.Rows.Count.ToString
        Catch ex As Exception
            MsgBox("Error, el archivo no contiene el formato de Archivo de Inventario (Codigo;Descripcion;Cantidad)", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub MenuArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuArchivo.Click
        OpenFileDialog1.Title = "Seleccione un Archivo a Importar"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Archivos de texto (*.csv;*.txt)|*.csv;*.txt"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cargar(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Marks each row: an empty or unknown code, or a quantity that is not a number, makes it a
    ''' salmon row that the import skips.
    ''' </summary>
    Private Sub MenuControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuControl.Click
        If varchivo = "" Then
            MsgBox("Seleccione un archivo a importar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        vcant_reg_ok = 0
        vcant_reg_err = 0
        Me.Cursor = Cursors.WaitCursor
        For I As Integer = 0 To grilla.RowCount - 1
            ' Trimmed, so a code of only spaces counts as empty.
            Dim vcod As String = grilla.Item(vCol_Cod, I).Value.ToString.Trim
            Dim verror As String = ""
            If vcod = "" Then
                verror = "CODIGO VACIO; "
            ElseIf Not Existe_DatoEnTabla(vcod, "productos", "prod_id") Then
                verror = "CODIGO INEXISTENTE; "
            End If
            ' Checked independently of the code, so one row can collect both messages, e.g.
            ' "CODIGO VACIO; CANTIDAD NO NUMERICA; ".
            If Not IsNumeric(grilla.Item(vCol_Cant, I).Value.ToString) Then
                verror = verror & "CANTIDAD NO NUMERICA; "
            End If
            ' Valid rows get "", which is exactly what the import looks for; running the check
            ' again replaces earlier messages.
            grilla.Item(vCol_Error, I).Value = verror
            If verror <> "" Then
                grilla.Rows(I).DefaultCellStyle.BackColor = Color.Salmon
                vcant_reg_err = vcant_reg_err + 1
            Else
                grilla.Rows(I).DefaultCellStyle.BackColor = Color.White
                vcant_reg_ok = vcant_reg_ok + 1
            End If
        Next
        Me.Cursor = Cursors.Default
        lcanimp.Text = "Registros a Importar: " & vcant_reg_ok.ToString
        lcanerr.Text = "Registros con Error: " & vcant_reg_err.ToString
        vcomprob = True
    End Sub

    ''' <summary>
    ''' Sets the stock of every checked row in the chosen depot to the counted quantity, all rows
    ''' in one transaction, through AGREGO_STOCK_DE_UN_PRODUCTO_A_UN_ORIGEN (which also writes the
    ''' product history).
    ''' </summary>
    Private Sub MenuImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuImportar.Click
        Dim cant As Integer = 0
        If varchivo = "" Then
            MsgBox("Seleccione un archivo a importar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If vcomprob = False Then
            MsgBox("Antes de guardar la importacion debe presionar el boton Comprobar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        ' The depot text must equal a "cod - descrip" value from view_destinatarios, the form in
        ' which the combo lists it.
        If Not Existe_DatoEnTabla(cori.Text, "view_destinatarios", "concat(cod,' - ',descrip)") Then
            MsgBox("Error, debe existir un deposito válido", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        ' Every row is written in this one transaction, so an error on any row undoes the rows
        ' written before it.
        Dim Trans As OdbcTransaction = class_ConexionODBC.CONN.BeginTransaction
        Try
            Me.Cursor = Cursors.WaitCursor
            For I As Integer = 0 To grilla.RowCount - 1
                If grilla.Item(vCol_Error, I).Value.ToString = "" Then
                    ' The comma typed as decimal mark becomes a period, so Val reads "2,5" and "2.5" alike.
                    AGREGO_STOCK_DE_UN_PRODUCTO_A_UN_ORIGEN(cori.Text, grilla.Item(vCol_Cod, I).Value.ToString.Trim, _
                        Val(Convertir(grilla.Item(vCol_Cant, I).Value.ToString)), Trans)
                    cant = cant + 1
                End If
            Next
            ' Reached only after every valid row has been written.
            Trans.Commit()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' A failing rollback is ignored so the message below still shows the original error.
            Try
                Trans.Rollback()
            Catch
            End Try
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical, vsistema_nombre)
            ' Leaving here skips the log entry and the success message.
            Exit Sub
        End Try
        ' Logged only after the commit; cant counts the rows that were sent to the stock update.
        class_ConexionODBC.CargoEventoLog("Importacion de Inventario", "Deposito: " & cori.Text & "  |  Archivo: " & varchivo & "  |  Items: " & cant.ToString)
        MsgBox("La importacion fue efectuada correctamente; se importaron " & cant.ToString & " items.", MsgBoxStyle.Information, vsistema_nombre)
    End Sub

End Class
