' Imports product records from an Excel sheet into the products table in three user-driven steps.
' Cargar reads the sheet named Importacion into grilla through the Jet OLE DB provider, and
' TamanioColumnas appends an error column. CorreccionGrilla, run from the control menu, fills
' defaults, recomputes prices from the percentage boxes and writes each row's problems into that
' column. MenuImportar then writes every row whose error text is empty inside one ODBC
' transaction. The vCol fields tie the code to fixed column positions, varchivo holds the chosen
' file, and vcomprob makes the check run before an import.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Data.Odbc
Public Class Productos_IMPORT
    Private bindingSource1 As BindingSource = New BindingSource()
    Private AdaptadorDeDatos As New SqlDataAdapter()
    ''' <summary>
    ''' Full path of the chosen workbook; empty means no file is loaded, and both MenuControl and
    ''' MenuImportar refuse to run in that case.
    ''' </summary>
    Dim varchivo As String
    ''' <summary>
    ''' Row counters filled by CorreccionGrilla; MenuControl zeroes them before each check so
    ''' repeated checks don't add up.
    ''' </summary>
    Dim vcant_reg_err As Double
    Dim vcant_reg_ok As Double
    Dim vcomprob As Boolean = False
    ''' <summary>
    ''' Fixed positions of the spreadsheet columns in grilla. The sheet must supply these eleven
    ''' columns in this order, so that the error column added by TamanioColumnas lands at index 11
    ''' (vCol_Error); extra or missing sheet columns shift every lookup.
    ''' </summary>
    Dim vCol_Cod As Integer = 0
    Dim vCol_Des As Integer = 1
    Dim vCol_Pcos As Integer = 2
    Dim vCol_Pven As Integer = 3
    Dim vCol_P2 As Integer = 4
    Dim vCol_P3 As Integer = 5
    Dim vCol_Stock As Integer = 6
    Dim vCol_Rub As Integer = 7
    Dim vCol_Pro As Integer = 8
    Dim vCol_Marca As Integer = 9
    Dim vCol_CodAlt As Integer = 10
    Dim vCol_Error As Integer = 11
    ''' <summary>
    ''' Sets widths and edit rights after the sheet is bound, then appends the error column, so it
    ''' must run once per load after DataSource is set; Nuevo removes the appended column before the
    ''' next load.
    ''' </summary>
    Private Sub TamanioColumnas()

        grilla.Columns(vCol_Cod).Width = 100
        grilla.Columns(vCol_Cod).ReadOnly = False
        grilla.Columns(vCol_Des).Width = 200
        grilla.Columns(vCol_Des).ReadOnly = True
        grilla.Columns(vCol_Pcos).Width = 60
        grilla.Columns(vCol_Pven).Width = 60
        grilla.Columns(vCol_P2).Width = 60
        grilla.Columns(vCol_P3).Width = 60
        grilla.Columns(vCol_Stock).Width = 60
        grilla.Columns(vCol_Rub).Width = 100
        grilla.Columns(vCol_Pro).Width = 150
        grilla.Columns(vCol_Marca).Width = 100
        grilla.Columns(vCol_CodAlt).Width = 40
        ' The added column is unbound and survives until Nuevo removes it; the user sees its
        ' header text, and the name 9 is only its key.
        grilla.Columns.Add("9", "Errores Detectados")
        grilla.Columns(vCol_Error).Width = 300
        grilla.Columns(vCol_Error).ReadOnly = True

    End Sub
    Private Sub tbus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Escape closes the form; Enter is swallowed and replaced by a Tab keystroke so focus
        ' moves to the next control.
        If e.KeyChar = Chr(27) Then ' si preciona SCAPE salimos...
            e.Handled = True
            Me.Close()
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub menuSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuSalir.Click

        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub menuNuevo_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuNuevo.Click
        Nuevo()
        ' Clearing varchivo after the reset makes MenuControl and MenuImportar ask for a new file.
        varchivo = ""
    End Sub
    Private Sub Nuevo()
        ' Errors are ignored so the reset also works on first use, when the grid has no column to
        ' remove.
        On Error Resume Next
        grilla.DataSource = Nothing
        ' Unbinding drops the columns generated from the sheet, leaving only the error column
        ' added by TamanioColumnas at index 0; removing it lets the next load append it again at
        ' vCol_Error.
        grilla.Columns.RemoveAt(0)
        vcant_reg_ok = 0
        vcant_reg_err = 0
        tren1.Text = "0"
        tren2.Text = "0"
        tren3.Text = "0"
        tren4.Text = "0"
        lcant.Text = "Total de Registros: 0"
        lcanimp.Text = "Registros a Importar: 0"
        lcanerr.Text = "Registros con Error: 0"
        ' A new or empty grid has not been checked, so importing is blocked until MenuControl runs
        ' again.
        vcomprob = False
    End Sub
    'Cargar de Libreria
    Public Sub Cargar(ByVal dgView As DataGridView, ByVal SLibro As String, ByVal sHoja As String)
        Dim sCon As String
        ' Jet 4.0 reads the older .xls format; HDR=YES takes the first sheet row as column names
        ' and IMEX=1 reads mixed-type columns as text.
        sCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SLibro & ";Extended Properties=""Excel 8.0;HDR=YES;IMEX=1"""
        ' Resetting first clears the previous grid and its error column, so a failed load leaves
        ' an empty grid.
        Nuevo()
        Try
            Dim cn As New OleDbConnection(sCon)
            ' Mensaje si el libro no exite
            If Not System.IO.File.Exists(SLibro) Then
                MsgBox("No se encontró el Libro: " & SLibro, MsgBoxStyle.Critical, "Ruta inválida")
                Exit Sub
            End If

            ''instanciamos un objeto adaptador y definimos la tabla de datos destino. 
            Dim da As New OleDbDataAdapter("Select * From [" & sHoja & "$]", sCon)

            'Creamos un objeto DataSet y llenamos con los valores del Libro indicado
            Dim ds As New DataSet()
            ' Fill opens and closes the connection itself from the connection string, so cn is
            ' never opened here.
            da.Fill(ds)

            ' Asignamos como origen de las datos, los datos de la Hoja indicada

            With grilla
                .DataSource = ds.Tables(0)
                ' Columns 2 to 5 are the cost and the three sale prices, shown as currency with
                ' three decimals; the stored values keep their full precision.
                .Columns(2).DefaultCellStyle.Format = "c3"
                .Columns(3).DefaultCellStyle.Format = "c3"
                .Columns(4).DefaultCellStyle.Format = "c3"
                .Columns(5).DefaultCellStyle.Format = "c3"

            End With

            TamanioColumnas()

            ' Nuevo has just zeroed both counters, so these labels read 0 until the check runs.
            lcanimp.Text = "Registros a Importar: " & vcant_reg_ok.ToString
            lcanerr.Text = "Registros con Error: " & vcant_reg_err.ToString
            lcant.Text = "Total de Registros: " & grilla.Rows.Count.ToString

        Catch ex As Exception
            ' Any failure inside the Try, including a wrong sheet name or too few columns for
            ' TamanioColumnas, is reported as a template mismatch.
            MsgBox("Error, el archivo no contiene el formato de Archivo de Importacion de Productos, utilice la plantilla", MsgBoxStyle.Critical)
        End Try

    End Sub
    Private Sub MenuArchivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuArchivo.Click
        OpenFileDialog1.Title = "Seleccione un Archivo a Importar"
        OpenFileDialog1.FileName = ""
        ' Only .xls is offered, matching the Jet provider used by Cargar.
        OpenFileDialog1.Filter = "Archivos de Excel (*.xls)|*.xls"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            varchivo = OpenFileDialog1.FileName
            ' The sheet name is fixed: the workbook must contain a sheet called Importacion.
            Cargar(grilla, varchivo, "Importacion")
        End If
    End Sub
    Private Sub MenuPlantilla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPlantilla.Click
        Try
            ' Opens the template from the application folder with the program the system
            ' associates with .xlt files; a missing file raises an exception shown to the user.
            Process.Start(Application.StartupPath & "\PlantillaSCC2.xlt")
        Catch ex As Exception
            MsgBox("Se produjo el siguiente error: " & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Validates and completes every grid row in place. Each problem appends one fixed message to
    ''' the row's error cell, so a row missing both code and cost ends with CODIGO VACIO; P.COSTO
    ''' VACIO; as its text. Any message turns the row salmon and counts it as an error; otherwise it
    ''' turns white and counts as importable. MenuImportar imports exactly the rows whose error cell
    ''' is empty, so these messages decide what gets written.
    ''' </summary>
    Private Sub CorreccionGrilla()
        Const vmen_err_cod_vacio As String = "CODIGO VACIO; "
        Const vmen_err_descrip_vacia As String = "DESCRIPCION VACIA; "
        Const vmen_err_rubro_inexistente As String = "RUBRO INEXISTENTE; "
        Const vmen_err_proveedor_inexistente As String = "PROVEEDOR INEXISTENTE; "
        Const vmen_err_marca_inexistente As String = "MARCA INEXISTENTE; "
        Const vmen_err_pcos_vacio As String = "P.COSTO VACIO; "
        Const vmen_err_pven_vacio As String = "P.VENTA VACIO; "
        Const vmen_err_pcos_mayor_pven As String = "P.COSTO MAYOR A P.VENTA; "
        Dim vexiste As Boolean = False
        Dim I As Integer
        Me.Cursor = Cursors.WaitCursor
        For I = 0 To grilla.RowCount - 1
            ' The error cell and the flag are reset per row so a rerun after changing options
            ' starts clean.
            grilla.Item(vCol_Error, I).Value = ""
            vexiste = False
            If IsDBNull(grilla.Item(vCol_Cod, I).Value) Then
                grilla.Item(vCol_Error, I).Value = vmen_err_cod_vacio
                vexiste = True
            Else
                ' Apostrophes become acute accents, so no single quote reaches the later lookups
                ' and writes; the same substitution runs on description, category, supplier and
                ' brand.
                grilla.Item(vCol_Cod, I).Value = reemplazarTexto(grilla.Item(vCol_Cod, I).Value, "'", "´")
            End If
            If IsDBNull(grilla.Item(vCol_Des, I).Value) Then
                grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_descrip_vacia
                vexiste = True
            Else
                grilla.Item(vCol_Des, I).Value = reemplazarTexto(grilla.Item(vCol_Des, I).Value, "'", "´")
            End If
            If IsDBNull(grilla.Item(vCol_Pcos, I).Value) Then
                grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_pcos_vacio
                vexiste = True
            End If
            ' Empty stock is taken as zero rather than reported as an error.
            If IsDBNull(grilla.Item(vCol_Stock, I).Value) Then
                grilla.Item(vCol_Stock, I).Value = "0"
            End If
            ' When the first percentage box holds a number other than 0 and a cost exists, the
            ' sale price is recomputed from the cost, overwriting the sheet's value; otherwise the
            ' sheet's price is kept.
            If IsNumeric(tren1.Text) And Not IsDBNull(grilla.Item(vCol_Pcos, I).Value) And tren1.Text <> "0" Then
                grilla.Item(vCol_Pven, I).Value = PorcentajeCalculo(grilla.Item(vCol_Pcos, I).Value, tren1.Text, "Incremento")
            End If
            ' Checked after the recompute, so an empty sale price is only an error when no
            ' percentage filled it in.
            If IsDBNull(grilla.Item(vCol_Pven, I).Value) Then
                grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_pven_vacio
                vexiste = True
            End If
            ' Both prices must be present before comparing; a cost above the sale price marks the
            ' row.
            If Not IsDBNull(grilla.Item(vCol_Pven, I).Value) And Not IsDBNull(grilla.Item(vCol_Pcos, I).Value) Then
                If grilla.Item(vCol_Pcos, I).Value > grilla.Item(vCol_Pven, I).Value Then
                    grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_pcos_mayor_pven
                    vexiste = True
                End If
            End If

            'complementa P2 y P3 e izo ocurrir la falla de introducir los valores reales
            If IsNumeric(tren2.Text) And Not IsDBNull(grilla.Item(vCol_Pcos, I).Value) And tren2.Text <> "0" Then
                grilla.Item(vCol_P2, I).Value = PorcentajeCalculo(grilla.Item(vCol_Pcos, I).Value, tren2.Text, "Incremento")
            End If
            If IsDBNull(grilla.Item(vCol_P2, I).Value) Then
                grilla.Item(vCol_P2, I).Value = grilla.Item(vCol_Pven, I).Value
            End If
            If IsNumeric(tren3.Text) And Not IsDBNull(grilla.Item(vCol_Pcos, I).Value) And tren3.Text <> "0" Then
                grilla.Item(vCol_P3, I).Value = PorcentajeCalculo(grilla.Item(vCol_Pcos, I).Value, tren3.Text, "Incremento")
            End If
            If IsDBNull(grilla.Item(vCol_P3, I).Value) Then
                grilla.Item(vCol_P3, I).Value = grilla.Item(vCol_Pven, I).Value
            End If

            ' Empty category, supplier and brand default to SIN ESPECIFICAR, which then goes
            ' through the same lookup as any other name.
            If IsDBNull(grilla.Item(vCol_Rub, I).Value) Then
                grilla.Item(vCol_Rub, I).Value = "SIN ESPECIFICAR"
            End If
            grilla.Item(vCol_Rub, I).Value = reemplazarTexto(grilla.Item(vCol_Rub, I).Value, "'", "´")
            ' With crub checked the lookup is skipped because MenuImportar creates missing
            ' categories; cprov and cmar do the same for suppliers and brands below.
            If Not crub.Checked Then
                If Not Existe_DatoEnTabla(grilla.Item(vCol_Rub, I).Value, "rubros", "descrip") Then
                    grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_rubro_inexistente
                    vexiste = True
                End If
            End If
            If IsDBNull(grilla.Item(vCol_Pro, I).Value) Then
                grilla.Item(vCol_Pro, I).Value = "SIN ESPECIFICAR"
            End If
            grilla.Item(vCol_Pro, I).Value = reemplazarTexto(grilla.Item(vCol_Pro, I).Value, "'", "´")
            If Not cprov.Checked Then
                If Not Existe_DatoEnTabla(grilla.Item(vCol_Pro, I).Value, "proveedores", "prov_razsoc") Then

                    grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_proveedor_inexistente
                    vexiste = True
                End If
            End If
            If IsDBNull(grilla.Item(vCol_Marca, I).Value) Then
                grilla.Item(vCol_Marca, I).Value = "SIN ESPECIFICAR"
            End If
            grilla.Item(vCol_Marca, I).Value = reemplazarTexto(grilla.Item(vCol_Marca, I).Value, "'", "´")

            If Not cmar.Checked Then
                If Not Existe_DatoEnTabla(grilla.Item(vCol_Marca, I).Value.ToString, "marcas", "descrip") Then
                    grilla.Item(vCol_Error, I).Value = grilla.Item(vCol_Error, I).Value + vmen_err_marca_inexistente
                    vexiste = True
                End If
            End If
            ' An empty alternative code becomes 0 and is never an error.
            If IsDBNull(grilla.Item(vCol_CodAlt, I).Value) Then
                grilla.Item(vCol_CodAlt, I).Value = "0"
            End If

            ' vexiste collects every failed rule of the row; one is enough to exclude the row from
            ' the import.
            If vexiste Then
                Me.grilla.Rows(I).DefaultCellStyle.BackColor = Color.Salmon
                vcant_reg_err = vcant_reg_err + 1
            Else
                grilla.Rows(I).DefaultCellStyle.BackColor = Color.White
                vcant_reg_ok = vcant_reg_ok + 1
            End If
        Next
        Me.Cursor = Cursors.Default

        lcanimp.Text = "Registros a Importar: " & vcant_reg_ok.ToString
        lcanerr.Text = "Registros con Error: " & vcant_reg_err.ToString
        lcant.Text = "Total de Registros: " & grilla.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' Runs the check: it requires a loaded file, turns a non-numeric first percentage into 0 so no
    ''' sale price is recomputed, and zeroes the counters before CorreccionGrilla adds to them.
    ''' </summary>
    Private Sub MenuControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuControl.Click
        If varchivo = "" Then
            MsgBox("Seleccione un archivo a importar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If Not IsNumeric(tren1.Text) Then
            tren1.Text = "0"
        End If

        vcant_reg_ok = 0
        vcant_reg_err = 0
        CorreccionGrilla()
        ' This flag gates MenuImportar. Changing crub, cprov or cmar clears it, since the checks
        ' depend on those boxes.
        vcomprob = True
    End Sub

    ''' <summary>
    ''' Fires when a cell value can't be stored in the bound column; the numeric message is shown
    ''' for every such error, and only a ConstraintException is marked on the row and cell and kept
    ''' from being rethrown.
    ''' </summary>
    Private Sub grilla_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grilla.DataError
        MessageBox.Show("Se produjo el siguiente error: El valor del campo debe ser numerico")
        If TypeOf (e.Exception) Is ConstraintException Then
            Dim view As DataGridView = DirectCast(sender, DataGridView)
            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"
            e.ThrowException = False
        End If

    End Sub

    ''' <summary>
    ''' The dot key is turned into a comma so each percentage box gets a comma as decimal separator
    ''' whichever key is pressed; tren2, tren3 and tren4 do the same.
    ''' </summary>
    Private Sub tren1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tren1.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tren2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tren2.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tren3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tren3.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    Private Sub tren4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tren4.KeyPress
        If e.KeyChar = "." Then
            e.KeyChar = ","
        End If
    End Sub

    ''' <summary>
    ''' Fills the stock-mode list, whose three texts must match the Case labels in MenuImportar
    ''' exactly, and loads the destinations into cori.
    ''' </summary>
    Private Sub Productos_IMPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        vcant_reg_ok = 0
        vcant_reg_err = 0
        cstock.Items.Add("No Altera Stock")
        cstock.Items.Add("Sumar al Stock")
        cstock.Items.Add("Reemplazar Stock")
        cstock.Text = cstock.Items(0)
        LlenoCombo_DESTINATARIOS_ORI(Me.cori)
        ' An empty entry is added and selected so no destination is preset; an empty choice fails
        ' the destination check in MenuImportar.
        cori.Items.Add("")
        cori.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the checked rows in one ODBC transaction on the shared connection. It needs a file, a
    ''' completed check and a destination that matches cod - descrip in view_destinatarios. For each
    ''' row with an empty error cell it works out the stock, creates a missing category, brand or
    ''' supplier when allowed, then inserts or updates the product and records its stock at the
    ''' chosen destination. One failure rolls back every row, so an import is all or nothing.
    ''' </summary>
    Private Sub MenuImportar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuImportar.Click
        Dim comando As New OdbcCommand
        Dim vsql As String = ""
        Dim Trans As OdbcTransaction
        Dim vcod, vcodinterno, vdescrip, vmen_err As String
        Dim cant As Double = 0
        Dim vmarca, vult_id_dest As String
        Dim vpcos, vpven, vp2, vp3, vcotizacion_dolar As Double
        Dim ppro, vpro, varessys, vrubro As String
        Dim vstockp As Double
        Dim vstockactual As Double = 0
        varessys = ""
        vult_id_dest = ""
        If varchivo = "" Then
            MsgBox("Seleccione un archivo a importar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If vcomprob = False Then
            MsgBox("Antes de guardar la importacion debe presionar el boton Comprobar", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        If Not Existe_DatoEnTabla(cori.Text, "view_destinatarios", "concat(cod,' - ',descrip)") Then
            MsgBox("Error, debe existir un destino válido", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If

        comando.Connection = class_ConexionODBC.CONN
        ' The transaction is opened on the shared connection, and every helper below receives
        ' Trans so its reads and writes run inside it.
        Trans = class_ConexionODBC.CONN.BeginTransaction
        Try
            Me.Cursor = Cursors.WaitCursor
            comando.Connection = class_ConexionODBC.CONN
            comando.Transaction = Trans
            Dim I As Integer
            For I = 0 To grilla.RowCount - 1
                ' Rows without error text are exactly those CorreccionGrilla passed, and vcomprob
                ' ensures that it has run.
                vmen_err = grilla.Item(vCol_Error, I).Value
                If vmen_err = "" Then

                    vcod = grilla.Item(vCol_Cod, I).Value
                    vdescrip = grilla.Item(vCol_Des, I).Value ' descripcion
                    vpcos = grilla.Item(vCol_Pcos, I).Value
                    vpven = grilla.Item(vCol_Pven, I).Value
                    vp2 = grilla.Item(vCol_P2, I).Value
                    vp3 = grilla.Item(vCol_P3, I).Value
                    ' Cells are converted implicitly to Double and String; CorreccionGrilla has
                    ' already filled stock, alternative code and the three names, and a row
                    ' without errors has a sale price, so P2 and P3 are filled too.
                    vstockp = Me.grilla.Item(vCol_Stock, I).Value
                    vrubro = grilla.Item(vCol_Rub, I).Value
                    vmarca = grilla.Item(vCol_Marca, I).Value
                    vcodinterno = grilla.Item(vCol_CodAlt, I).Value
                    vpro = grilla.Item(vCol_Pro, I).Value

                    ' Prices are rounded to two decimals before storing, so 10.126 is stored as
                    ' 10.13.
                    vpcos = Math.Round(vpcos, 2)
                    vpven = Math.Round(vpven, 2)
                    vp2 = Math.Round(vp2, 2)
                    vp3 = Math.Round(vp3, 2)
                    vcotizacion_dolar = Math.Round(vcotizacion_dolar, 2)

                    ' The destination location is looked up per row inside the transaction, and
                    ' the product's current stock there feeds the stock mode below.
                    vult_id_dest = Recupero_UBICACION_ID_COMPLEX(cori.Text, Trans) ' Recupero el ultimo id del destino asignado
                    vstockactual = Stock_Producto_En_Lugar(vcod, vult_id_dest, Trans) ' Recupero el stock actual del item, potencialmente genera algun error de calculo
                    ' Situaciones la posibilidad de generar diferencias de stocks
                    Select Case cstock.Text
                        Case "No Altera Stock"
                            vstockp = vstockactual
                        Case "Sumar al Stock"
                            vstockp = vstockp + vstockactual
                        Case "Reemplazar Stock"
                            vstockp = vstockp
                    End Select
                    ' Missing entries are only created when the matching box is checked; when it
                    ' was unchecked, CorreccionGrilla already rejected rows that name a missing
                    ' one.
                    If Not Existe_DatoEnTabla(vrubro, "rubros", "descrip", Trans) And crub.Checked Then
                        AgregoRubro(vrubro, Trans)
                    End If
                    If Not Existe_DatoEnTabla(vmarca, "marcas", "descrip", Trans) And cmar.Checked Then
                        AgregoMarca(vmarca, Trans)
                    End If
                    If Not Existe_DatoEnTabla(vpro, "proveedores", "prov_razsoc", Trans) And cprov.Checked Then
                        AgregoProveedor(vpro, Trans)
                    End If
                    ' IDs are fetched after the possible inserts and through the same transaction,
                    ' so a name just added resolves to its new ID.
                    vrubro = Recupero_RUBRO_ID(grilla.Item(vCol_Rub, I).Value, Trans)
                    vmarca = Recupero_MARCA_ID(grilla.Item(vCol_Marca, I).Value, Trans)
                    ppro = Recupero_PROVEEDOR_ID(vpro, Trans)
                    ' The spreadsheet code is the product key: an unknown code inserts a new
                    ' product, and a known one updates it.
                    If Not Existe_DatoEnTabla(vcod, "productos", "prod_id", Trans) Then
                        ' ODBC binds ? placeholders by position, so the Add order below must
                        ' follow the placeholder order, and the parameter names are only labels.
                        ' Fixed values are iva_id 1, critical and ordered stock 0, and empty
                        ' location, bulk code and notes.
                        vsql = "INSERT INTO productos(prod_id, prod_descrip , prod_precos, iva_id ,prod_pre1,prod_pre2,prod_pre3," & _
                         "   prod_rent1, prod_rent2, prod_rent3, prod_stock_act, prod_stock_cri, prod_stock_ped, rubro_id, marca_id,  " & _
                         " prod_ubicacion, prod_cod_bulto, prov_id,prod_observaciones, fecha_alta, prod_cod_alternativo )  " & _
                         " VALUES (?,?,?,1,?,?,?,?,?,?,?,0,0,?,?,'','',?,'',?,?)"

                        comando.CommandText = vsql
                        comando.Parameters.Clear()
                        comando.Parameters.Add("@prod_id", vcod)
                        comando.Parameters.Add("@prod_descrip", vdescrip)
                        comando.Parameters.Add("@prod_precos", Convertir(vpcos))
                        comando.Parameters.Add("@prod_pre1", Convertir(vpven))
                        comando.Parameters.Add("@prod_pre2", Convertir(vp2))
                        comando.Parameters.Add("@prod_pre3", Convertir(vp3))
                        comando.Parameters.Add("@prod_rent1", Convertir(tren1.Text))
                        comando.Parameters.Add("@prod_rent2", Convertir(tren2.Text))
                        comando.Parameters.Add("@prod_rent3", Convertir(tren3.Text))
                        comando.Parameters.Add("@prod_stock_act", Convertir(vstockp))
                        comando.Parameters.Add("@rubro_id", vrubro)
                        comando.Parameters.Add("@marca_id", vmarca)
                        comando.Parameters.Add("@prov_id", ppro)
                        ' The creation time is sent as text in yyyy-MM-dd HH:mm:ss form.
                        comando.Parameters.Add("@fecha_alta", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                        comando.Parameters.Add("@prod_cod_alternativo", vcodinterno)
                        comando.ExecuteNonQuery()
                    Else
                        ' With creemp checked the description is overwritten too; its placeholder
                        ' comes first in SET, so its parameter is added first.
                        If creemp.Checked Then
                            varessys = " prod_descrip=? , "
                        Else
                            varessys = "  "
                        End If
                        vsql = "UPDATE productos  SET " & varessys & " prod_precos=?, prod_pre1=?,prod_pre2=?,prod_pre3=?,  " & _
                            " prod_rent1=?, prod_rent2=?, prod_rent3=?, prod_stock_act=?, rubro_id=?, prov_id=?,marca_id=?, prod_cod_alternativo=? WHERE prod_id=?"
                        comando.CommandText = vsql
                        comando.Parameters.Clear()
                        If creemp.Checked Then
                            comando.Parameters.Add("@prod_descrip", vdescrip)
                        End If
                        comando.Parameters.Add("@prod_precos", Convertir(vpcos))
                        comando.Parameters.Add("@prod_pre1", Convertir(vpven))
                        comando.Parameters.Add("@prod_pre2", Convertir(vp2))
                        comando.Parameters.Add("@prod_pre3", Convertir(vp3))
                        comando.Parameters.Add("@prod_rent1", Convertir(tren1.Text))
                        comando.Parameters.Add("@prod_rent2", Convertir(tren2.Text))
                        comando.Parameters.Add("@prod_rent3", Convertir(tren3.Text))
                        comando.Parameters.Add("@prod_stock_act", Convertir(vstockp))
                        comando.Parameters.Add("@rubro_id", vrubro)
                        comando.Parameters.Add("@prov_id", ppro)
                        comando.Parameters.Add("@marca_id", vmarca)
                        comando.Parameters.Add("@prod_cod_alternativo", vcodinterno)
                        comando.Parameters.Add("@prod_id", vcod)
                        comando.ExecuteNonQuery()
                        ' Only updated products are queued for the remote side, and only when sync
                        ' is on and the product is flagged SI for the web.
                        If inicioCentral.com_sincroniza = 1 And Recupero_Producto_EnvioWeb(vcod, Trans) = "SI" Then
                            class_ConexionRemota.Agrego_Producto_Actualizacion(vcod, vdescrip, vstockp, "UPDATE", Trans, vcodinterno)
                        End If
                    End If
                    ' Counts every written row, inserted or updated, for the final message.
                    cant = cant + 1
                    ' Stock is also recorded against the chosen destination, using the value the
                    ' stock mode produced.
                    AGREGO_STOCK_DE_UN_PRODUCTO_A_UN_ORIGEN(cori.Text, vcod, vstockp, Trans)
                End If
            Next
            ' Commit happens once after the loop, so nothing is written for good until every row
            ' succeeds.
            Trans.Commit()
            Me.Cursor = Cursors.Default
            MsgBox("La importacion fue efectuada correctamente; se importaron " & cant.ToString & " items.", MsgBoxStyle.Information, vsistema_nombre)

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            ' The last SQL text is shown with the error to help identify the failing statement.
            MsgBox("Se produjo el siguiente error: " & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & vsql, MsgBoxStyle.Critical, vsistema_nombre)
            Try
                ' Rollback failures are swallowed so the error already shown stays the only
                ' message.
                Trans.Rollback()
            Catch
            End Try
            Exit Sub
        End Try
    End Sub

    Private Sub grilla_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grilla.CellContentClick

    End Sub

    Private Sub AgregoFaltantes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles crub.CheckedChanged, cprov.CheckedChanged, cmar.CheckedChanged
        ' Changing any add box changes which rows count as errors, so the earlier check no longer holds.
        vcomprob = False
    End Sub

    Private Sub tren3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tren3.TextChanged

    End Sub
End Class
