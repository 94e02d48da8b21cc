''' <summary>
''' Maps customer VAT category text to a one-letter code and provides two amount helpers: a
''' percentage of an amount rounded to the configured number of decimals, and the net price inside a
''' VAT-inclusive price. The grid column indexes match the ones used by the HASAR printing routines.
''' </summary>
Module LIBRERIA_FISCAL_EPSON
    '' INICIO DE CONSTANTES PARA CONFIGURACION DE LA GRILLA DE PRODUCTOS
    Const vcol_codigo = 0
    Const vcol_descrip = 1
    Const vcol_cant = 2
    Const vcol_punit = 3
    Const vcol_ptotal = 4
    Const vcol_iva = 5
    Const vcol_psiva = 6

    ''' <summary>
    ''' Returns F, I, E, N, M or S for the six known category texts; any other text, including a
    ''' different spelling, leaves the result empty.
    ''' </summary>
    Private Function ValidoIva(ByVal unTipo As String) As String
        ValidoIva = ""
        Select Case unTipo
            Case "Consumidor Final"
                ValidoIva = "F"
            Case "Resp. Inscripto"
                ValidoIva = "I"
            Case "Exento"
                ValidoIva = "E"
            Case "Resp. No Inscripto"
                ValidoIva = "N"
            Case "Monotributo"
                ValidoIva = "M"
            Case "No Categorizado"
                ValidoIva = "S"
        End Select
    End Function


    Public Function ImprimoFacturaB__(ByVal unaVenta As VENTAS_Class, ByVal unaGrilla As DataGridView) As Boolean
    End Function

    Public Sub CierreZ_EPSON()
    End Sub


    ''' <summary>
    ''' A zero percentage returns 0 without rounding. For example, 250 at 21 gives 52.5, rounded to
    ''' inicioCentral.sys_cant_dec decimals.
    ''' </summary>
    Private Function Porcentaje(ByVal unMonto As Double, ByVal unPorc As Double) As Double
        If unPorc = 0 Then
            Porcentaje = 0
            Exit Function
        End If
        Porcentaje = (unMonto * unPorc) / 100
        Porcentaje = Math.Round(Porcentaje, inicioCentral.sys_cant_dec)
    End Function

    Public Function ImprimoFacturaA__(ByVal unaVenta As VENTAS_Class, ByVal unaGrilla As DataGridView) As Boolean
    End Function


    ''' <summary>
    ''' Removes VAT from a price that includes it, always rounding to 2 decimals. For example, 121
    ''' at 21 gives 121 / 121 * 100 = 100.
    ''' </summary>
    Public Function ProductoSinIVA(ByVal unPrecio As Double, ByVal unIVA As Double) As Double
        Dim ProductoConIVA As Double
        ProductoConIVA = 100 + unIVA
        ProductoSinIVA = Math.Round(((unPrecio / ProductoConIVA) * 100), 2) ' monto_neto
    End Function
End Module
