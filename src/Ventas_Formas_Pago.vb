''' <summary>
''' Payment method of the sale being rung up in VENTAS_ABM (F11). The caller reads the choice after
''' the window closes, and only when vseleccion is True.
''' </summary>
Public Class Ventas_Formas_Pago
    Public vseleccion As Boolean = False

    Private Sub Ventas_Formas_Pago_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LlenoCombo_TARJETAS(ctarjeta)
        LlenoCombo_Formas_de_Pago(cfpago)
        HabilitoCampos()
    End Sub

    Private Sub cfpago_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cfpago.SelectedIndexChanged
        HabilitoCampos()
    End Sub

    ''' <summary>
    ''' The detail list belongs to the chosen method; card and postnet apply to card payments, the
    ''' cash part to combined payments and the amount paid now to account sales.
    ''' </summary>
    Private Sub HabilitoCampos()
        ' While the list is being bound SelectedValue is not yet the id.
        If Not IsNumeric(cfpago.SelectedValue) Then Exit Sub
        LlenoCombo_Formas_de_Pago_Detalle(cdet, cfpago.SelectedValue)
        ctarjeta.Enabled = (RetornoFormaPago() = "TARJETA DE CREDITO" Or RetornoFormaPago() = "PAGO COMBINADO")
        tpostnet.Enabled = ctarjeta.Enabled
        tefectivo.Enabled = (RetornoFormaPago() = "PAGO COMBINADO")
        tentrega.Enabled = (RetornoFormaPago() = "CUENTA CORRIENTE")
    End Sub

    Public Function RetornoFormaPago() As String
        Return cfpago.GetItemText(cfpago.SelectedItem)
    End Function

    ''' <summary>
    ''' formas_pago_det.valor of the chosen detail: below 0 a discount, above 0 a surcharge, 0 when
    ''' the method has no detail.
    ''' </summary>
    Public Function RetornoPorcentaje() As Double
        If cdet.Enabled = False OrElse Not IsNumeric(cdet.SelectedValue) Then Return 0
        Return CDbl(cdet.SelectedValue)
    End Function

    Public Function RetornoDetalle() As String
        If cdet.Enabled = False Then Return ""
        Return cdet.GetItemText(cdet.SelectedItem)
    End Function

    Private Sub menuAplicar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuAplicar.Click
        If (tefectivo.Enabled And Not IsNumeric(tefectivo.Text)) Or (tentrega.Enabled And Not IsNumeric(tentrega.Text)) Then
            MsgBox("Verifique el monto ingresado.", MsgBoxStyle.Critical, vsistema_nombre)
            Exit Sub
        End If
        vseleccion = True
        Me.Close()
    End Sub
End Class
