' Produces the program's printed and exported documents. A and B invoices are drawn field by field
' with GDI+ at positions read from a layout configuration. Remitos, presupuestos, labels, a client
' sheet and electronic invoices go through Crystal Reports classes filled from ODBC queries. For
' drawn invoices, Imprimir_Factura_SubDividida_A/B store the grid and sale in module fields and
' split the rows into sheets; for each sheet they set the vDesde/vHasta range and call
' ImprimirFacturaA/B, whose PrintPage handler reads those fields, draws the sheet and saves its
' totals. The Crystal methods query, fill a DataTable, bind it, then export an XLS or PDF file or
' print, closing and disposing the report at the end. A printer setting equal to "Impresora por
' defecto" is replaced by the system default printer.
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Odbc


Module Configuracion_IMPRESION
    ''' <summary>
    ''' Reads the printer name that a newly created PrinterSettings starts with, which is the system
    ''' default printer. Every printer choice in this module falls back to it when the stored
    ''' setting is the literal text "Impresora por defecto".
    ''' </summary>
    Public Function ImpresoraPorDefecto() As String
        Dim PrintSetting As New System.Drawing.Printing.PrinterSettings
        ImpresoraPorDefecto = PrintSetting.PrinterName()
    End Function

#Region "IMPRESION FACTURA B"
    ''' <summary>
    ''' Grid printed by the real A and B invoice handlers. Imprimir_Factura_SubDividida_A/B assign
    ''' it and print_FacturaA/B read it, so it must be set before ImprimirFacturaA/B runs. The A and
    ''' B paths share this field.
    ''' </summary>
    Dim vGrilla As DataGridView
    ''' <summary>
    ''' Sale whose client data and invoice number the invoice handlers draw and save. It is assigned
    ''' together with vGrilla.
    ''' </summary>
    Dim vVenta As VENTAS_Class
    ''' <summary>
    ''' Print date read by print_FacturaB, print_FacturaB_prueba and print_FacturaA. The
    ''' ImprimirFactura methods stamp it once before Print, so day, month and year on a sheet all
    ''' come from the same moment.
    ''' </summary>
    Dim dtFecha As Date
    ''' <summary>
    ''' vDesde and vHasta form the half-open row range of the grid for the current sheet: vDesde is
    ''' included and vHasta is not. The Diagramo methods set both values, and the handlers may lower
    ''' vHasta to the grid's row count.
    ''' </summary>
    Dim vDesde As Integer = 0
    Dim vHasta As Integer = 0
  

#Region "FUNCION DE PRUEBA DE DISEÑO"
    ''' <summary>
    ''' Prints one test page with fixed sample values at the positions stored for the B layout, so
    ''' the layout can be checked on paper without a sale. Print errors are shown in a message box
    ''' and do not reach the caller.
    ''' </summary>
    Public Sub ImprimirFacturaB_prueba(ByVal tipo As String)
        Dim p1 As New PrintDocument
        ' Stamps the shared date that the test handler draws.
        dtFecha = Date.Now

        ' PaperSize takes hundredths of an inch, so this requests an 8.5 by 11.5 inch sheet under
        ' the name A4. Every drawn invoice and test page uses this size.
        p1.DefaultPageSettings.PaperSize = New PaperSize("A4", 850, 1150)
        ' IIf evaluates both branches, so ImpresoraPorDefecto runs even when a named printer is
        ' configured. Its Object result is converted to the printer name string.
        p1.PrinterSettings.PrinterName = IIf(inicioCentral.sys_imp_factB = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_factB)
        ' Each call builds a new PrintDocument, so the handler is attached exactly once and draws
        ' the single page of this job.
        AddHandler p1.PrintPage, AddressOf print_FacturaB_prueba
        Try
            p1.Print()
        Catch err As Exception
            MsgBox("Se produjo el siguiente error al intentar imprimir: " & vbCrLf & vbCrLf & err.Message & vbCrLf & "Verifique la impresora y/o la configuracion desde Configuracion de Sistema.", MsgBoxStyle.Critical, "ATENCION")
        End Try
    End Sub

    ''' <summary>
    ''' Test-page handler. For each layout entry it reads the left and top offsets, builds a font
    ''' from the entry's family and size, and draws a sample value. No grid or sale is read, so it
    ''' works before any invoice is loaded.
    ''' </summary>
    Private Sub print_FacturaB_prueba(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' A runtime error, for example a zero or negative font size in a layout entry, moves on to
        ' the next statement. That one field is then missing or misplaced, and the rest of the
        ' page is still drawn.
        On Error Resume Next
        Dim unaFuente As Font
        ' A new layout object is built on every page event from the key "FacturaB"; the A handlers
        ' use "FacturaA" instead.
        Dim xconfig As New Configuracion_CLASS("FacturaB")

        Dim x, y As Single
        Dim str As String
        Dim m As System.Drawing.Graphics

        x = xconfig.vdia.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdia.tipo, xconfig.vdia.tamanio, FontStyle.Regular)
        y = xconfig.vdia.margen_sup
        str = dtFecha.ToString("dd")
        m = e.Graphics
        ' X passes a font height of 0, while Y adds Font.Height, so text starts one font height
        ' below the configured top offset. For example, a top offset of 3 with a 15-unit font
        ' gives Y = 3*40+15 = 135.
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vmes.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vmes.tipo, xconfig.vmes.tamanio, FontStyle.Regular)
        y = xconfig.vmes.margen_sup
        str = dtFecha.ToString("MM")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vanio.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vanio.tipo, xconfig.vanio.tamanio, FontStyle.Regular)
        y = xconfig.vanio.margen_sup
        str = dtFecha.ToString("yy")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vclie_dat.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vclie_dat.tipo, xconfig.vclie_dat.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dat.margen_sup
        str = "Mario Ejemplo Gomez"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Direccion del cliente
        x = xconfig.vclie_dir.margen_izq
        ' The address font takes its family from the address entry but its size from the detail
        ' entry.
        unaFuente = New System.Drawing.Font(xconfig.vclie_dir.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dir.margen_sup
        str = "Calle Ejemplo 123 - Ciudad Ejemplo"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Condicion Iva de la facturacion
        x = xconfig.vcondiva.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcondiva.tipo, xconfig.vcondiva.tamanio, FontStyle.Regular)
        y = xconfig.vcondiva.margen_sup
        str = "Resp. Inscripto"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Localidad del cliente
        x = xconfig.vlocalidad.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vlocalidad.tipo, xconfig.vlocalidad.tamanio, FontStyle.Regular)
        y = xconfig.vlocalidad.margen_sup
        str = "Ciudad Ejemplo"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vcuit.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcuit.tipo, xconfig.vcuit.tamanio, FontStyle.Regular)
        y = xconfig.vcuit.margen_sup
        str = "20-00000000-0"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Cantidad
        x = xconfig.vcant.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcant.tipo, xconfig.vcant.tamanio, FontStyle.Regular)
        y = xconfig.vcant.margen_sup
        str = "2"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-codigo
        x = xconfig.vcodigo.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcodigo.tipo, xconfig.vcodigo.tamanio, FontStyle.Regular)
        y = xconfig.vcodigo.margen_sup
        str = "1021ABC"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Descripcion del producto
        x = xconfig.vdetalle.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdetalle.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
        y = xconfig.vdetalle.margen_sup
        str = "GRIFERIA SOBREMESADA V.RED PAFFONI"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Precio Unitario
        x = xconfig.vpunit.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vpunit.tipo, xconfig.vpunit.tamanio, FontStyle.Regular)
        y = xconfig.vpunit.margen_sup
        str = "22.35"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Importe
        x = xconfig.vimporte.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vimporte.tipo, xconfig.vimporte.tamanio, FontStyle.Regular)
        y = xconfig.vimporte.margen_sup
        str = "44.7"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Total
        x = xconfig.vtotal.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vtotal.tipo, xconfig.vtotal.tamanio, FontStyle.Regular)
        y = xconfig.vtotal.margen_sup
        str = "44.7"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        ' Only one page is produced per Print call.
        e.HasMorePages = False
    End Sub
