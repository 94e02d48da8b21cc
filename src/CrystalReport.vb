Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
''' <summary>
''' Fills a DataTable from an ODBC query on class_ConexionODBC.CONN_STRING and binds it to a typed
''' Crystal Reports class. Most methods follow the same path: create the report, optionally put a
''' title into CrystalReportViewer1.ParameterFieldInfo, run the query, bind positional values
''' through AgregoParametros, call SetDataSource and Refresh, then hand the report to the viewer and
''' refresh it. Some methods also feed a subreport or apply ODBC logon details to every table of the
''' report. AbroReporte_REMITO prints to a printer and AbroReporte_ETIQUETA_A4_80x60_PDF writes a
''' PDF file; neither shows its report in the viewer. The viewer holds only the report set last, so
''' each call replaces the one shown before.
''' </summary>
Public Class CrystalReport
#Region "IMPRIMIR ETIQUETA SATO TEMPORAL MES ACTUAL"
    ''' <summary>
    ''' Shows the SATO barcode label report for the rows returned by unRegistro, which is a complete
    ''' SQL statement run unchanged, not a record id. The printer name is set on the report's
    ''' PrintOptions before the data is bound.
    ''' </summary>
    Public Sub AbroReporte_ETIQUETA_SATO_TEMP(ByVal unRegistro As String)
        Dim rptlibIVA As New barcode_sato_51x24_x2

        ' The adapter is given only a connection string, so it builds its own connection; Fill
        ' opens it, reads every row into the table and closes it again. An empty result is not
        ' treated specially: the report is still bound and shown.
        Dim miAdaptador As New Odbc.OdbcDataAdapter(unRegistro, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)


        'ELEGIMOS LA IMPRESORA
        rptlibIVA.PrintOptions.PrinterName = IIf(inicioCentral.ctic_imp_eti = "Impresora por defecto", Configuracion_IMPRESION.ImpresoraPorDefecto(), inicioCentral.ctic_imp_eti)


        ' The printer was chosen just above. IIf is an ordinary function, so both branches are
        ' evaluated and Configuracion_IMPRESION.ImpresoraPorDefecto() is called even when
        ' inicioCentral.ctic_imp_eti names a specific printer. The default printer's name is used
        ' only when that setting equals the exact text "Impresora por defecto".
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE PEDIDO PROVEEDOR"
    ''' <summary>
    ''' Shows one supplier order from view_pedidos in rep_prov_ped. The Double id is joined into the
    ''' SQL text inside quotes, so ped_id is compared against a string literal.
    ''' </summary>
    Public Sub AbroReporte_PEDIDO_PROVEEDOR(ByVal unRegistro As Double)
        Dim rptlibIVA As New rep_prov_ped
        ' Example: unRegistro = 125 gives " SELECT * from view_pedidos where ped_id= '125' ".
        Dim consulta As String = " SELECT * from view_pedidos where ped_id= '" & unRegistro & "' "

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE PEDIDO PROVEEDOR RESUMEN DIARIO"
    ''' <summary>
    ''' Shows the daily summary of supplier orders for the day in unRegistro. Only the date part
    ''' matters, because both bounds of the range below are rebuilt from format strings that ignore
    ''' the time of day.
    ''' </summary>
    Public Sub AbroReporte_PEDIDO_PROVEEDOR_RESUMEN_DIARIO(ByVal unRegistro As Date)
        Dim rptlibIVA As New rep_prov_ped_resumen

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "Titulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' ToLongDateString follows the current culture, so the wording of the date in the title
        ' depends on the machine's regional settings.
        Titulo1.Value = ("Resumen de Pedido del dia " & unRegistro.ToLongDateString)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        ' The title reaches the report through the viewer's ParameterFieldInfo and is set here,
        ' before ReportSource is assigned. The field name "Titulo" has to match a parameter
        ' defined in rep_prov_ped_resumen.
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos

        ' The format keeps year, month and day and copies the fixed time text, so the bounds have
        ' the form "yyyy-MM-dd 00:00:00" and "yyyy-MM-dd 23:59:59", covering the whole day to the
        ' second. A time after 23:59:59, such as one with fractional seconds, falls outside. Only
        ' rows with prod_stock_ped above zero are kept.
        Dim consulta As String = " SELECT * from view_pedidos where  ped_fecha >= '" & Format(unRegistro, "yyyy-MM-dd 00:00:00") & "'  and ped_fecha <=  '" & Format(unRegistro, "yyyy-MM-dd 23:59:59") & "'  AND prod_stock_ped >0 "

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' This sets the report's own first parameter by position, not by name, to a fixed text. It
        ' is separate from the title passed through the viewer above.
        rptlibIVA.SetParameterValue(0, "demo")

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE INFORME DE VENTAS"
    ''' <summary>
    ''' Sales listing. unaQuery may contain "?" placeholders, and parametros supplies their values
    ''' in the same order. The shown title is unTitulo prefixed with "Listado de Ventas ", passed as
    ''' the report parameter named "unTitulo".
    ''' </summary>
    Public Sub AbroReporte_INFORME_VENTAS(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_ventas

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Example: unTitulo "del local 2" gives the title "Listado de Ventas del local 2".
        Titulo1.Value = ("Listado de Ventas " & unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        ' Values are bound to the select command before Fill runs it. With an empty parametros
        ' nothing is bound, so the query must then have no placeholders.
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub

    ''' <summary>
    ''' Detailed sales report. unaQuery is run with nothing bound, so it must be a complete SQL
    ''' statement whose columns fit rep_detallado_ventas.
    ''' </summary>
    Public Sub AbroReporte_INFORME_VENTAS_DETALLE(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_detallado_ventas

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()

    End Sub


    ''' <summary>
    ''' Same flow as AbroReporte_INFORME_VENTAS_DETALLE but bound to rep_detallado_ventas_ganancia,
    ''' so the query's columns must fit that report's fields instead.
    ''' </summary>
    Public Sub AbroReporte_INFORME_VENTAS_DETALLE_CON_GANANCIAS(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_detallado_ventas_ganancia

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()

    End Sub
#End Region

#Region "ABRO REPORTE INFORME DE STOCK"
    ''' <summary>
    ''' Stock report. The "?" placeholders in unaQuery are filled in order from parametros through
    ''' AgregoParametros, and no title parameter is set.
    ''' </summary>
    Public Sub AbroReporte_INFORME_STOCK(ByVal unaQuery As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_stock_inf

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE INFORME DE CAJA"
    ''' <summary>
    ''' Cash report built from a complete query, with no bound values and no title.
    ''' </summary>
    Public Sub AbroReporte_INFORME_CAJA(ByVal unaQuery As String)
        Dim rptlibIVA As New rep_caja

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE LISTADO DE PRECIOS"
    ''' <summary>
    ''' Price list. unTitulo is used unchanged as the title under the parameter name "Titulo" rather
    ''' than "unTitulo", and rep_lista_precios must define that name.
    ''' </summary>
    Public Sub AbroReporte_LISTADO_PRECIOS(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_lista_precios

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "Titulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE COMPRA PROV"
    ''' <summary>
    ''' Supplier purchases listing from a caller-supplied query and ordered values. Unlike most
    ''' methods here, it also points every table of rep_compra_prov at the ODBC source in
    ''' vsistema_DSN and the database in class_ConexionODBC.vdb before binding the DataTable.
    ''' </summary>
    Public Sub AbroReporte_COMPRA_PROVEEDOR(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_compra_prov


        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "Titulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        '---------------------------------------------------
        ' NOS CONECTAMOS CON LA BASE DE DATOS
        '-------------------------------------
        Dim myTableLogonInfos As New TableLogOnInfos
        Dim myTableLogonInfo As New TableLogOnInfo
        ' One ConnectionInfo object is filled in and reused for every table in the loop below, so
        ' all tables get the same server, database and security settings.
        Dim myConnectionInfo As New ConnectionInfo

        'PARA PODER UTILIZAR LAS RUTINAS TENEMOS QUE HABILITARLOS EN EL MENU (PROYECTOS / REFERENCIAS) OFICECORE 10.0 O 11.0 ALLI DEBEMOS BUSCAR Crystaldesicions.CrystalReports.Engine y Crystaldesicions.Shared
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables = rptlibIVA.Database.Tables


        ' For each table, its current LogOnInfo is read, given the shared connection details and
        ' written back with ApplyLogOnInfo. A report with no tables skips the loop.
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            myTableLogonInfo = myTable.LogOnInfo
            myConnectionInfo.ServerName = vsistema_DSN
            myConnectionInfo.DatabaseName = class_ConexionODBC.vdb
            ' With integrated security, no user name or password is set on this connection.
            myConnectionInfo.IntegratedSecurity = True
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            ' Tabla keeps the text after the last dot of the table's location. Example:
            ' "base.dbo.compras" gives "compras". With no dot, LastIndexOf returns -1, so
            ' Substring(0) returns the whole location.
            Dim Ubic = myTable.Location
            Dim Tabla = Ubic.Substring(Ubic.LastIndexOf(".") + 1)

        Next


        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)

        ' Refresh comes after both the logon loop and SetDataSource, so the report is drawn from
        ' the ODBC-filled table with the logon already applied.
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE VENTAS DETALLE"

    ''' <summary>
    ''' Sales detail report. parametros fills the "?" placeholders of unaQuery in order, and no
    ''' title is set.
    ''' </summary>
    Public Sub AbroReporte_VENTAS_DETALLE(ByVal unaQuery As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_ventas_detalle

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()

    End Sub
#End Region

#Region "ABRO REPORTE MOVIMIENTOS DE CAJA"

    ''' <summary>
    ''' Cash movements. unTitulo is passed unchanged as parameter "unTitulo", and parametros fills
    ''' the query's placeholders in order.
    ''' </summary>
    Public Sub AbroReporte_MOVIMIENTOS_CAJA(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_movim_caja

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()

    End Sub
#End Region

#Region "ABRO REPORTE REMITO AL CLIENTE"
    ''' <summary>
    ''' Shows a delivery note in the viewer, with unTitulo as parameter "unTitulo" and no bound
    ''' query values. AbroReporte_REMITO uses the same report class but prints it directly.
    ''' </summary>
    Public Sub AbroReporte_REMITO_CLIENTE(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_remito

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE REMITO AL CLIENTE CON DETALLE DE PAGOS"
    ''' <summary>
    ''' Delivery note with a payments subreport. Two queries run: unaQuery feeds the main report,
    ''' and a cuenta_corriente query filtered by unaFact feeds the first subreport.
    ''' </summary>
    Public Sub AbroReporte_REMITO_CLIENTE_CON_DETALLE_PAGOS(ByVal unaQuery As String, ByVal unTitulo As String, ByVal unaFact As Double)
        Dim rptlibIVA As New rep_remito_pagos

        Dim rptsublibIVA As New rep_cta_cte

        'CONSULTA PARA EL SUBREPORTE 
        Dim consulta2 As String = "SELECT * from cuenta_corriente where fact_id='" & unaFact & "' "

        ' Example: unaFact = 310 gives "SELECT * from cuenta_corriente where fact_id='310' ". This
        ' table is filled before the main query runs, but it is bound only after the main report
        ' has its data.
        Dim miAdaptador2 As New Odbc.OdbcDataAdapter(consulta2, class_ConexionODBC.CONN_STRING)
        Dim miDataTable2 As New DataTable
        miAdaptador2.Fill(miDataTable2)
        'FIN CONSULTA PARA EL SUBREPORTE


        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        ' The main report is bound and refreshed first, then Subreports.Item(0) receives the
        ' payments table. The report must contain at least one subreport, and only the first one
        ' by index gets data.
        rptlibIVA.Refresh()

        'PARA EL SUBREPORTE DE PAGOS DE ESA FACTURA
        rptlibIVA.Subreports.Item(0).SetDataSource(miDataTable2)

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE REMITO"
    ''' <summary>
    ''' Prints the delivery note to a printer. The report is never assigned to the viewer, so the
    ''' title is also written into the report's own "unTitulo" parameter below.
    ''' </summary>
    Public Sub AbroReporte_REMITO(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_remito

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' After SetDataSource, the same ParameterDiscreteValue object is added to the report's
        ' DataDefinition parameter "unTitulo", so the value travels with the report itself rather
        ' than only through the viewer.
        rptlibIVA.SetDataSource(miDataTable)
        'ASIGNO LOS VALORES DE PARAMETROS
        rptlibIVA.DataDefinition.ParameterFields("unTitulo").CurrentValues.Add(Titulo1)
        ''FIN         ASIGNO LOS VALORES DE PARAMETROS

        rptlibIVA.Refresh()
        ' Arguments: one copy, no collation, and start and end page 0, which Crystal Reports
        ' treats as printing every page. No printer name is set in this method, so the report's
        ' existing PrintOptions decide where it goes.
        rptlibIVA.PrintToPrinter(1, False, 0, 0)
        ' Close and Dispose release the report once printing returns; nothing else holds this
        ' report object.
        rptlibIVA.Close()
        rptlibIVA.Dispose()
    End Sub
#End Region

#Region "ABRO REPORTE VALORIZADO"
    ''' <summary>
    ''' Valued stock report. The title goes under "Titulo", and the placeholders are filled from
    ''' parametros in order before the report is bound and shown.
    ''' </summary>
    Public Sub AbroReporte_INFORME_VALORIZADO(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_valorizado

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "Titulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)

        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE GONDOLA"
    ''' <summary>
    ''' Gondola label report from a complete query, with no bound values and no title.
    ''' </summary>
    Public Sub AbroReporte_GONDOLA(ByVal unaQuery As String)
        Dim rptlibIVA As New Etiqueta_Gondola

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE BCODE 1"
    ''' <summary>
    ''' Barcode label report bcode_1 from a complete query, shown in the viewer.
    ''' </summary>
    Public Sub AbroReporte_BCODE1(ByVal unaQuery As String)
        Dim rptlibIVA As New bcode_1

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub

    '' PARA BCODE DE DOS DESCRIPCIONES DE 50% del largo
    Public Sub AbroReporte_BCODE2(ByVal unaQuery As String)
        ' Same flow as AbroReporte_BCODE1, bound to bcode_2 instead.
        Dim rptlibIVA As New bcode_2

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub


#End Region

#Region "ABRO REPORTE INFORME FISCAL"
    ''' <summary>
    ''' Fiscal sales listing. The placeholders in unaQuery are filled from parametros in order.
    ''' </summary>
    Public Sub AbroReporte_INFORME_FISCAL(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_fiscal


        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' The prefix ends in "Fiscal" with no trailing space, so the caller's text is joined
        ' directly. unTitulo " Enero" gives "Listado de Ventas Fiscal Enero", while "Enero" gives
        ' "Listado de Ventas FiscalEnero".
        Titulo1.Value = ("Listado de Ventas Fiscal" & unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()


    End Sub
#End Region

#Region "ABRO REPORTE VENTAS DE PRODUCTOS POR VENDEDOR"
    ''' <summary>
    ''' Sales by seller. The title is prefixed with "Listado de Ventas por Vendedor ", and the query
    ''' runs as given.
    ''' </summary>
    Public Sub AbroReporte_INFORME_VENTAS_SABANA(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_ventas_sabana

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        ' Example: unTitulo "Zona Norte" gives "Listado de Ventas por Vendedor Zona Norte".
        Titulo1.Value = ("Listado de Ventas por Vendedor " & unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE COMPRA PROV"
    ''' <summary>
    ''' Overload taking a purchase id. It reads view_compras for compra_id, applies the same
    ''' per-table ODBC logon as the query-based AbroReporte_COMPRA_PROVEEDOR, and shows
    ''' rep_prov_compra. A call with a single numeric argument reaches this overload, because the
    ''' other one needs at least a query and a title.
    ''' </summary>
    Public Sub AbroReporte_COMPRA_PROVEEDOR(ByVal unRegistro As Double)
        Dim rptlibIVA As New rep_prov_compra
        ' Example: unRegistro = 57 gives " SELECT * from view_compras where compra_id= '57' ".
        Dim consulta As String = " SELECT * from view_compras where compra_id= '" & unRegistro & "' "

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)


        '---------------------------------------------------
        ' NOS CONECTAMOS CON LA BASE DE DATOS
        '-------------------------------------
        Dim myTableLogonInfos As New TableLogOnInfos
        Dim myTableLogonInfo As New TableLogOnInfo
        Dim myConnectionInfo As New ConnectionInfo

        'PARA PODER UTILIZAR LAS RUTINAS TENEMOS QUE HABILITARLOS EN EL MENU (PROYECTOS / REFERENCIAS) OFICECORE 10.0 O 11.0 ALLI DEBEMOS BUSCAR Crystaldesicions.CrystalReports.Engine y Crystaldesicions.Shared
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables = rptlibIVA.Database.Tables


        ' Same logon loop as the query-based overload: one shared ConnectionInfo with data source
        ' vsistema_DSN, database class_ConexionODBC.vdb and integrated security.
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            myTableLogonInfo = myTable.LogOnInfo
            myConnectionInfo.ServerName = vsistema_DSN
            myConnectionInfo.DatabaseName = class_ConexionODBC.vdb
            myConnectionInfo.IntegratedSecurity = True
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            Dim Ubic = myTable.Location
            Dim Tabla = Ubic.Substring(Ubic.LastIndexOf(".") + 1)

        Next


        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE INFORME DE VENTAS"
    ''' <summary>
    ''' Sales with profit. unTitulo is passed unchanged as "unTitulo", and the placeholders are
    ''' bound in order from parametros.
    ''' </summary>
    Public Sub AbroReporte_INFORME_VENTAS_GANANCIA(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_ventas_ganancia

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE LIQUIDACION"
    ''' <summary>
    ''' Settlement history detail report from a complete query, with no title.
    ''' </summary>
    Public Sub AbroReporte_LIQUIDACION_HISTORICO(ByVal unaQuery As String)
        Dim rptlibIVA As New rep_liquidacion_det

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE CLIENTES POR VENDEDOR"
    ''' <summary>
    ''' Clients per seller. unTitulo is passed as the parameter "unVendedor", so rep_clientes must
    ''' define that name.
    ''' </summary>
    Public Sub AbroReporte_CLIENTES_POR_VENDEDOR(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_clientes

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unVendedor"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE SABANA"
    ''' <summary>
    ''' Seller spreadsheet report rep_vend_sabana. The title goes under "unTitulo", and no query
    ''' values are bound.
    ''' </summary>
    Public Sub AbroReporte_SABANA(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_vend_sabana

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE LIBRO IVA COMPRAS"
    ''' <summary>
    ''' Purchase VAT book. The title goes under "Titulo", and the placeholders in unaQuery are
    ''' filled in order from parametros.
    ''' </summary>
    Public Sub AbroReporte_LIBRO_IVA_COMPRAS(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_libro_iva_compras

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "Titulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()

    End Sub
#End Region

#Region "ABRO REPORTE CLIENTE ESTADO DE CUENTA"
    ''' <summary>
    ''' Client account statement. unaQuery feeds the main report, and a cuenta_corriente query built
    ''' from unaCondicion feeds its first subreport.
    ''' </summary>
    Public Sub AbroReporte_CLIENTE_DETALLE_DE_CUENTA(ByVal unaQuery As String, ByVal unTitulo As String, ByVal unaCondicion As String)
        Dim rptlibIVA As New rep_cliente_estado_cuenta

        Dim rptsublibIVA As New rep_cta_cte

        'CONSULTA PARA EL SUBREPORTE 
        Dim consulta2 As String = "SELECT * from cuenta_corriente  " & unaCondicion

        ' unaCondicion is appended after the table name unchanged, so it must carry its own WHERE
        ' keyword. Example: "where cliente_id=7" gives "SELECT * from cuenta_corriente  where
        ' cliente_id=7". An empty condition selects every row of cuenta_corriente.
        Dim miAdaptador2 As New Odbc.OdbcDataAdapter(consulta2, class_ConexionODBC.CONN_STRING)
        Dim miDataTable2 As New DataTable
        miAdaptador2.Fill(miDataTable2)
        'FIN CONSULTA PARA EL SUBREPORTE


        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        ' The subreport gets its table only after the main report is bound and refreshed.
        ' Subreports.Item(0) needs at least one subreport in rep_cliente_estado_cuenta.
        rptlibIVA.Refresh()

        'PARA EL SUBREPORTE DE DETALLE DE LA CUENTA DE ESE CLIENTE
        rptlibIVA.Subreports.Item(0).SetDataSource(miDataTable2)

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE GANANCIAS POR PROVEEDOR, MARCA Y RUBRO"
    ''' <summary>
    ''' Profit by supplier, brand and category. The title goes under "unTitulo", with placeholder
    ''' values taken in order from parametros.
    ''' </summary>
    Public Sub AbroReporte_INFORME_GANANCIA_PROV_MAR_RUB(ByVal unaQuery As String, ByVal unTitulo As String, ByVal ParamArray parametros() As Object)
        Dim rptlibIVA As New rep_ganancias_prov_mar_rub

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "unTitulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        AgregoParametros(miAdaptador, parametros)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE STOCK MOVIMIENTO"
    ''' <summary>
    ''' Stock movement report. The title goes under "Titulo", and the query runs with no bound
    ''' values.
    ''' </summary>
    Public Sub AbroReporte_STOCK_MOV(ByVal unaQuery As String, ByVal unTitulo As String)
        Dim rptlibIVA As New rep_stock_MOV

        Dim TituloField As New CrystalDecisions.Shared.ParameterField
        TituloField.ParameterFieldName = "Titulo"
        Dim Titulo1 As New CrystalDecisions.Shared.ParameterDiscreteValue
        Titulo1.Value = (unTitulo)
        TituloField.CurrentValues.Add(Titulo1)
        Dim Titulos As New CrystalDecisions.Shared.ParameterFields
        Titulos.Add(TituloField)
        Me.CrystalReportViewer1.ParameterFieldInfo = Titulos


        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA
        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "ABRO REPORTE ETIQUETAS DE A4 de 6,7 x 4.3 mm"
    ''' <summary>
    ''' A4 label sheet shown in the viewer. AbroReporte_ETIQUETA_A4_80x60_PDF uses the same report
    ''' class to write a file instead.
    ''' </summary>
    Public Sub AbroReporte_ETIQUETA_A4_80x60(ByVal unaQuery As String)
        Dim rptlibIVA As New Etiqueta_A4_80x60

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)


        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub

    '//////////////////////////////EXPORTAR ETIQUETAS A PDF //////////
    Public Sub AbroReporte_ETIQUETA_A4_80x60_PDF(ByVal unaQuery As String, ByVal unPath As String)
        ' Exports the label sheet to a PDF at unPath without using the viewer. All work after
        ' creating the report sits in Try, so Close and Dispose run whether the query, binding or
        ' export succeeds or throws. There is no Catch, so any exception still reaches the caller.
        Dim rptlibIVA As New Etiqueta_A4_80x60
        Dim DiskOpts As New DiskFileDestinationOptions
        Dim ExportOpts As ExportOptions
        Dim PDFOpts As New PdfRtfWordFormatOptions
        Dim miAdaptador As Odbc.OdbcDataAdapter
        Dim miDataTable As DataTable
        Dim consulta As String = unaQuery
        Try

        miAdaptador = New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        miDataTable = New DataTable
        miAdaptador.Fill(miDataTable)

        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        ' unPath is the full file name the export writes to; this method does not create its
        ' folder.
        DiskOpts.DiskFileName = unPath

        'Setup the export to disk options (vb.net)
        ExportOpts = rptlibIVA.ExportOptions
        ' Destination type, format and their option objects are set on the report's ExportOptions
        ' before Export is called. PdfRtfWordFormatOptions is left at its defaults.
        With ExportOpts
            .ExportDestinationType = CrystalDecisions.[Shared].ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.[Shared].ExportFormatType.PortableDocFormat
            .DestinationOptions = DiskOpts
            .FormatOptions = PDFOpts
        End With
        rptlibIVA.Export()
        Finally
            rptlibIVA.Close()
            rptlibIVA.Dispose()
        End Try
    End Sub

#End Region

#Region "ABRO REPORTE NOTA DE CREDITO"
    ''' <summary>
    ''' Credit note report from a complete query, shown in the viewer.
    ''' </summary>
    Public Sub AbroReporte_NOTA_CREDITO(ByVal unaQuery As String)
        Dim rptlibIVA As New imp_notacredito

        Dim consulta As String = unaQuery

        Dim miAdaptador As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)

        ' --------------------------------------------------------
        'AGREGO LOS DATOS AL AL REPORTE (VINCULO LOS DATOS DEL DATASET)
        ' -------------------------------------------------------------
        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region

#Region "IMPRESION ESTADO ACTUAL CTA CTA CLIENTE"
    ''' <summary>
    ''' Account card for one client. It joins clientes to cuenta_corriente and shows the result in
    ''' rep_cliente_FICHA_CtaCte.
    ''' </summary>
    Public Sub Impresion_CLIENTE_ESTADO_DE_CTA_CTE(ByVal unClieID As Double)
        ' The id is joined without quotes, so it is compared as a number. Example: unClieID = 42
        ' gives "... WHERE c.clie_id= 42 ". Because of the INNER JOIN, a client with no
        ' cuenta_corriente rows yields an empty table.
        Dim consulta As String = "SELECT *  FROM   clientes c INNER JOIN cuenta_corriente cc ON c.clie_id=cc.cliente_id  WHERE c.clie_id= " & unClieID & " "
        Dim rptlibIVA2 As New rep_cliente_FICHA_CtaCte

        Dim miAdaptador2 As New Odbc.OdbcDataAdapter(consulta, class_ConexionODBC.CONN_STRING)
        Dim miDataTable2 As New DataTable
        miAdaptador2.Fill(miDataTable2)

        ' Here the report's logon uses the user id and password held in class_ConexionODBC, set
        ' before the data source is bound.
        rptlibIVA2.SetDatabaseLogon(class_ConexionODBC.vuid, class_ConexionODBC.vpwd)
        rptlibIVA2.SetDataSource(miDataTable2)
        rptlibIVA2.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA2

        Me.CrystalReportViewer1.Refresh()

    End Sub
#End Region


#Region "ABRO REPORTE PARA UN PRODUCTO"
    ''' <summary>
    ''' Single-product stock report. Each entry of valores is bound in order to a "?" placeholder in
    ''' unaQuery, then the same per-table logon used by AbroReporte_COMPRA_PROVEEDOR is applied.
    ''' </summary>
    Public Sub AbroReporte_STOCK_UN_PRODUCTO(ByVal unaQuery As String, ByVal ParamArray valores() As Object)
        Dim rptlibIVA As New stock_producto_rep


        Dim miAdaptador As New Odbc.OdbcDataAdapter(unaQuery, class_ConexionODBC.CONN_STRING)
        ' ODBC binds placeholders by position, so the "?" name given to AddWithValue plays no
        ' part. The order of valores must match the order of the placeholders.
        For Each valor As Object In valores
            miAdaptador.SelectCommand.Parameters.AddWithValue("?", valor)
        Next
        Dim miDataTable As New DataTable
        miAdaptador.Fill(miDataTable)


        ' NOS CONECTAMOS CON LA BASE DE DATOS
        'PARA PODER UTILIZAR LAS RUTINAS TENEMOS QUE HABILITARLOS EN EL MENU (PROYECTOS / REFERENCIAS) OFICECORE 10.0 O 11.0 ALLI DEBEMOS BUSCAR Crystaldesicions.CrystalReports.Engine y Crystaldesicions.Shared
        Dim myTableLogonInfos As New TableLogOnInfos
        Dim myTableLogonInfo As New TableLogOnInfo
        Dim myConnectionInfo As New ConnectionInfo
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables = rptlibIVA.Database.Tables


        ' Each table receives the vsistema_DSN source and the class_ConexionODBC.vdb database with
        ' integrated security, through the one shared ConnectionInfo.
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            myTableLogonInfo = myTable.LogOnInfo
            myConnectionInfo.ServerName = vsistema_DSN
            myConnectionInfo.DatabaseName = class_ConexionODBC.vdb
            myConnectionInfo.IntegratedSecurity = True
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            Dim Ubic = myTable.Location
            Dim Tabla = Ubic.Substring(Ubic.LastIndexOf(".") + 1)

        Next


        rptlibIVA.SetDataSource(miDataTable)
        rptlibIVA.Refresh()
        Me.CrystalReportViewer1.ReportSource = rptlibIVA

        ' VISUALIZAMOS
        Me.CrystalReportViewer1.Refresh()
    End Sub
#End Region


    ''' <summary>
    ''' Los valores de los "?" de la consulta de un reporte, en orden.
    ''' </summary>
    Private Sub AgregoParametros(ByVal unAdaptador As Odbc.OdbcDataAdapter, ByVal parametros() As Object)
        ' ODBC commands bind by position, so each value gets an empty name and is added in array
        ' order: the first value fills the first "?", the second the second, and so on. Each
        ' placeholder needs a value here, and an empty array adds nothing.
        For Each valor As Object In parametros
            unAdaptador.SelectCommand.Parameters.Add(New Odbc.OdbcParameter("", valor))
        Next
    End Sub
End Class
