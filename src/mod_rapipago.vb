Option Strict Off
Option Explicit On

Module mod_rapipago
    ''' <summary>
    ''' Weights are matched by position from index 0, so the string being checked can be at most 21
    ''' digits long, or the lookup runs past the end.
    ''' </summary>
    Dim vConst As String = "135793579357935793579" 'var se multiplica digito x digito tomando la mayor longitud entre los dos
    'numero de 15 dig + var de 2 + var de 2

    Public Function GeneroCodigoBarras(ByVal unCliente_ID As String) As String
        'Codigo de la empresa(17390) + Codigo de Centro de Pago + Identificador de la empresa + Digito verificador
        'CC - Iden empresa + Cliente
        'Digitos verificadores entre las posiciones 1 y 6

        'tomando la longitud de la concatenacion tomo la mayor para armar la var de convstant de la misma longitud

        Dim unPrimeraCadena As String
        Dim unDigitoVerificador1 As String
        Dim unDigitoVerificador2 As String

        unPrimeraCadena = inicioCentral.com_empcodigo & rellenoCerosString(unCliente_ID)

        unDigitoVerificador1 = DigitoVerificador_1(unPrimeraCadena)
        ' The second digit is computed over the first string plus the first digit, so it must come
        ' after it.
        unDigitoVerificador2 = DigitoVerificador_1(unPrimeraCadena & unDigitoVerificador1)

        GeneroCodigoBarras = unPrimeraCadena & unDigitoVerificador1 & unDigitoVerificador2
    End Function

    Public Function GeneroCodigoBarrasCodificado(ByVal unCliente_ID As String) As String
        Dim unPrimeraCadena As String
        Dim unDigitoVerificador1 As String
        Dim unDigitoVerificador2 As String

        unPrimeraCadena = inicioCentral.com_empcodigo & rellenoCerosString(unCliente_ID)

        unDigitoVerificador1 = DigitoVerificador_1(unPrimeraCadena)
        unDigitoVerificador2 = DigitoVerificador_1(unPrimeraCadena & unDigitoVerificador1)

        GeneroCodigoBarrasCodificado = unPrimeraCadena & unDigitoVerificador1 & unDigitoVerificador2
        If inicioCentral.com_empcodigo = "1639" Then GeneroCodigoBarrasCodificado = CVCodBarra128C(GeneroCodigoBarrasCodificado)

    End Function
    Private Function rellenoCerosString(ByVal unValor As String) As String
        Dim unaCadena As String
        Select Case Len(unValor)
            Case 1
                unaCadena = "0000000" & unValor
            Case 2
                unaCadena = "000000" & unValor
            Case 3
                unaCadena = "00000" & unValor
            Case 4
                unaCadena = "0000" & unValor
            Case 5
                unaCadena = "000" & unValor
            Case 6
                unaCadena = "00" & unValor
            Case 7
                unaCadena = "0" & unValor
            Case 8
                unaCadena = unValor
            ' Any other length, including empty or over eight digits, is rejected because it
            ' cannot fill exactly eight characters.
            Case Else
                Throw New System.ArgumentException("El identificador de cliente debe tener entre 1 y 8 digitos.", "unValor")
        End Select

        rellenoCerosString = unaCadena
    End Function
    Public Function DigitoVerificador_1(ByVal str_codigo As String) As String
        Dim intVRL As Integer
        Dim contador As Integer

        For contador = 0 To (Len(str_codigo) - 1)
            ' Every character must be a digit, or CInt throws.
            intVRL = intVRL + (CInt(str_codigo(contador).ToString()) * CInt(vConst(contador).ToString()))
        Next contador
        ' Example: a weighted sum of 37 gives Int(18.5) = 18, and 18 Mod 10 = 8.
        intVRL = Int(intVRL / 2) Mod 10
        DigitoVerificador_1 = intVRL
    End Function

    Public Function CVCodBarra128C(ByVal pCodigoBarra) '128C
        ' El codigo no acepta los "." 
        ' Por otro lado, el código debe ser par, en caso de ser impar, se le agrega un cero.

        Dim cPasa128, cCodigo, cSuma, cFin
        Dim i, testX, k
        testX = Chr(137)
        ' Asc(Chr(137)) - 32 = 105, the Code 128 Start C value, which seeds the checksum.
        i = Asc(testX) - 32
        cSuma = i
        pCodigoBarra = Trim(pCodigoBarra)
        k = Len(pCodigoBarra)
        If k Mod 2 <> 0 Then
            pCodigoBarra = "0" + pCodigoBarra
            k = Len(pCodigoBarra)
            MsgBox("El codigo debe ser par, se agregara un 0")
        End If
        cPasa128 = ""
        For i = 1 To k Step 2
            ' Each digit pair 00 to 99 becomes one character, its value plus 32.
            cPasa128 = cPasa128 + Chr(Int(Mid(pCodigoBarra, i, 2)) + 32)
        Next i
        pCodigoBarra = cPasa128
        k = Len(pCodigoBarra)
        For i = 1 To k
            cCodigo = Asc(Mid(pCodigoBarra, i, 1)) - 32
            cSuma = cSuma + cCodigo * i
        Next i
        ' Example: pairs 12 and 34 give 105 + 12*1 + 34*2 = 185, and 185 Mod 103 = 82.
        cFin = Chr(cSuma Mod 103 + 32)
        pCodigoBarra = testX + pCodigoBarra + cFin + Chr(138)
        ' The substitutions come after the checksum, so the sum uses the unmapped values.
        pCodigoBarra = Replace(pCodigoBarra, " ", Chr(232))
        pCodigoBarra = Replace(pCodigoBarra, Chr(127), Chr(192))
        pCodigoBarra = Replace(pCodigoBarra, Chr(128), Chr(193))
        CVCodBarra128C = pCodigoBarra
    End Function

End Module