#End Region

    ''' <summary>
    ''' Prints the current sheet, rows vDesde to vHasta-1 of vGrilla, on the configured B printer
    ''' with sys_can_fb copies. Returns True when Print returned without an exception; otherwise
    ''' returns False after showing the error.
    ''' </summary>
    Public Function ImprimirFacturaB() As Boolean
        Dim p1 As New PrintDocument
        ' Stamped before Print so the handler draws the time of this print rather than a previous
        ' one.
        dtFecha = Date.Now

        p1.DefaultPageSettings.PaperSize = New PaperSize("A4", 850, 1150)
        p1.PrinterSettings.Copies = inicioCentral.sys_can_fb
        p1.PrinterSettings.PrinterName = IIf(inicioCentral.sys_imp_factB = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_factB)
        AddHandler p1.PrintPage, AddressOf print_FacturaB
        Try
            p1.Print()
            ImprimirFacturaB = True
        Catch err As Exception
            ImprimirFacturaB = False
            MsgBox("Se produjo el siguiente error al intentar imprimir: " & vbCrLf & vbCrLf & err.Message & vbCrLf & "Verifique la impresora y/o la configuracion desde Configuracion de Sistema.", MsgBoxStyle.Critical, "ATENCION")
        End Try
    End Function

    ''' <summary>
    ''' Turns a zero-based sheet number into its row range using sys_can_item_fb rows per sheet.
    ''' With 10 rows per sheet, sheet 2 gives vDesde 20 and vHasta 30; the handler later trims
    ''' vHasta to the grid's row count.
    ''' </summary>
    Public Sub Diagramo_Impresion_Factura_B(ByVal unNroHoja As Integer)
        vDesde = (unNroHoja * inicioCentral.sys_can_item_fb)
        vHasta = (unNroHoja * inicioCentral.sys_can_item_fb) + inicioCentral.sys_can_item_fb
    End Sub

    Public Sub Imprimir_Factura_SubDividida_B(ByVal qImprimo As String, ByVal unaGrilla As DataGridView, ByVal unaVenta As VENTAS_Class, ByVal esNCB As String)
        Dim cant_renglones, i As Double
        vGrilla = unaGrilla
        vVenta = unaVenta
        'Proceso la Impresion de todo o de un numero de hoja especifico
        If inicioCentral.sys_can_item_fb <> 0 Then
            ' Ceiling division of rows by rows per sheet. For example, 23 rows at 10 per sheet
            ' gives 23\10 = 2, plus 1 for the 3 leftover rows, so 3 sheets. Exactly 20 rows gives
            ' 2 sheets with no extra one.
            cant_renglones = unaGrilla.RowCount \ inicioCentral.sys_can_item_fb
            cant_renglones = (cant_renglones + IIf(unaGrilla.RowCount Mod inicioCentral.sys_can_item_fb > 0, 1, 0))
        Else
            ' A per-sheet count of 0 means no splitting. Skipping the integer division here avoids
            ' dividing by zero.
            cant_renglones = 0
        End If

        If qImprimo = "Todo" Then 'VOY A IMPRIMIR TODO POR LO TANTO COMPRUEBO
            ' With no per-sheet limit the whole grid goes on a single sheet, however many rows it
            ' has.
            If inicioCentral.sys_can_item_fb = 0 Then
                vDesde = 0
                vHasta = unaGrilla.RowCount
                ImprimirFacturaB()
            Else
                ' The counter is Double and is narrowed to Integer by the call. An empty grid with
                ' a per-sheet limit gives 0 sheets, so nothing is printed.
                For i = 0 To cant_renglones - 1
                    Call Diagramo_Impresion_Factura_B(i)
                    ImprimirFacturaB()
                Next
            End If
        Else
            ' Sheet numbers are 1-based here, so "2" with 10 rows per sheet prints rows 10 to 19.
            ' A number past the last sheet leaves an empty range after trimming, so only the
            ' header and a total of 0 print. A non-numeric string makes CInt throw. With a
            ' per-sheet count of 0, any number gives the range 0 to 0.
            Call Diagramo_Impresion_Factura_B(CInt(qImprimo) - 1)
            ImprimirFacturaB()
        End If
        '------------------------------------------------------------------------
        '-----------GUARDO LA NOTA DE CREDITO (SI VIENE DE UNA DEVOLUCION)-------
        '------------------------------------------------------------------------
        If esNCB = "SI" Then
            ' The credit note is saved once, after all sheets, with the sale's full totals and the
            ' whole grid. ImprimirFacturaB's result is not consulted. Any value other than "SI"
            ' skips this step.
            Call Guardo_Nota_de_Credito(unaVenta.factura_numero, unaVenta.total_venta(), unaVenta.total_iva_venta, unaVenta.factura_numero, "NOTA CREDITO B", unaGrilla, "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' PrintPage handler for the real B invoice. It draws the date and client header from vVenta,
    ''' then rows vDesde to vHasta-1 of vGrilla at 0.5-step lines, then the sum of their importe
    ''' column. Finally it records that sheet's total through Guardo_Datos_de_Factura.
    ''' </summary>
    Private Sub print_FacturaB(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim unaFuente As Font
        ' Layout entries are read from the "FacturaB" configuration on every page event.
        Dim xconfig As New Configuracion_CLASS("FacturaB")

        Dim x, y, yp, yd, yi, yj As Single
        Dim str As String
        Dim i As Integer
        Dim m As System.Drawing.Graphics

        Dim imp As Double = 0
        Dim total As Double = 0


        ' Trims the end of the range for the last sheet. It writes back to the module field, so
        ' later reads of vHasta see the trimmed value.
        If vHasta > vGrilla.RowCount Then
            vHasta = vGrilla.RowCount
        End If

        x = xconfig.vdia.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdia.tipo, xconfig.vdia.tamanio, FontStyle.Regular)
        y = xconfig.vdia.margen_sup
        str = dtFecha.ToString("dd")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vmes.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vmes.tipo, xconfig.vmes.tamanio, FontStyle.Regular)
        y = xconfig.vmes.margen_sup
        str = dtFecha.ToString("MM")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vanio.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vanio.tipo, xconfig.vanio.tamanio, FontStyle.Regular)
        y = xconfig.vanio.margen_sup
        str = dtFecha.ToString("yy")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vclie_dat.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vclie_dat.tipo, xconfig.vclie_dat.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dat.margen_sup
        ' The client block comes from vVenta, which Imprimir_Factura_SubDividida_B must have set
        ' before printing.
        str = vVenta.cliente_desc_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Localidad del cliente
        x = xconfig.vlocalidad.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vlocalidad.tipo, xconfig.vlocalidad.tamanio, FontStyle.Regular)
        y = xconfig.vlocalidad.margen_sup
        str = vVenta.cliente_loc_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Condicion Iva de la facturacion
        x = xconfig.vcondiva.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcondiva.tipo, xconfig.vcondiva.tamanio, FontStyle.Regular)
        y = xconfig.vcondiva.margen_sup
        str = vVenta.cliente_iva_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Direccion del cliente
        x = xconfig.vclie_dir.margen_izq
        ' Here the address takes both font family and size from the detail entry, while its
        ' position comes from the address entry.
        unaFuente = New System.Drawing.Font(xconfig.vdetalle.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dir.margen_sup
        ' Address and locality are joined with "-". The locality is also drawn on its own at its
        ' own position above.
        str = vVenta.cliente_dir_venta & "-" & vVenta.cliente_loc_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vcuit.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcuit.tipo, xconfig.vcuit.tamanio, FontStyle.Regular)
        y = xconfig.vcuit.margen_sup
        str = vVenta.cliente_cuit
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        ' Each row column has its own running Y cursor starting at its configured top. Quantity
        ' and code share yp, so they stay on the same line.
        yp = xconfig.vcant.margen_sup
        yd = xconfig.vdetalle.margen_sup
        yi = xconfig.vpunit.margen_sup
        yj = xconfig.vimporte.margen_sup

        ' vHasta is exclusive. Going by the labels below, grid columns are 0 code, 1 description,
        ' 2 quantity, 3 unit price and 4 importe.
        For i = vDesde To vHasta - 1
            '-Cantidad
            x = xconfig.vcant.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vcant.tipo, xconfig.vcant.tamanio, FontStyle.Regular)
            ' Cell values are assigned to a String by implicit conversion. An empty cell leaves
            ' the field blank or is skipped by On Error Resume Next.
            str = vGrilla.Item(2, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yp, unaFuente.Height))

            '-codigo
            x = xconfig.vcodigo.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vcodigo.tipo, xconfig.vcodigo.tamanio, FontStyle.Regular)
            str = vGrilla.Item(0, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yp, unaFuente.Height))

            '-Descripcion del producto
            x = xconfig.vdetalle.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vdetalle.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
            str = vGrilla.Item(1, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yd, unaFuente.Height))

            '-Precio Unitario
            imp = vGrilla.Item(3, i).Value
            ' Only the displayed price is rounded, to sys_cant_dec decimals; Math.Round rounds
            ' exact midpoints to even. The sheet total sums column 4, not this rounded price.
            imp = Math.Round(imp, inicioCentral.sys_cant_dec) '-No tiene iva, guarda solo el valor unitario

            x = xconfig.vpunit.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vpunit.tipo, xconfig.vpunit.tamanio, FontStyle.Regular)
            str = imp.ToString
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yi, unaFuente.Height))

            '-Importe
            x = xconfig.vimporte.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vimporte.tipo, xconfig.vimporte.tamanio, FontStyle.Regular)
            str = vGrilla.Item(4, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yj, unaFuente.Height))

            ' The check runs after the row's importe has been drawn. A non-numeric value cancels
            ' the print job and names the row counting from 1. Exit Sub then skips the save at the
            ' end, so no totals are recorded for that sheet.
            If Not IsNumeric(vGrilla.Item(4, i).Value) Then
                e.Cancel = True
                MsgBox("El importe de la fila " & (i + 1).ToString & " no es numerico. No se imprimio la hoja.", MsgBoxStyle.Critical, "ATENCION")
                Exit Sub
            End If
            ' Accumulated without rounding. For example, importes of 44.7 and 10 give a sheet
            ' total of 54.7, later written with Double.ToString in the current culture's format.
            total = total + vGrilla.Item(4, i).Value

            ' After conversion, 0.5 becomes 20 units, so each row sits 20 units below the previous
            ' one in every column.
            yp = yp + 0.5
            yd = yd + 0.5
            yi = yi + 0.5
            yj = yj + 0.5
        Next
        '-Diagramo los totales al final

        x = xconfig.vtotal.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vtotal.tipo, xconfig.vtotal.tamanio, FontStyle.Regular)
        y = xconfig.vtotal.margen_sup
        str = total.ToString
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        ' After drawing, the sheet's own total is saved as "FACTURA B" together with the whole
        ' sale's IVA amount. With several sheets this save runs once per sheet, each time with
        ' that sheet's total.
        e.HasMorePages = False

        '-TERMINO DE IMPRIMIR GUARDO TOTALES  -IVA INSCRIPTO 
        Call Guardo_Datos_de_Factura(vVenta.factura_numero, total, vVenta.total_iva_venta, 0, "FACTURA B", "", "", "")
    End Sub
#End Region

#Region "FUNCIONES DE CONVERSION"
    ''' <summary>
    ''' Scales a layout offset by 40 and adds a font height: (2.5, 0) gives 100 and (2.5, 15) gives
    ''' 115. No return type is declared, so it returns Object and is converted where DrawString
    ''' takes the coordinates.
    ''' </summary>
    Public Function ConversionCM_to_Pixel(ByVal unCM As Double, ByVal alturaFont As Double)
        '-1 cm = 0.393700787 inches
        '-1 inche = 96 pixel

        '-1 cm = 96 * 0.393700787 = 37,79527579
        Const factor As Double = 40
        ' The factor 40 is used, not the 37.795 worked out in the comment above, so one layout
        ' unit maps to 40 Graphics units.
        ConversionCM_to_Pixel = (unCM * factor) + alturaFont
    End Function
#End Region

#Region "IMPRESION DE REMITO"
    ''' <summary>
    ''' Remito built from the view_ventas_detalle rows of one sale with the imp_remito report. "XLS"
    ''' writes an Excel file and "PDF" writes a PDF to unPath; any other unTipo prints sys_can_rem
    ''' copies on the remito printer.
    ''' </summary>
    Public Sub ImpresionRemito(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unNombre As String, ByVal unPath As String)
        ' ODBC binds ? by position, so the single parameter added below fills it whatever name it
        ' is given.
        Dim qVentaFactura As String = "SELECT * FROM view_ventas_detalle  WHERE   numero= ? "

        Dim reporteFactura As New imp_remito

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        ' Fill opens and closes the connection itself. If the number matches no rows, the table is
        ' empty and the report runs with no data.
        adapterFactura.Fill(tablaFactura)

        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                ' Parameter 0 receives the stored ctic_enc_rem text. In each branch of the three
                ' remito methods it is set after SetDataSource and Refresh.
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                ' The target path is used as given; the caller chooses the name and extension.
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                ' The remito printer setting is compared with the literal default text; any other
                ' value is passed to Crystal as a printer name.
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                ' The arguments are the copy count, no collation, and start and end page 0, which
                ' the Crystal engine treats as all pages.
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        ' On a normal run, Close and Dispose release the report's engine resources before the
        ' method returns.
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub

    ''' <summary>
    ''' Delivery-note variant using imp_ENTREGA_v2. The detail rows are also joined with conf_com by
    ''' com_id. Before output, each table of the report is given the DSN and database name with
    ''' integrated security.
    ''' </summary>
    Public Sub ImpresionRemito_sin_precio(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unNombre As String, ByVal unPath As String)
        ' The inner join drops detail rows whose com_id has no matching conf_com row.
        Dim qVentaFactura As String = "SELECT * FROM view_ventas_detalle view_ventas_detalle INNER JOIN conf_com conf_com ON view_ventas_detalle.com_id=conf_com.com_id  WHERE   numero= ? "
        Dim reporteFactura As New imp_ENTREGA_v2
        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        '============================================================================
        '----------------   PARA TOMA EL DSN DESDE LA BD----------------------------

        Dim logoninfos As New TableLogOnInfos
        Dim logoninfo As New TableLogOnInfo
        Dim connectionInfo As New ConnectionInfo

        '-------- define la conexion
        Dim oRSDB As CrystalDecisions.CrystalReports.Engine.Table
        Dim elTipo As String
        ' Logon info is applied to the tables of the report's own database definition, which is
        ' separate from the DataTable passed to SetDataSource.
        Dim unTable As CrystalDecisions.CrystalReports.Engine.Tables = reporteFactura.Database.Tables

        ' One ConnectionInfo object is reused for every table; each pass overwrites the same
        ' properties before applying them.
        For Each oRSDB In unTable
            logoninfo = oRSDB.LogOnInfo
            connectionInfo.ServerName = vsistema_DSN
            connectionInfo.DatabaseName = class_ConexionODBC.vdb
            connectionInfo.IntegratedSecurity = True
            logoninfo.ConnectionInfo = connectionInfo
            oRSDB.ApplyLogOnInfo(logoninfo)
            ' Takes the text after the last dot of the table's Location. With no dot, LastIndexOf
            ' gives -1 and the whole Location is kept. Each pass overwrites the value.
            elTipo = oRSDB.Location.Substring(oRSDB.Location.LastIndexOf(".") + 1)
        Next
        '============================================================================

        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            ' This print path sets parameter 0, like the two export paths above.
            Case Else
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub

    ''' <summary>
    ''' Same output choices as ImpresionRemito, but it reads view_ventas_detalle_img and uses the
    ''' imp_remito_img report.
    ''' </summary>
    Public Sub ImpresionRemito_CON_IMAGEN(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unNombre As String, ByVal unPath As String)
        Dim qVentaFactura As String = "SELECT * FROM view_ventas_detalle_img  WHERE   numero= ? "

        Dim reporteFactura As New imp_remito_img

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub
#End Region

#Region "IMPRESION DE PRESUPUESTO"
    ''' <summary>
    ''' Presupuesto from the same detail view as the remito, using the imp_presupuesto report. No
    ''' report parameter is set in any branch, and printing uses the remito printer setting and
    ''' sys_can_rem copies.
    ''' </summary>
    Public Sub ImpresionPresupuesto(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unNombre As String, ByVal unPath As String)
        Dim qVentaFactura As String = "SELECT * FROM view_ventas_detalle  WHERE   numero= ? "

        Dim reporteFactura As New imp_presupuesto

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()

                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                ' The presupuesto has no printer setting of its own here; it reuses
                ' sys_imp_Remito.
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()

                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub
    ''' <summary>
    ''' Picture variant of the presupuesto. It reads view_ventas_detalle_img, uses
    ''' imp_presupuesto_img and, unlike ImpresionPresupuesto, sets parameter 0 to ctic_enc_rem in
    ''' all three branches.
    ''' </summary>
    Public Sub ImpresionPresupuesto_CON_IMAGEN(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unNombre As String, ByVal unPath As String)
        Dim qVentaFactura As String = "SELECT * FROM view_ventas_detalle_img  WHERE   numero= ? "

        Dim reporteFactura As New imp_presupuesto_img

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, inicioCentral.ctic_enc_rem)
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub
#End Region

