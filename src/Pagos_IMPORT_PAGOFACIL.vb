' Imports a fixed-width PAGOFACIL payments text file into a grid, checks each payment, and saves
' the rows that pass to the database through an ODBC transaction. Choosing a file reads every line
' into varrText, then parses in order the header (first line), the trailer (a line starting with
' 9) and the detail records (lines starting with 6, each paired with the line before it). The
' Control menu must run before Import: it fills the Error column and sets vcomprob, and Import
' only saves rows whose Error cell is empty. Nuevo resets the grid, counters and vcomprob between
' files.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Data.Odbc
Public Class Pagos_IMPORT_PAGOFACIL
    Dim bindingSource1 As New BindingSource()
    Dim AdaptadorDeDatos As New SqlDataAdapter
    ''' <summary>
    ''' Full path of the chosen file; while it is empty both Control and Import refuse to run, and
    ''' menuNuevo clears it.
    ''' </summary>
    Dim varchivo As String
    ''' <summary>
    ''' Counts of rows that failed or passed the last check; CorreccionGrilla only adds to them, so
    ''' callers zero them first.
    ''' </summary>
    Dim vcant_reg_err As Double
    Dim vcant_reg_ok As Double
    ''' <summary>
    ''' True only after a check has run on the current grid contents.
    ''' </summary>
    Dim vcomprob As Boolean = False

    ''' <summary>
    ''' Raw lines of the chosen file in file order; PROCESO_CABECERA reads index 0, so it must hold
    ''' at least one line before parsing starts.
    ''' </summary>
    Dim varrText As New ArrayList
    Dim vNombreEmpresa As String = ""
    Dim vFechaCreacion As String = ""

    ''' <summary>
    ''' Grid column indexes; they must match the order of the Columns.Add calls in TamanioColumnas,
    ''' since every grid read and write addresses cells by these numbers.
    ''' </summary>
    Dim vCol_Cod As Integer = 0
    Dim vCol_FecProc As Integer = 1
    Dim vCol_FecCrea As Integer = 2
    Dim vCol_Clie As Integer = 3
    Dim vCol_ClieDes As Integer = 4
    Dim vCol_Moneda As Integer = 5
    Dim vCol_Importe As Integer = 6
    Dim vCol_Terminal As Integer = 7
    Dim vCol_FechaPago As Integer = 8
    Dim vCol_PHoraPago As Integer = 9
    Dim vCol_NroSecTrans As Integer = 10
    Dim vCol_BarCode As Integer = 11
    Dim vCol_Error As Integer = 12
    Dim vCol_completo As Integer = 13

    ''' <summary>
    ''' Rebuilds the grid from scratch: clearing rows and columns first discards the previous file's
    ''' data, then the fourteen columns are added in the order the vCol_ indexes expect.
    ''' </summary>
    Private Sub TamanioColumnas()
        Dim Cellstyle As New DataGridViewCellStyle()
        grilla.Font = New Font("Arial ", 9, FontStyle.Regular)

        grilla.Rows.Clear()
        grilla.Columns.Clear()
        grilla.Columns.Add("RCod", "RCod")
        grilla.Columns.Add("F Proceso", "F Proceso")
        grilla.Columns.Add("F Creacion", "F Creacion")
        grilla.Columns.Add("ClieNro", "ClieNro")
        grilla.Columns.Add("Cliente", "Cliente")
        grilla.Columns.Add("Moneda", "Moneda")
        grilla.Columns.Add("Importe", "Importe")
        grilla.Columns.Add("Terminal", "Terminal")
        grilla.Columns.Add("F Pago", "F Pago")
        grilla.Columns.Add("HsPago", "HsPago")
        grilla.Columns.Add("TermSec", "TermSec")
        grilla.Columns.Add("CodBarra", "CodBarra")
        grilla.Columns.Add("Error", "Error")
        grilla.Columns.Add("Completo", "Completo")

        Cellstyle.BackColor = Color.AliceBlue
        grilla.AlternatingRowsDefaultCellStyle = Cellstyle

        grilla.Columns(vCol_Cod).Width = 50
        grilla.Columns(vCol_Cod).ReadOnly = True

        grilla.Columns(vCol_FecProc).Width = 90
        grilla.Columns(vCol_FecProc).ReadOnly = True

        grilla.Columns(vCol_FecCrea).Width = 90
        grilla.Columns(vCol_FecCrea).ReadOnly = True

        grilla.Columns(vCol_Clie).Width = 60
        grilla.Columns(vCol_Clie).ReadOnly = True

        grilla.Columns(vCol_ClieDes).Width = 150
        grilla.Columns(vCol_ClieDes).ReadOnly = True

        grilla.Columns(vCol_Moneda).Width = 60
        grilla.Columns(vCol_Moneda).ReadOnly = True

        grilla.Columns(vCol_Importe).Width = 60
        grilla.Columns(vCol_Importe).ReadOnly = True

        grilla.Columns(vCol_Terminal).Width = 60
        grilla.Columns(vCol_Terminal).ReadOnly = True

        grilla.Columns(vCol_FechaPago).Width = 90
        grilla.Columns(vCol_FechaPago).ReadOnly = True

        grilla.Columns(vCol_PHoraPago).Width = 60
        grilla.Columns(vCol_PHoraPago).ReadOnly = True

        grilla.Columns(vCol_NroSecTrans).Width = 70
        grilla.Columns(vCol_NroSecTrans).ReadOnly = True

        grilla.Columns(vCol_BarCode).Width = 150
        grilla.Columns(vCol_BarCode).ReadOnly = True

        grilla.Columns(vCol_Error).Width = 300
        grilla.Columns(vCol_Error).ReadOnly = True

        ' The last column keeps the whole preceding record line for saving into reg_det_completo,
        ' so it is hidden rather than shown.
        grilla.Columns(vCol_completo).Visible = False

    End Sub

    ''' <summary>
    ''' Escape closes the form; Enter is swallowed and replaced by a Tab keystroke so focus moves to
    ''' the next control.
    ''' </summary>
    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub menuNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        Call Nuevo()
        ' Clearing the path after the reset makes Control and Import demand a new file.
        varchivo = ""
    End Sub

    Private Sub Nuevo()
        ' Errors while rebuilding the grid or labels are skipped, so execution still reaches the
        ' vcomprob reset at the end.
        On Error Resume Next
        Call TamanioColumnas()
        vcant_reg_ok = 0
        vcant_reg_err = 0
        lcant.Text = "Total de Registros: 0"
        lcanimp.Text = "Registros a Importar: 0"
        lcanerr.Text = "Registros con Error: 0"
        ' A freshly loaded grid has not been checked, so Import stays blocked until Control runs
        ' again.
        vcomprob = False
    End Sub

    Private Sub MenuArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuArchivo.Click
        Dim linea As String = ""
        OpenFileDialog1.Title = "Seleccione un Archivo de PAGOFACIL a Importar"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Archivos de Excel (*.*)|*.*"

        Dim unaLinea As String = ""
        varrText.Clear()

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            varchivo = OpenFileDialog1.FileName

            'VALIDO EL TAMAÑO DEL ARCHIVO
            If IO.Path.GetFileName(varchivo).Length > 50 Then
                ' Reached when the file name alone, without its folder, is longer than 50
                ' characters; the grid is left as it was.
                MsgBox("Error, el archivo seleccionado es incorrecto. " & vbCrLf & vbCrLf & "Verifique el archivo seleccionado.", MsgBoxStyle.Critical, vsistema_nombre)
                Exit Sub
            End If

            ' The whole file is read into varrText before any parsing; ReadLine returns Nothing at
            ' end of file, which ends the loop without adding an entry.
            Dim archivo As StreamReader = New StreamReader(varchivo)

            Do
                linea = archivo.ReadLine
                If linea IsNot Nothing Then
                    varrText.Add(linea)
                End If
            Loop While linea IsNot Nothing

            archivo.Close()

            ' Nuevo runs only after reading, so the old grid is cleared once the new file is in
            ' memory; an empty file stops here because the header step reads varrText(0).
            Nuevo()
            If varrText.Count = 0 Then
                MsgBox("Error, el archivo seleccionado es incorrecto. " & vbCrLf & vbCrLf & "Verifique el archivo seleccionado.", MsgBoxStyle.Critical, vsistema_nombre)
                Exit Sub
            End If
            ' Header sets the company and creation date labels, the trailer sets the expected
            ' count, then each detail record adds one grid row.
            PROCESO_CABECERA()
            PROCESO_COLA()
            PROCESO_REGISTROS()

        End If
    End Sub

    ''' <summary>
    ''' Returns True unless the line is not exactly 128 characters, in which case it also warns the
    ''' user; a False only stops the caller's own step, and the later steps still run.
    ''' </summary>
    Private Function VALIDO_LINEA(ByVal unaLinea As String) As Boolean
        VALIDO_LINEA = True
        'VALIDO LA LINEA PUEDE O NO HABER COD BARRA!
        If Len(unaLinea) <> 128 Then
            MsgBox("Error, en la Linea del archivo seleccionado. " & vbCrLf & vbCrLf & "La Linea debe contener 128 caracteres.", MsgBoxStyle.Critical, vsistema_nombre)
            Return False
        End If
    End Function

    Private Sub PROCESO_CABECERA()
        Dim unaLinea As String = ""
        unaLinea = varrText(0)
        ' A header of the wrong length leaves the company and date labels as they were.
        If VALIDO_LINEA(unaLinea) = False Then
            Exit Sub
        End If

        ' Mid is 1-based: the company name is characters 44 to 78, and characters 2 to 9 are read
        ' as YYYYMMDD, so 12345678 would show as 1234-56-78.
        vNombreEmpresa = Mid(unaLinea, 44, 35)
        vFechaCreacion = Mid(unaLinea, 2, 4) & "-" & Mid(unaLinea, 6, 2) & "-" & Mid(unaLinea, 8, 2)

        lNombreEmpresa.Text = "Nombre de Empresa: " & vNombreEmpresa
        lFechaCreacion.Text = "Fecha de Creacion: " & vFechaCreacion

    End Sub

    Private Sub PROCESO_COLA()
        Dim unaLinea As String = ""
        Dim una_Cola As String = ""

        lcanimp.Text = "Registros a Importar: 0"
        ' Every line starting with 9 is kept in turn, so when several exist the last one is used
        ' as the trailer.
        For Each unaLinea In varrText
            If Mid(unaLinea, 1, 1) = "9" Then una_Cola = unaLinea

        Next unaLinea

        If una_Cola = "" Then
            MsgBox("Error, No se encontro la cola del archivo. " & vbCrLf & vbCrLf & "Verifique el archivo seleccionado.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        If VALIDO_LINEA(una_Cola) = False Then
            Exit Sub
        End If

        ' The expected record count is characters 16 to 22 of the trailer, for example 0000042
        ' shows as 42; the check later overwrites this label with the number of rows that passed.
        If IsNumeric(Mid(una_Cola, 16, 7)) Then
            lcanimp.Text = "Registros a Importar: " & Int(Mid(una_Cola, 16, 7)).ToString
        Else
            lcanimp.Text = "Registros a Importar: " & "ERROR"
        End If
    End Sub

    Private Sub PROCESO_REGISTROS()
        Dim unaLinea As String = ""
        Dim unRegistro As String = ""
        'codigo= 6
        For Each unaLinea In varrText
            ' unRegistro trails one line behind unaLinea, so each line starting with 6 is loaded
            ' together with the line just before it; a 6 on the very first line gets an empty
            ' preceding line, whose empty code then fails the check.
            If Mid(unaLinea, 1, 1) = "6" Then
                Call CARGO_LINEA_GRILLA(unaLinea, unRegistro)
            End If
            unRegistro = unaLinea
        Next unaLinea
    End Sub

    ''' <summary>
    ''' Adds one grid row from a 6 line and its preceding line: the client number and bar code come
    ''' from the 6 line, while every other field, including the RCod code, comes from the preceding
    ''' line.
    ''' </summary>
    Private Sub CARGO_LINEA_GRILLA(ByVal unaLinea As String, ByVal unRegistro As String)
        ' A failing conversion, such as CInt on a blank client number or CDbl on a non-numeric
        ' amount, skips only that assignment and leaves the cell empty, which CorreccionGrilla
        ' then reports.
        On Error Resume Next

        Dim wfila As Integer = -1
        Dim wfecha_operativo_india As String
        Dim fec_proc As String
        Dim fec_crea As String
        Dim hsPago As String

        grilla.Rows.Add(1)
        wfila = grilla.RowCount - 1

        ' Only the first character is kept; the check accepts the row only when it is 5.
        grilla.Item(vCol_Cod, wfila).Value = Mid(unRegistro, 1, 1)
        fec_proc = Mid(unRegistro, 9, 8)

        ' Characters 9 to 16 are YYYYMMDD turned into YYYY-MM-DD; the creation date below does the
        ' same with characters 17 to 24.
        grilla.Item(vCol_FecProc, wfila).Value = Mid(fec_proc, 1, 4) & "-" & Mid(fec_proc, 5, 2) & "-" & Mid(fec_proc, 7, 2)

        fec_crea = Mid(unRegistro, 17, 8)
        grilla.Item(vCol_FecCrea, wfila).Value = Mid(fec_crea, 1, 4) & "-" & Mid(fec_crea, 5, 2) & "-" & Mid(fec_crea, 7, 2)

        ' Characters 6 to 13 of the 6 line, trimmed; the description lookup receives it as an
        ' integer, so leading zeros do not matter there.
        grilla.Item(vCol_Clie, wfila).Value = Trim(Mid(unaLinea, 6, 8))
        grilla.Item(vCol_ClieDes, wfila).Value = Recupero_CLIENTE_DESC(CInt(grilla.Item(vCol_Clie, wfila).Value))
        grilla.Item(vCol_Moneda, wfila).Value = Mid(unRegistro, 46, 3)
        ' Characters 49 to 58 read as a number with no decimal scaling here, for example
        ' 0000012345 becomes 12345.
        grilla.Item(vCol_Importe, wfila).Value = CDbl(Mid(unRegistro, 49, 10))
        grilla.Item(vCol_Terminal, wfila).Value = Mid(unRegistro, 59, 6)

        wfecha_operativo_india = Mid(unRegistro, 65, 8)
        grilla.Item(vCol_FechaPago, wfila).Value = Mid(wfecha_operativo_india, 1, 4) & "-" & Mid(wfecha_operativo_india, 5, 2) & "-" & Mid(wfecha_operativo_india, 7, 2)

        hsPago = Mid(unRegistro, 73, 4)
        ' Characters 73 to 76 as HHMM, so 1430 is shown as 14:30.
        grilla.Item(vCol_PHoraPago, wfila).Value = Mid(hsPago, 1, 2) & ":" & Mid(hsPago, 3, 2)

        ' Terminal, payment date, hour and this sequence together are the key the check uses to
        ' find a payment already in the system.
        grilla.Item(vCol_NroSecTrans, wfila).Value = Mid(unRegistro, 77, 4)
        ' The bar code is characters 2 to 81 of the 6 line, trimmed, so it may be empty.
        grilla.Item(vCol_BarCode, wfila).Value = Trim(Mid(unaLinea, 2, 80))
        ' The whole preceding line is kept in the hidden column and saved unchanged on import.
        grilla.Item(vCol_completo, wfila).Value = unRegistro

        ' Scrolls so the newest row stays in view while a long file loads.
        grilla.FirstDisplayedScrollingRowIndex = grilla.RowCount - 1
    End Sub

    ''' <summary>
    ''' Re-checks every row from scratch: the Error cell is emptied first, then each failed rule
    ''' appends its own message, so a row may list several errors, and Import treats an empty Error
    ''' cell as the sign that a row passed.
    ''' </summary>
    Private Sub CorreccionGrilla()
        Dim marker As Boolean = False
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        For i = 0 To grilla.RowCount - 1
            grilla.Item(vCol_Error, i).Value = ""
            marker = False

            ' The code must be 5, meaning the line before the 6 record must start with 5.
            If IsDBNull(grilla.Item(vCol_Cod, i).Value) Or grilla.Item(vCol_Cod, i).Value <> "5" Then
                grilla.Item(vCol_Error, i).Value = "ERROR EN EL CODIGO; "
                marker = True
            Else
                ' Single quotes in the code, and in the client description further down, are
                ' swapped for an acute accent.
                grilla.Item(vCol_Cod, i).Value = reemplazarTexto(grilla.Item(vCol_Cod, i).Value, "'", "´")
            End If

            ' An empty amount cell means the CDbl conversion failed while the row was loaded.
            If (IsDBNull(grilla.Item(vCol_Importe, i).Value)) OrElse grilla.Item(vCol_Importe, i).Value Is Nothing OrElse grilla.Item(vCol_Importe, i).Value.ToString = "" Then
                grilla.Item(vCol_Error, i).Value += "EL IMPORTE ES INCORRECTO; "
                marker = True
            End If

            If IsDBNull(grilla.Item(vCol_Clie, i).Value) Or grilla.Item(vCol_Clie, i).Value = "" Then
                grilla.Item(vCol_Error, i).Value += "NO EXISTE CODIGO CLIENTE; "
                marker = True
            End If

            ' An empty description is treated as an unknown client.
            If (grilla.Item(vCol_ClieDes, i).Value = "") Or IsDBNull(grilla.Item(vCol_Clie, i).Value) Then
                grilla.Item(vCol_Error, i).Value += "ERROR NO EXISTE CLIENTE; "
                marker = True
            Else
                grilla.Item(vCol_ClieDes, i).Value = reemplazarTexto(grilla.Item(vCol_ClieDes, i).Value, "'", "´")
            End If

            ' A payment matching on terminal, payment date, hour and sequence is marked in red
            ' text on top of the error background.
            If Existe_Pago_Pagofacil(grilla.Item(vCol_Terminal, i).Value, grilla.Item(vCol_FechaPago, i).Value, grilla.Item(vCol_PHoraPago, i).Value, grilla.Item(vCol_NroSecTrans, i).Value) Then
                grilla.Rows(i).DefaultCellStyle.ForeColor = Color.Red
                grilla.Item(vCol_Error, i).Value += "ERROR EL PAGO YA EXISTE EN EL SISTEMA; "
                marker = True
            End If

            ' Each row lands in exactly one counter, so after a check run from MenuControl, which
            ' zeroes both first, ok plus error equals the total row count.
            If marker = True Then
                grilla.Rows(i).DefaultCellStyle.BackColor = Color.Salmon
                vcant_reg_err = vcant_reg_err + 1
            Else
                grilla.Rows(i).DefaultCellStyle.BackColor = Color.White
                vcant_reg_ok = vcant_reg_ok + 1
            End If

        Next i

        Me.Cursor = Cursors.Default
        ' These labels replace the trailer's expected count with the number that actually passed.
        lcanimp.Text = "Registros a Importar: " & vcant_reg_ok.ToString
        lcanerr.Text = "Registros con Error: " & vcant_reg_err.ToString
        lcant.Text = "Total de Registros: " & grilla.Rows.Count.ToString
    End Sub

    Private Sub MenuControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuControl.Click
        If varchivo = "" Then
            MsgBox("Seleccione un archivo a importar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        ' Zeroed here because CorreccionGrilla only increments, so repeated checks would otherwise
        ' add up.
        vcant_reg_ok = 0
        vcant_reg_err = 0
        Call CorreccionGrilla()
        ' Importar refuses to save until this is set. Nuevo clears it again whenever a new file is
        ' loaded, and a successful import clears it too.
        vcomprob = True
    End Sub

    ''' <summary>
    ''' Shows the numeric warning for every grid data error, but only a ConstraintException is
    ''' marked on the row and cell and kept from being rethrown.
    ''' </summary>
    Private Sub grilla_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grilla.DataError
        MessageBox.Show("Se produjo el siguiente error: El valor del campo debe ser numerico")
        If TypeOf e.Exception Is System.Data.ConstraintException Then
            Dim view As DataGridView = CType(sender, DataGridView)
            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"
            e.ThrowException = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the empty grid so the columns exist before any file is loaded.
    ''' </summary>
    Private Sub PAGOS_IMPORT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vcant_reg_ok = 0
        vcant_reg_err = 0
        Call TamanioColumnas()
    End Sub

    ''' <summary>
    ''' Saves every row whose Error cell is empty inside one ODBC transaction on the shared
    ''' connection, so either all those rows are inserted or, on an exception, none are.
    ''' </summary>
    Private Sub MenuImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuImportar.Click
        Dim cmd As New OdbcCommand
        Dim sql As String = ""

        Dim wcodpago As Double
        Dim wcliente As String
        Dim wcod_proc As String
        Dim wfecha_proc As String
        Dim wfecha_crea As String
        Dim wterminal As String

        Dim wfecha_operativo_india As String
        Dim whora_pago As String
        Dim wmoneda As String
        Dim wtermsec As String
        Dim wbarcode As String
        Dim wimporte As Double
        Dim where As String
        Dim wimagenCompleta As String

        If varchivo = "" Then
            MsgBox("Seleccione un archivo a importar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If vcomprob = False Then
            MsgBox("Antes de guardar la importacion debe presionar el boton Comprobar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        cmd.Connection = class_ConexionODBC.CONN
        Dim R As OdbcTransaction = class_ConexionODBC.CONN.BeginTransaction()

        Try
            Me.Cursor = Cursors.WaitCursor
            cmd.Connection = class_ConexionODBC.CONN
            cmd.Transaction = R

            For i As Integer = 0 To grilla.RowCount - 1
                ' Rows the check flagged hold a non-empty message here and are skipped.
                where = grilla.Item(vCol_Error, i).Value

                If where = "" Then
                    'ENTONCES GRABO
                    wcod_proc = grilla.Item(vCol_Cod, i).Value
                    wfecha_proc = grilla.Item(vCol_FecProc, i).Value
                    wfecha_crea = grilla.Item(vCol_FecCrea, i).Value
                    wcliente = grilla.Item(vCol_ClieDes, i).Value
                    wmoneda = grilla.Item(vCol_Moneda, i).Value
                    wterminal = grilla.Item(vCol_Terminal, i).Value
                    wfecha_operativo_india = grilla.Item(vCol_FechaPago, i).Value
                    whora_pago = grilla.Item(vCol_PHoraPago, i).Value
                    wtermsec = grilla.Item(vCol_NroSecTrans, i).Value
                    wbarcode = grilla.Item(vCol_BarCode, i).Value
                    wimagenCompleta = grilla.Item(vCol_completo, i).Value

                    wimporte = grilla.Item(vCol_Importe, i).Value
                    ' The client number text goes through a Double, so a cell holding 00001234 is
                    ' saved as 1234 after CStr.
                    wcodpago = grilla.Item(vCol_Clie, i).Value

                    sql = "INSERT INTO import_rapipago(" & _
                                    "cod," & _
                                    "fecproc," & _
                                    "feccrea," & _
                                    "identclie," & _
                                    "cliente," & _
                                    "moneda," & _
                                    "importe," & _
                                    "terminal," & _
                                    "fecpay," & _
                                    "hspay," & _
                                    "secterm," & _
                                    "barcode," & _
                                    "reg_det_completo " & _
                                    ")  " & _
                                    " VALUES (" & _
                                    "?" & _
                                    ",?" & _
                                    ",?" & _
                                    ",?" & _
                                    ",  ?" & _
                                    ",?" & _
                                    ", ?" & _
                                    ",?" & _
                                    ",?" & _
                                    " ,  ?" & _
                                    ",?" & _
                                    ",?" & _
                                    ",?" & _
                                    "   ) "
                    ' ODBC placeholders are positional, so the parameters must be added in exactly
                    ' the order of the column list; their names play no part in matching.
                    cmd.CommandText = sql
                    ' The same command object is reused for every row, so the previous row's
                    ' parameters are cleared first.
                    cmd.Parameters.Clear()
                    cmd.Parameters.Add(New OdbcParameter("cod", wcod_proc))
                    cmd.Parameters.Add(New OdbcParameter("fecproc", wfecha_proc))
                    cmd.Parameters.Add(New OdbcParameter("feccrea", wfecha_crea))
                    cmd.Parameters.Add(New OdbcParameter("identclie", CStr(wcodpago)))
                    cmd.Parameters.Add(New OdbcParameter("cliente", wcliente))
                    cmd.Parameters.Add(New OdbcParameter("moneda", wmoneda))
                    cmd.Parameters.Add(New OdbcParameter("importe", Convertir(wimporte)))
                    cmd.Parameters.Add(New OdbcParameter("terminal", wterminal))
                    cmd.Parameters.Add(New OdbcParameter("fecpay", wfecha_operativo_india))
                    cmd.Parameters.Add(New OdbcParameter("hspay", whora_pago))
                    cmd.Parameters.Add(New OdbcParameter("secterm", wtermsec))
                    cmd.Parameters.Add(New OdbcParameter("barcode", wbarcode))
                    cmd.Parameters.Add(New OdbcParameter("reg_det_completo", wimagenCompleta))
                    cmd.ExecuteNonQuery()
                End If
            Next
            R.Commit()
            vcomprob = False
            Me.Cursor = Cursors.Default
            ' The reported count is vcant_reg_ok from the last check, which matches the rows
            ' inserted because both are decided by an empty Error cell.
            MsgBox("La importacion fue efectuada correctamente; se importaron " & vcant_reg_ok.ToString & " items.", MsgBoxStyle.Information, vsistema_nombre)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The message also shows the SQL text that was being run.
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & sql, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                ' Any failure of the rollback itself is swallowed.
                R.Rollback()
            Catch
            End Try
        End Try
    End Sub

End Class
