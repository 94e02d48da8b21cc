Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports Microsoft.Data.Odbc

Module LIBRERIA_FACTURACION_ELEC

    ''' <summary>
    ''' The service proxy and the authentication object live at module level, so every call in this
    ''' module shares them; the proxy URL is reassigned from inicioCentral.vWSDL_WSFE at the start
    ''' of each request.
    ''' </summary>
    Dim miWSDL As wsfev1.Service = New wsfev1.Service()
    Dim FEAuthRequest As New wsfev1.FEAuthRequest

    Public Sub GENERO_FACUTA_ELECTONICA_B(vGrilla As DataGridView, ByVal vVenta As VENTAS_Class)
        ' Returns with no message when the activation check fails, so callers get no feedback on
        ' that path.
        If RecuperoValidacionAFIP() = False Then Exit Sub

        miWSDL.Url = inicioCentral.vWSDL_WSFE


        FEAuthRequest.Token = ""
        FEAuthRequest.Sign = ""
        FEAuthRequest.Cuit = ""

        Dim objFECAERequest As New wsfev1.FECAERequest()
        Dim objFECAECabRequest As New wsfev1.FECAECabRequest()
        objFECAECabRequest.CantReg = 0
        objFECAECabRequest.CbteTipo = 0
        objFECAECabRequest.PtoVta = 0

        ' Se crean los objetos para las request
        Dim indice As Integer = 0
        Dim HastaIndice As Integer = vGrilla.Rows.Count - 1
        ' Builds one detail record per grid row, so the array holds Rows.Count entries; an empty
        ' grid gives HastaIndice = -1, an empty array and no loop passes.
        Dim vfeItem(HastaIndice) As wsfev1.FECAEDetRequest

        For indice = 0 To HastaIndice

            Dim FeItem As New wsfev1.FECAEDetRequest
            With FeItem
                ' Cells are read by position, 0 to 16. Concepto and DocTipo keep the first two
                ' characters of the cell text and MonId keeps the first three, so shorter text
                ' makes Substring throw. This loop runs before the Try, so that exception reaches
                ' the caller.
                .Concepto = vGrilla.Rows(indice).Cells(0).Value.ToString.Substring(0, 2)
                .DocTipo = vGrilla.Rows(indice).Cells(1).Value.ToString.Substring(0, 2)
                .DocNro = vGrilla.Rows(indice).Cells(2).Value

                .CbteDesde = vGrilla.Rows(indice).Cells(3).Value
                .CbteHasta = vGrilla.Rows(indice).Cells(4).Value

                .CbteFch = vGrilla.Rows(indice).Cells(5).Value

                .ImpTotal = vGrilla.Rows(indice).Cells(6).Value
                .ImpTotConc = vGrilla.Rows(indice).Cells(7).Value
                .ImpNeto = vGrilla.Rows(indice).Cells(8).Value
                .ImpOpEx = vGrilla.Rows(indice).Cells(9).Value
                .ImpTrib = vGrilla.Rows(indice).Cells(10).Value
                .ImpIVA = vGrilla.Rows(indice).Cells(11).Value

                .FchServDesde = vGrilla.Rows(indice).Cells(12).Value
                .FchServHasta = vGrilla.Rows(indice).Cells(13).Value
                .FchVtoPago = vGrilla.Rows(indice).Cells(14).Value
                .MonId = vGrilla.Rows(indice).Cells(15).Value.ToString.Substring(0, 3)
                .MonCotiz = vGrilla.Rows(indice).Cells(16).Value

            End With

            vfeItem(indice) = FeItem

        Next

        objFECAERequest.FeCabReq = objFECAECabRequest
        objFECAERequest.FeDetReq = vfeItem
        '// Invocación al método, se llena objeto Response

        Dim objFECAEResponse As New wsfev1.FECAEResponse

        Try
            ' Writes the response to an XML file, then shows each error and each event in its own
            ' message box; an exception from the call, the file write or the display becomes a
            ' single message and does not propagate.
            objFECAEResponse = miWSDL.FECAESolicitar(FEAuthRequest, objFECAERequest)
            If Not objFECAEResponse Is Nothing Then
                Dim sw As New StreamWriter("C:\WSFEV1_objFECAEResponse.xml")
                Dim sr As New XmlSerializer(objFECAEResponse.GetType)
                sr.Serialize(sw, objFECAEResponse)
                sw.Close()
                MessageBox.Show("Se generó el archivo C:\WSFEV1_objFECAEResponse.xml")
            End If
            If Not objFECAEResponse.Errors Is Nothing Then
                For indice = 0 To objFECAEResponse.Errors.Length - 1
                    MessageBox.Show("objFECAEResponse.Errors(i).Code: " & _
                        objFECAEResponse.Errors(indice).Code.ToString() & _
                        ControlChars.CrLf & "objFECAEResponse.Errors(i).Msg: " & _
                        objFECAEResponse.Errors(indice).Msg)
                Next
            End If
            If Not objFECAEResponse.Events Is Nothing Then
                For indice = 0 To objFECAEResponse.Events.Length - 1
                    MessageBox.Show("objFECAEResponse.Events(i).Code: " & _
                        objFECAEResponse.Events(indice).Code.ToString() & _
                        ControlChars.CrLf & "objFECAEResponse.Events(i).Msg: " & _
                        objFECAEResponse.Events(indice).Msg)
                Next
            End If

        Catch ex As Exception
            MessageBox.Show("Error al solicitar el CAE: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Concatenates the five fields, appends one check digit and wraps the result in a leading and
    ''' a trailing space.
    ''' </summary>
    Public Function GeneroCodigoBarrasAFIP(ByVal vCuit As String, ByVal vCodComp As String, ByVal vPtoVta As String, ByVal vCae As String, ByVal vCaeVen As String) As String
        Dim i As Integer
        Dim fString As String = ""
        Dim d As String = ""

        fString = vCuit & vCodComp & vPtoVta & vCae & vCaeVen

        Dim intPar As Integer = 0
        Dim intImpar As Integer = 0

        ' Digits at odd positions go to intImpar and digits at even positions go to intPar. The
        ' joined string needs at least 39 digits, because a missing or non-numeric character makes
        ' CLng fail. Characters past the 39th are not weighted.
        For i = 1 To 39
            If i Mod 2 = 0 Then
                intPar += CLng(Mid(fString, i, 1))
            Else
                intImpar += CLng(Mid(fString, i, 1))
            End If
        Next
        ' Mod binds tighter than subtraction. With intPar = 20 and intImpar = 15, the weighted sum
        ' is 65, 65 Mod 10 = 5 and the digit is 10 - 5 = 5; a sum ending in 0 gives 10, which the
        ' next line turns into 0.
        d = (10 - (intPar + (3 * intImpar)) Mod 10).ToString()
        If d = 10 Then d = 0

        Return " " & fString & d & " "
    End Function

    Public Function RecuperoValidacionAFIP() As Boolean
        ' A runtime error such as a failed query is skipped and not raised, so callers only ever
        ' see the returned Boolean.
        On Error Resume Next

        Dim vSQL_str As String = ""
        vSQL_str = "SELECT afip_mod_hab from conf_com " & _
                   " limit 1 "

        Dim cmd1 As OdbcCommand
        cmd1 = New OdbcCommand(vSQL_str, CONN)
        Dim dr1 As OdbcDataReader = cmd1.ExecuteReader()
        If dr1.Read Then
            ' Reads only the first conf_com row. If no row exists or the value differs from this
            ' literal, the function keeps the Boolean default False.
            If Convert.ToString(dr1("afip_mod_hab")) = "AFIP_MODULE_ACTIVATION_KEY_PLACEHOLDER" Then
                RecuperoValidacionAFIP = True
            End If
        End If
        dr1.Close()

    End Function

End Module