#Region "IMPRESION FACTURA A"
    ''' <summary>
    ''' Test page for the A layout on the A invoice printer. Unlike the B test, it does not stamp
    ''' the shared date, because its handler keeps its own.
    ''' </summary>
    Public Sub ImprimirFacturaA_prueba(ByVal tipo As String)
        Dim p1 As New PrintDocument

        p1.DefaultPageSettings.PaperSize = New PaperSize("A4", 850, 1150)
        p1.PrinterSettings.PrinterName = IIf(inicioCentral.sys_imp_factA = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_factA)
        AddHandler p1.PrintPage, AddressOf print_FacturaA_prueba
        Try
            p1.Print()
        Catch err As Exception
            MsgBox("Se produjo el siguiente error al intentar imprimir: " & vbCrLf & vbCrLf & err.Message & vbCrLf & "Verifique la impresora y/o la configuracion desde Configuracion de Sistema.", MsgBoxStyle.Critical, "ATENCION")

        End Try
    End Sub
    ''' <summary>
    ''' Test-page handler for the A layout. It draws the same sample fields as the B test plus
    ''' subtotal and IVA samples.
    ''' </summary>
    Private Sub print_FacturaA_prueba(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        ' This local dtFecha hides the module field, so the test page shows the time of the page
        ' event and leaves the shared date untouched.
        Dim dtFecha As Date = Date.Now
        Dim unaFuente As Font
        Dim xconfig As New Configuracion_CLASS("FacturaA")

        Dim x, y As Single
        Dim str As String
        Dim m As System.Drawing.Graphics

        x = xconfig.vdia.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdia.tipo, xconfig.vdia.tamanio, FontStyle.Regular)
        y = xconfig.vdia.margen_sup
        str = dtFecha.ToString("dd")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vmes.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vmes.tipo, xconfig.vmes.tamanio, FontStyle.Regular)
        y = xconfig.vmes.margen_sup
        str = dtFecha.ToString("MM")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vanio.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vanio.tipo, xconfig.vanio.tamanio, FontStyle.Regular)
        y = xconfig.vanio.margen_sup
        str = dtFecha.ToString("yy")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vclie_dat.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vclie_dat.tipo, xconfig.vclie_dat.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dat.margen_sup
        str = "Mario Ejemplo Gomez"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Direccion del cliente
        x = xconfig.vclie_dir.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vclie_dir.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dir.margen_sup
        str = "Calle Ejemplo 123 - Ciudad Ejemplo"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Condicion Iva de la facturacion
        x = xconfig.vcondiva.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcondiva.tipo, xconfig.vcondiva.tamanio, FontStyle.Regular)
        y = xconfig.vcondiva.margen_sup
        str = "Resp. Inscripto"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Localidad del cliente
        x = xconfig.vlocalidad.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vlocalidad.tipo, xconfig.vlocalidad.tamanio, FontStyle.Regular)
        y = xconfig.vlocalidad.margen_sup
        str = "Ciudad Ejemplo"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Cuit del cliente
        x = xconfig.vcuit.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcuit.tipo, xconfig.vcuit.tamanio, FontStyle.Regular)
        y = xconfig.vcuit.margen_sup
        str = "20-00000000-0"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Cantidad
        x = xconfig.vcant.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcant.tipo, xconfig.vcant.tamanio, FontStyle.Regular)
        y = xconfig.vcant.margen_sup
        str = "1"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-codigo
        x = xconfig.vcodigo.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcodigo.tipo, xconfig.vcodigo.tamanio, FontStyle.Regular)
        y = xconfig.vcodigo.margen_sup
        str = "1021ABC"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Descripcion del producto
        x = xconfig.vdetalle.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdetalle.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
        y = xconfig.vdetalle.margen_sup
        str = "CANILLA METAL 1 D"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Precio Unitario
        x = xconfig.vpunit.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vpunit.tipo, xconfig.vpunit.tamanio, FontStyle.Regular)
        y = xconfig.vpunit.margen_sup
        str = "52.25"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Importe
        x = xconfig.vimporte.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vimporte.tipo, xconfig.vimporte.tamanio, FontStyle.Regular)
        y = xconfig.vimporte.margen_sup
        str = "52.25"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-SubTotal
        x = xconfig.vsubtot.margen_izq
        ' Subtotal and IVA have their own layout entries, which only the A layout uses.
        unaFuente = New System.Drawing.Font(xconfig.vsubtot.tipo, xconfig.vsubtot.tamanio, FontStyle.Regular)
        y = xconfig.vsubtot.margen_sup
        str = "42.15"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Total Iva
        x = xconfig.vtotiva.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vtotiva.tipo, xconfig.vtotiva.tamanio, FontStyle.Regular)
        y = xconfig.vtotiva.margen_sup
        str = "10.10"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Total
        x = xconfig.vtotal.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vtotal.tipo, xconfig.vtotal.tamanio, FontStyle.Regular)
        y = xconfig.vtotal.margen_sup
        str = "52.25"
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        e.HasMorePages = False
    End Sub
