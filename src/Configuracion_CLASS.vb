' Loads per-field print layout settings for one document kind from the conf_facturas table over
' ODBC and exposes them as public parametro fields. The constructor first resets every field to
' default values, then runs a parameterized query and copies the margins, font size and bold flag
' from each row whose campo value it recognizes. A field with no matching row keeps its defaults,
' so a margin of 9999 marks a field the table did not configure. The shared connection
' class_ConexionODBC.CONN must already be open, since ExecuteReader needs an open connection.
Imports Microsoft.Data.Odbc

Public Class Configuracion_CLASS

    ''' <summary>
    ''' Print settings for one field: left margin, top margin, font size, bold flag and font name. The members
    ''' other than tipo have no declared type, so they hold Object. Loaded values are strings, while defaults are
    ''' Integer 9999 and 0.
    ''' </summary>
    Structure parametro
        Dim margen_izq
        Dim margen_sup
        Dim tamanio
        Dim negrita
        Dim tipo As String
    End Structure

    ''' <summary>
    ''' Each field below holds one printed item, filled from the row whose campo matches its Case in
    ''' New. The names do not always match the column text: "DatosDomicilio" fills vclie_dir and
    ''' "Producto" fills vdetalle.
    ''' </summary>
    Public vdia As parametro
    Public vmes As parametro
    Public vanio As parametro
    Public vclie_dat As parametro
    Public vclie_dir As parametro
    Public vcuit As parametro
    Public vcant As parametro
    Public vdetalle As parametro
    Public vpunit As parametro
    Public vimporte As parametro
    Public vtotal As parametro
    Public vsubtot As parametro
    Public vtotiva As parametro
    Public vdesc As parametro
    Public vlocalidad As parametro
    Public vcondiva As parametro
    Public vcodigo As parametro

    ''' <summary>
    ''' Builds the configuration for the document kind in unaFactura, compared against the factura
    ''' column. A Nothing argument is bound as an empty string, not as a null parameter.
    ''' </summary>
    Public Sub New(ByVal unaFactura As String)

        'unaFactura=Factura ó Recibo

        Dim sSql As String = "SELECT * from conf_facturas WHERE factura=? "
        ' ODBC binds ? placeholders by position, not by name, so the name "factura" given to the
        ' parameter does not matter and the order of Parameters.Add calls does.
        Dim cmd As New OdbcCommand(sSql, class_ConexionODBC.CONN)
        Dim rec As OdbcDataReader = Nothing

        cmd.Parameters.Add(New OdbcParameter("factura", If(unaFactura, "")))

        ' Defaults must be set before reading so that any field without a row still has values. If
        ' two rows share a campo, the later row read overwrites the earlier one, because each Case
        ' assigns unconditionally.
        InicializoValores()
        'Aquí llena la configuración
        Try
        ' If anything from here on throws, Finally still closes the reader and disposes the
        ' command, but the exception leaves New, so no object is created.
        rec = cmd.ExecuteReader()
        While rec.Read
            ' Each row updates at most one of the seventeen fields. A campo value that matches
            ' none of these Cases is skipped without error.
            Select Case rec.Item("campo")
                Case "Dia"
                    ' Convert.ToString stores margins and sizes as text, so a numeric column value
                    ' of 15 becomes "15". A DBNull column becomes an empty string rather than
                    ' keeping the 9999 default.
                    vdia.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vdia.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    ' The size comes from the column tamanio_tipog and is stored in the member
                    ' tamanio.
                    vdia.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    ' Convert.ToBoolean turns a numeric column into True when it is nonzero and
                    ' parses "True"/"False" text. A DBNull or other text such as "1" throws, which
                    ' aborts the whole load.
                    vdia.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Mes"
                    vmes.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vmes.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vmes.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vmes.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Anio"
                    vanio.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vanio.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vanio.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vanio.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "DatosCliente"
                    vclie_dat.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vclie_dat.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vclie_dat.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vclie_dat.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "DatosDomicilio"
                    vclie_dir.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vclie_dir.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vclie_dir.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vclie_dir.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "DatosCuit"
                    vcuit.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vcuit.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vcuit.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vcuit.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Cantidad"
                    vcant.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vcant.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vcant.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vcant.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Producto"
                    vdetalle.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vdetalle.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vdetalle.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vdetalle.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "PUnitario"
                    vpunit.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vpunit.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vpunit.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vpunit.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Importe"
                    vimporte.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vimporte.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vimporte.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vimporte.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Total"
                    vtotal.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vtotal.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vtotal.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vtotal.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "SubTotal"
                    vsubtot.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vsubtot.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vsubtot.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vsubtot.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "TotalIVA"
                    vtotiva.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vtotiva.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vtotiva.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vtotiva.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Descuento"
                    vdesc.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vdesc.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vdesc.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vdesc.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Localidad"
                    vlocalidad.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vlocalidad.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vlocalidad.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vlocalidad.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "CondIVA"
                    vcondiva.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vcondiva.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vcondiva.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    vcondiva.negrita = Convert.ToBoolean(rec.Item("negrita"))
                Case "Codigo"
                    vcodigo.margen_izq = Convert.ToString(rec.Item("margen_izq"))
                    vcodigo.margen_sup = Convert.ToString(rec.Item("margen_sup"))
                    vcodigo.tamanio = Convert.ToString(rec.Item("tamanio_tipog"))
                    ' Codigo is the last recognized campo. A new printed item needs its own Case
                    ' here as well as a block in InicializoValores.
                    vcodigo.negrita = Convert.ToBoolean(rec.Item("negrita"))
            End Select
        End While
        Finally
            ' rec is still Nothing if ExecuteReader threw, hence the check. Closing the reader
            ' keeps an open reader from holding the shared connection that other commands use.
            If rec IsNot Nothing Then rec.Close()
            cmd.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Sets margins to 9999, size to 0 and bold to False for each of the seventeen fields, and
    ''' leaves tipo unchanged. For example, if the table has only a "Total" row, vtotal ends up with
    ''' the loaded strings while vdia keeps 9999, 9999, 0 and False.
    ''' </summary>
    Private Sub InicializoValores()

        'Todos los campos son inicializados
        With vdia
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vmes
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vanio
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vclie_dat
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vclie_dir
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vcuit
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vcant
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vdetalle
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vpunit
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vimporte
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vtotal
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vsubtot
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With


        With vtotiva
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vdesc
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vlocalidad
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        With vcondiva
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With

        ' A parametro field with no block here keeps its structure defaults of Nothing for every
        ' member when no row matches it, instead of the 9999 marker.
        With vcodigo
            .margen_izq = 9999
            .margen_sup = 9999
            .tamanio = 0
            .negrita = False
        End With


    End Sub

End Class