#End Region

    ''' <summary>
    ''' Same range arithmetic as the B version, using sys_can_item_fa rows per sheet. For example,
    ''' sheet 0 with 8 rows per sheet gives rows 0 to 7.
    ''' </summary>
    Public Sub Diagramo_Impresion_Factura_A(ByVal unNroHoja As Integer)
        vDesde = (unNroHoja * inicioCentral.sys_can_item_fa)
        vHasta = (unNroHoja * inicioCentral.sys_can_item_fa) + inicioCentral.sys_can_item_fa
    End Sub

    ''' <summary>
    ''' Same flow as the B version: all sheets or a single sheet numbered from 1 (as the page list
    ''' shows it), then an optional "NOTA CREDITO A" save using the sale's full totals.
    ''' </summary>
    Public Sub Imprimir_Factura_SubDividida_A(ByVal qImprimo As String, ByVal unaGrilla As DataGridView, ByVal unaVenta As VENTAS_Class, ByVal esNCA As String)
        Dim cant_renglones, i As Double
        vGrilla = unaGrilla
        vVenta = unaVenta
        'Proceso la Impresion de todo o de un numero de hoja especifico
        If inicioCentral.sys_can_item_fa <> 0 Then
            ' Same ceiling division as for B: 17 rows at 8 per sheet gives 2 + 1 = 3 sheets.
            cant_renglones = unaGrilla.RowCount \ inicioCentral.sys_can_item_fa
            cant_renglones = (cant_renglones + IIf(unaGrilla.RowCount Mod inicioCentral.sys_can_item_fa > 0, 1, 0))
        Else
            cant_renglones = 0
        End If

        If qImprimo = "Todo" Then 'VOY A IMPRIMIR TODO POR LO TANTO COMPRUEBO
            ' A per-sheet count of 0 prints every row on one sheet.
            If inicioCentral.sys_can_item_fa = 0 Then
                vDesde = 0
                vHasta = unaGrilla.RowCount
                ImprimirFacturaA()
            Else
                For i = 0 To cant_renglones - 1
                    Call Diagramo_Impresion_Factura_A(i)
                    ImprimirFacturaA()
                Next
            End If
        Else
            ' The sheet number counts from 1. With sys_can_item_fa at 0, any number gives the
            ' range 0 to 0, so only the header and totals print.
            Call Diagramo_Impresion_Factura_A(CInt(qImprimo) - 1)
            ImprimirFacturaA()
        End If
        '------------------------------------------------------------------------
        '-----------GUARDO LA NOTA DE CREDITO (SI VIENE DE UNA DEVOLUCION)-------
        '------------------------------------------------------------------------
        If esNCA = "SI" Then
            ' Saved once after printing, with the sale's totals and the whole grid, whatever
            ' ImprimirFacturaA returned.
            Call Guardo_Nota_de_Credito(unaVenta.factura_numero, unaVenta.total_venta(), unaVenta.total_iva_venta, unaVenta.factura_numero, "NOTA CREDITO A", unaGrilla, "", "", "")
        End If
    End Sub

    ''' <summary>
    ''' A counterpart of ImprimirFacturaB. It stamps dtFecha, uses the A printer setting and
    ''' sys_can_fa copies, and reports whether Print returned without an exception.
    ''' </summary>
    Public Function ImprimirFacturaA() As Boolean
        Dim p1 As New PrintDocument
        dtFecha = Date.Now
        p1.DefaultPageSettings.PaperSize = New PaperSize("A4", 850, 1150)
        p1.PrinterSettings.Copies = inicioCentral.sys_can_fa
        p1.PrinterSettings.PrinterName = IIf(inicioCentral.sys_imp_factA = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_factA)
        AddHandler p1.PrintPage, AddressOf print_FacturaA
        Try
            p1.Print()
            ImprimirFacturaA = True
        Catch err As Exception
            ImprimirFacturaA = False
            MsgBox("Se produjo el siguiente error al intentar imprimir: " & vbCrLf & vbCrLf & err.Message & vbCrLf & "Verifique la impresora y/o la configuracion desde Configuracion de Sistema.", MsgBoxStyle.Critical, "ATENCION")
        End Try
    End Function

    ''' <summary>
    ''' PrintPage handler for the A invoice. The header is drawn as in B. Each row shows a unit
    ''' price without IVA from column 6 and a line amount computed as that price times the quantity.
    ''' Subtotal, IVA and total follow, and the sheet's totals are then saved.
    ''' </summary>
    Private Sub print_FacturaA(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        On Error Resume Next
        Dim unaFuente As Font
        Dim xconfig As New Configuracion_CLASS("FacturaA")

        Dim x As Single
        Dim y, yp, yd, yi, yj As Single
        Dim str As String
        Dim i As Integer
        Dim m As System.Drawing.Graphics

        Dim subtot As Double = 0
        Dim imp As Double = 0
        Dim iva As Double = 0
        Dim total As Double = 0

        ' Trims the last sheet's range and leaves the trimmed value in the module field.
        If vHasta > vGrilla.RowCount Then
            vHasta = vGrilla.RowCount
        End If

        x = xconfig.vdia.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdia.tipo, xconfig.vdia.tamanio, FontStyle.Regular)
        y = xconfig.vdia.margen_sup
        str = dtFecha.ToString("dd")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vmes.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vmes.tipo, xconfig.vmes.tamanio, FontStyle.Regular)
        y = xconfig.vmes.margen_sup
        str = dtFecha.ToString("MM")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vanio.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vanio.tipo, xconfig.vanio.tamanio, FontStyle.Regular)
        y = xconfig.vanio.margen_sup
        str = dtFecha.ToString("yy")
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        x = xconfig.vclie_dat.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vclie_dat.tipo, xconfig.vclie_dat.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dat.margen_sup
        str = vVenta.cliente_desc_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Localidad del cliente
        x = xconfig.vlocalidad.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vlocalidad.tipo, xconfig.vlocalidad.tamanio, FontStyle.Regular)
        y = xconfig.vlocalidad.margen_sup
        str = vVenta.cliente_loc_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Condicion Iva de la facturacion
        x = xconfig.vcondiva.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcondiva.tipo, xconfig.vcondiva.tamanio, FontStyle.Regular)
        y = xconfig.vcondiva.margen_sup
        str = vVenta.cliente_iva_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Direccion del cliente
        x = xconfig.vclie_dir.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vdetalle.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
        y = xconfig.vclie_dir.margen_sup
        str = vVenta.cliente_dir_venta & "-" & vVenta.cliente_loc_venta
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Cuit del cliente
        x = xconfig.vcuit.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vcuit.tipo, xconfig.vcuit.tamanio, FontStyle.Regular)
        y = xconfig.vcuit.margen_sup
        str = vVenta.cliente_cuit
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        ' The row cursors start at each column's configured top and advance together by 0.5, which
        ' is 20 units after conversion.
        yp = xconfig.vcant.margen_sup
        yd = xconfig.vdetalle.margen_sup
        yi = xconfig.vpunit.margen_sup
        yj = xconfig.vimporte.margen_sup

        For i = vDesde To vHasta - 1
            '-Cantidad
            x = xconfig.vcant.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vcant.tipo, xconfig.vcant.tamanio, FontStyle.Regular)
            str = vGrilla.Item(2, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yp, unaFuente.Height))

            '-codigo
            x = xconfig.vcodigo.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vcodigo.tipo, xconfig.vcodigo.tamanio, FontStyle.Regular)
            str = vGrilla.Item(0, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yp, unaFuente.Height))

            '-Descripcion del producto
            x = xconfig.vdetalle.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vdetalle.tipo, xconfig.vdetalle.tamanio, FontStyle.Regular)
            str = vGrilla.Item(1, i).Value
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yd, unaFuente.Height))

            ' Both columns are checked before any of the row's prices are drawn. On failure the
            ' job is cancelled, the row is reported counting from 1, and the handler leaves
            ' without saving totals.
            If Not IsNumeric(vGrilla.Item(6, i).Value) OrElse Not IsNumeric(vGrilla.Item(4, i).Value) Then
                e.Cancel = True
                MsgBox("El precio o importe de la fila " & (i + 1).ToString & " no es numerico. No se imprimio la hoja.", MsgBoxStyle.Critical, "ATENCION")
                Exit Sub
            End If
            '-Precio Unitario (SIN IVA) - LO TOMA YA CALCULADO DE LA GRILLA
            imp = vGrilla.Item(6, i).Value
            ' Rounded to sys_cant_dec decimals before both printing and the multiplication, so the
            ' line amount is based on the printed price.
            imp = Math.Round(imp, inicioCentral.sys_cant_dec)

            x = xconfig.vpunit.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vpunit.tipo, xconfig.vpunit.tamanio, FontStyle.Regular)
            str = imp.ToString
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yi, unaFuente.Height))

            '-Importe * la cantidad (SIN IVA)
            imp = Math.Round(imp * vGrilla.Item(2, i).Value, inicioCentral.sys_cant_dec)

            ' imp now holds the rounded price times column 2's quantity, rounded again. For
            ' example, price 41.32 and quantity 2 give 82.64.
            x = xconfig.vimporte.margen_izq
            unaFuente = New System.Drawing.Font(xconfig.vimporte.tipo, xconfig.vimporte.tamanio, FontStyle.Regular)
            str = imp.ToString
            m = e.Graphics
            m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(yj, unaFuente.Height))

            yp = yp + 0.5
            yd = yd + 0.5
            yi = yi + 0.5
            yj = yj + 0.5

            '-SUMO AL SUBTOTAL EL IMPORTE CALCULADO SIN IVA
            subtot = Math.Round(subtot + imp, inicioCentral.sys_cant_dec)
            ' subtot adds each line amount and rounds after every addition, while total adds
            ' column 4 without rounding; the IVA below is their difference. For example, one row
            ' with a line amount of 82.64 and a column 4 value of 100 gives subtotal 82.64 and IVA
            ' about 17.36.
            total = total + vGrilla.Item(4, i).Value
        Next

        '-Diagramo los totales al final
        iva = total - subtot

        '-SubTotal (SIN IVA)
        x = xconfig.vsubtot.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vsubtot.tipo, xconfig.vsubtot.tamanio, FontStyle.Regular)
        y = xconfig.vsubtot.margen_sup
        str = subtot.ToString
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Total Iva
        x = xconfig.vtotiva.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vtotiva.tipo, xconfig.vtotiva.tamanio, FontStyle.Regular)
        y = xconfig.vtotiva.margen_sup
        str = iva.ToString
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        '-Total
        x = xconfig.vtotal.margen_izq
        unaFuente = New System.Drawing.Font(xconfig.vtotal.tipo, xconfig.vtotal.tamanio, FontStyle.Regular)
        y = xconfig.vtotal.margen_sup
        str = total.ToString
        m = e.Graphics
        m.DrawString(str, unaFuente, Brushes.Black, ConversionCM_to_Pixel(x, 0), ConversionCM_to_Pixel(y, unaFuente.Height))

        ' Sheet totals are saved as "FACTURA A" with this sheet's total and its derived IVA, once
        ' per sheet printed.
        e.HasMorePages = False

        '-GUARDO TOTALES DE FACTURA IVA INSCRIPTO
        Call Guardo_Datos_de_Factura(vVenta.factura_numero, total, iva, 0, "FACTURA A", "", "", "")
    End Sub

#Region "IMPRESION DE ETIQUETAS"
    ''' <summary>
    ''' Prints labels with the barcode_sato_51x24_x2 report. The caller's SQL is run exactly as
    ''' given, the rows are bound to the report, and one copy of all pages goes to the label printer
    ''' setting ctic_imp_eti.
    ''' </summary>
    Public Sub AbroReporte_SATO_51x24(ByVal unaQuery As String)
        Dim reporteEtiqueta As New barcode_sato_51x24_x2
        Dim daRep As OdbcDataAdapter
        ' unaQuery carries no parameters, so the caller builds the whole statement. A failing
        ' query throws out of Fill to the caller.
        daRep = New OdbcDataAdapter(unaQuery, class_ConexionODBC.CONN_STRING)
        Dim dtRep As New DataTable
        daRep.Fill(dtRep)
        reporteEtiqueta.PrintOptions.PrinterName = IIf(inicioCentral.ctic_imp_eti = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.ctic_imp_eti)
        reporteEtiqueta.SetDataSource(dtRep)
        reporteEtiqueta.Refresh()
        ' One copy, with page range 0 to 0 meaning all pages; the number of labels follows from
        ' the rows returned.
        reporteEtiqueta.PrintToPrinter(1, False, 0, 0)
        reporteEtiqueta.Close()
        reporteEtiqueta.Dispose()
    End Sub

    ''' <summary>
    ''' Same label flow, using the barcode_zebra_38x23_x2 report.
    ''' </summary>
    Public Sub AbroReporte_ZEBRA_38x20(ByVal unaQuery As String)
        Dim reporteEtiqueta As New barcode_zebra_38x23_x2
        Dim daRep As OdbcDataAdapter
        daRep = New OdbcDataAdapter(unaQuery, class_ConexionODBC.CONN_STRING)
        Dim dtRep As New DataTable
        daRep.Fill(dtRep)
        reporteEtiqueta.PrintOptions.PrinterName = IIf(inicioCentral.ctic_imp_eti = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.ctic_imp_eti)
        reporteEtiqueta.SetDataSource(dtRep)
        reporteEtiqueta.Refresh()
        reporteEtiqueta.PrintToPrinter(1, False, 0, 0)
        reporteEtiqueta.Close()
        reporteEtiqueta.Dispose()
    End Sub
    ''' <summary>
    ''' Same label flow, using the barcode_zebra_29x30_x3 report.
    ''' </summary>
    Public Sub AbroReporte_ZEBRA_29x20(ByVal unaQuery As String)
        Dim reporteEtiqueta As New barcode_zebra_29x30_x3
        Dim daRep As OdbcDataAdapter
        daRep = New OdbcDataAdapter(unaQuery, class_ConexionODBC.CONN_STRING)
        Dim dtRep As New DataTable
        daRep.Fill(dtRep)
        reporteEtiqueta.PrintOptions.PrinterName = IIf(inicioCentral.ctic_imp_eti = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.ctic_imp_eti)
        reporteEtiqueta.SetDataSource(dtRep)
        reporteEtiqueta.Refresh()
        reporteEtiqueta.PrintToPrinter(1, False, 0, 0)
        reporteEtiqueta.Close()
        reporteEtiqueta.Dispose()
    End Sub

    ''' <summary>
    ''' Same label flow with barcode_zebra_40x30, plus the per-table logon setup used by the
    ''' delivery note, applied before the printer is chosen and the data is bound.
    ''' </summary>
    Public Sub AbroReporte_ZEBRA_40x30(ByVal unaQuery As String)
        Dim reporteEtiqueta As New barcode_zebra_40x30

        Dim daRep As OdbcDataAdapter
        daRep = New OdbcDataAdapter(unaQuery, class_ConexionODBC.CONN_STRING)
        Dim dtRep As New DataTable
        daRep.Fill(dtRep)

        '============================================================================
        '----------------   PARA TOMA EL DSN DESDE LA BD----------------------------

        Dim logoninfos As New TableLogOnInfos
        Dim logoninfo As New TableLogOnInfo
        Dim connectionInfo As New ConnectionInfo

        '-------- define la conexion
        Dim oRSDB As CrystalDecisions.CrystalReports.Engine.Table
        Dim elTipo As String

        '============================================================================

        Dim unTable As CrystalDecisions.CrystalReports.Engine.Tables = reporteEtiqueta.Database.Tables

        ' Same logon loop as in ImpresionRemito_sin_precio: one shared ConnectionInfo is applied
        ' to each report table.
        For Each oRSDB In unTable
            logoninfo = oRSDB.LogOnInfo
            connectionInfo.ServerName = vsistema_DSN
            connectionInfo.DatabaseName = class_ConexionODBC.vdb
            connectionInfo.IntegratedSecurity = True
            logoninfo.ConnectionInfo = connectionInfo
            oRSDB.ApplyLogOnInfo(logoninfo)
            elTipo = oRSDB.Location.Substring(oRSDB.Location.LastIndexOf(".") + 1)
        Next

        reporteEtiqueta.PrintOptions.PrinterName = IIf(inicioCentral.ctic_imp_eti = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.ctic_imp_eti) 'Impresora predeterminada del Sistema
        reporteEtiqueta.SetDataSource(dtRep)
        reporteEtiqueta.Refresh()
        reporteEtiqueta.PrintToPrinter(1, False, 0, 0)
        reporteEtiqueta.Close()
        reporteEtiqueta.Dispose()
    End Sub

    ''' <summary>
    ''' Same label flow with barcode_brother_29x90, without the logon setup.
    ''' </summary>
    Public Sub AbroReporte_BROTHER_90x29(ByVal unaQuery As String)
        Dim reporteEtiqueta As New barcode_brother_29x90
        Dim daRep As OdbcDataAdapter
        daRep = New OdbcDataAdapter(unaQuery, class_ConexionODBC.CONN_STRING)
        Dim dtRep As New DataTable
        daRep.Fill(dtRep)
        reporteEtiqueta.PrintOptions.PrinterName = IIf(inicioCentral.ctic_imp_eti = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.ctic_imp_eti)

        reporteEtiqueta.SetDataSource(dtRep)
        reporteEtiqueta.Refresh()
        reporteEtiqueta.PrintToPrinter(1, False, 0, 0)
        reporteEtiqueta.Close()
        reporteEtiqueta.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Exports one client's row from clientes to a PDF at unPath through rep_clientes_FICHA. Only
    ''' the export sits inside the Try, so a failing query reaches the caller, while export errors
    ''' end in a message box.
    ''' </summary>
    Public Sub Impresion_CLIENTE_FICHA(ByVal unClieID As Double, ByVal unPath As String)
        Dim qClientes As String = "SELECT * FROM clientes  WHERE   clie_id= ? "

        Dim reporteCliente As New rep_clientes_FICHA

        Dim tablaCliente As DataTable
        Dim adapterCliente As OdbcDataAdapter

        adapterCliente = New OdbcDataAdapter(qClientes, class_ConexionODBC.CONN_STRING)
        ' The ? placeholder is bound by position to this single client id.
        adapterCliente.SelectCommand.Parameters.AddWithValue("clie_id", unClieID)
        tablaCliente = New DataTable
        adapterCliente.Fill(tablaCliente)

        Try
            Dim objDestino As New DiskFileDestinationOptions
            Dim objPagina As New PdfRtfWordFormatOptions
            reporteCliente.SetDataSource(tablaCliente)
            reporteCliente.Refresh()
            objDestino.DiskFileName = unPath
            With reporteCliente.ExportOptions
                .ExportDestinationType = ExportDestinationType.DiskFile
                .ExportFormatType = ExportFormatType.PortableDocFormat
                .DestinationOptions = objDestino
                .FormatOptions = objPagina
            End With
            reporteCliente.Export()
        Catch ex As Exception
            ' The message text comes from the VB Err object, which the Catch also fills, and the
            ' box is titled with vsistema_nombre.
            MsgBox("Se produjo el siguiente error: " & Err.Description, MsgBoxStyle.Critical, vsistema_nombre)
        End Try
        ' Runs both after a successful export and after a caught export error.
        reporteCliente.Close()
        reporteCliente.Dispose()
    End Sub

#Region "IMPRESION FACTURA ELECTRONICA"
    ''' <summary>
    ''' Second remito layout, imp_REMITO_v2. It uses an explicit column list from the sale detail
    ''' joined with company data, applies the per-table DSN logon, and sets no report parameter in
    ''' any branch.
    ''' </summary>
    Public Sub ImpresionREMITO_v2(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unPath As String)
        ' Columns named without a table prefix, such as fact_subtotal or origen, must exist in
        ' only one of the two joined sources for the statement to run.
        Dim qVentaFactura As String = "SELECT view_ventas_detalle.fact_numero, conf_com.com_nombre, conf_com.com_direccion, conf_com.com_telefono, view_ventas_detalle.Numero, view_ventas_detalle.Fecha, view_ventas_detalle.FormaPago, view_ventas_detalle.cliente, view_ventas_detalle.prod_desc, view_ventas_detalle.prod_cant, view_ventas_detalle.prod_preciou, view_ventas_detalle.clie_localidad, view_ventas_detalle.clie_iva, view_ventas_detalle.clie_direccion, view_ventas_detalle.fact_fecha_facturacion, conf_com.com_cuit, view_ventas_detalle.Total, view_ventas_detalle.fact_obs, view_ventas_detalle.cae, view_ventas_detalle.fact_desc, view_ventas_detalle.fiscal_iva, fact_subtotal,conf_com.logo, origen, destino, clie_transport, prod_id, remito_bodega, remito_interno  " & _
                                   "                                 FROM   view_ventas_detalle view_ventas_detalle INNER JOIN conf_com conf_com ON view_ventas_detalle.com_id=conf_com.com_id  " & _
                                   " WHERE   numero= ? "

        Dim reporteFactura As New imp_REMITO_v2

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        '============================================================================
        '----------------   PARA TOMA EL DSN DESDE LA BD----------------------------

        Dim logoninfos As New TableLogOnInfos
        Dim logoninfo As New TableLogOnInfo
        Dim connectionInfo As New ConnectionInfo

        '-------- define la conexion
        Dim oRSDB As CrystalDecisions.CrystalReports.Engine.Table
        Dim elTipo As String
        Dim unTable As CrystalDecisions.CrystalReports.Engine.Tables = reporteFactura.Database.Tables

        ' Same per-table logon loop as the delivery note.
        For Each oRSDB In unTable
            logoninfo = oRSDB.LogOnInfo
            connectionInfo.ServerName = vsistema_DSN
            connectionInfo.DatabaseName = class_ConexionODBC.vdb
            connectionInfo.IntegratedSecurity = True
            logoninfo.ConnectionInfo = connectionInfo
            oRSDB.ApplyLogOnInfo(logoninfo)
            elTipo = oRSDB.Location.Substring(oRSDB.Location.LastIndexOf(".") + 1)
        Next
        '============================================================================

        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                ' Printed output uses the remito printer setting and sys_can_rem copies.
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub
    ''' <summary>
    ''' Electronic B invoice through imp_factura_B_AFIP. The sale detail is joined with company data
    ''' and with the invoice's point of sale, IVA, code and client CUIT. The report logs on with the
    ''' stored ODBC user, and TipoFact is passed as report parameter 0.
    ''' </summary>
    Public Sub ImpresionFacturaElectronicaB(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unPath As String, ByVal TipoFact As String)
        ' The inner join on fe.fact_id = Numero keeps only sales that have a factura row, so a
        ' sale without one yields an empty table. The left join inside fe leaves clie_cuit null
        ' when factura_cliente has no matching row.
        Dim qVentaFactura As String = "SELECT view_ventas_detalle.fact_numero, conf_com.com_nombre, conf_com.com_direccion, conf_com.com_telefono, view_ventas_detalle.Numero, view_ventas_detalle.Fecha, view_ventas_detalle.FormaPago, view_ventas_detalle.cliente, view_ventas_detalle.prod_desc, view_ventas_detalle.prod_cant, view_ventas_detalle.prod_preciou, view_ventas_detalle.clie_localidad, view_ventas_detalle.clie_iva, view_ventas_detalle.clie_direccion, view_ventas_detalle.fact_fecha_facturacion, conf_com.com_cuit, view_ventas_detalle.Total, view_ventas_detalle.fact_obs, view_ventas_detalle.cae, view_ventas_detalle.fact_desc, view_ventas_detalle.fiscal_iva, conf_com.com_ib, conf_com.com_iniact , view_ventas_detalle.fiscal_numero, fe.pto_venta, view_ventas_detalle.fiscal_total,fact_iva, cae_venc, codigo_afip, clie_cuit " & _
                                   "                                 FROM   view_ventas_detalle view_ventas_detalle INNER JOIN conf_com conf_com ON view_ventas_detalle.com_id=conf_com.com_id INNER JOIN (SELECT f.fact_id, f.pto_venta, f.fact_iva, f.codigo_afip, fc.clie_cuit FROM factura f LEFT JOIN factura_cliente fc ON fc.fact_id=f.fact_id) fe ON fe.fact_id=view_ventas_detalle.Numero " & _
                                   " WHERE   numero= ? "

        Dim reporteFactura As New imp_factura_B_AFIP

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        ' The stored user and password are applied to all tables of the report, while the rows
        ' come from the DataTable bound below.
        reporteFactura.SetDatabaseLogon(class_ConexionODBC.vuid, class_ConexionODBC.vpwd)
        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                ' TipoFact goes to parameter 0 after binding and refresh, the same order as in the
                ' other two branches.
                reporteFactura.SetParameterValue(0, TipoFact)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, TipoFact)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                ' Printing uses the remito printer setting with sys_can_rem copies, the same
                ' settings as the remito methods.
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, TipoFact)
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub
    ''' <summary>
    ''' Electronic A invoice through imp_factura_A_AFIP. It uses the same joins, logon and parameter
    ''' handling as the B version, and adds each line's product IVA rate and its price without IVA.
    ''' </summary>
    Public Sub ImpresionFacturaElectronicaA(ByVal unNumeroVenta As Double, ByVal unTipo As String, ByVal unPath As String, ByVal TipoFact As String)
        ' prod_iva comes from a correlated subquery on view_productos by prod_id. It is null when
        ' the product has no row there, and the statement fails if several rows match.
        Dim qVentaFactura As String = "SELECT view_ventas_detalle.fact_numero, conf_com.com_nombre, conf_com.com_direccion, conf_com.com_telefono, view_ventas_detalle.Numero, view_ventas_detalle.Fecha, view_ventas_detalle.FormaPago, view_ventas_detalle.cliente, view_ventas_detalle.prod_desc, view_ventas_detalle.prod_cant, view_ventas_detalle.prod_preciou, view_ventas_detalle.clie_localidad, view_ventas_detalle.clie_iva, view_ventas_detalle.clie_direccion, view_ventas_detalle.fact_fecha_facturacion, conf_com.com_cuit, view_ventas_detalle.Total, view_ventas_detalle.fact_obs, view_ventas_detalle.cae,view_ventas_detalle.cae_venc, view_ventas_detalle.fact_desc, view_ventas_detalle.fiscal_iva, conf_com.com_ib, conf_com.com_iniact , view_ventas_detalle.fiscal_numero, fe.pto_venta, view_ventas_detalle.fiscal_total,fact_iva,(SELECT iva_valor FROM view_productos WHERE view_productos.prod_id=view_ventas_detalle.prod_id) AS prod_iva,prod_preciou_sin_iva, cae_venc, codigo_afip, clie_cuit  " & _
                                   "                                  FROM   view_ventas_detalle view_ventas_detalle INNER JOIN conf_com conf_com ON view_ventas_detalle.com_id=conf_com.com_id INNER JOIN (SELECT f.fact_id, f.pto_venta, f.fact_iva, f.codigo_afip, fc.clie_cuit FROM factura f LEFT JOIN factura_cliente fc ON fc.fact_id=f.fact_id) fe ON fe.fact_id=view_ventas_detalle.Numero " & _
                                   " WHERE   numero= ? "

        Dim reporteFactura As New imp_factura_A_AFIP

        Dim tablaFactura As DataTable
        Dim adapterFactura As OdbcDataAdapter

        adapterFactura = New OdbcDataAdapter(qVentaFactura, class_ConexionODBC.CONN_STRING)
        adapterFactura.SelectCommand.Parameters.AddWithValue("numero", unNumeroVenta)
        tablaFactura = New DataTable
        adapterFactura.Fill(tablaFactura)

        ' Same logon as in the B electronic invoice, applied before any branch runs.
        reporteFactura.SetDatabaseLogon(class_ConexionODBC.vuid, class_ConexionODBC.vpwd)
        Select Case unTipo
            Case "XLS"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New ExcelFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, TipoFact)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.Excel
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case "PDF"
                Dim objDestino As New DiskFileDestinationOptions
                Dim objPagina As New PdfRtfWordFormatOptions
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, TipoFact)
                objDestino.DiskFileName = unPath
                With reporteFactura.ExportOptions
                    .ExportDestinationType = ExportDestinationType.DiskFile
                    .ExportFormatType = ExportFormatType.PortableDocFormat
                    .DestinationOptions = objDestino
                    .FormatOptions = objPagina
                End With
                reporteFactura.Export()
            Case Else
                reporteFactura.PrintOptions.PrinterName = IIf(inicioCentral.sys_imp_Remito = "Impresora por defecto", ImpresoraPorDefecto(), inicioCentral.sys_imp_Remito)
                reporteFactura.SetDataSource(tablaFactura)
                reporteFactura.Refresh()
                reporteFactura.SetParameterValue(0, TipoFact)
                reporteFactura.PrintToPrinter(inicioCentral.sys_can_rem, False, 0, 0)
        End Select
        reporteFactura.Close()
        reporteFactura.Dispose()
    End Sub


#End Region

End Module
