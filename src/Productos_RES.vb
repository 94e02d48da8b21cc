Imports ZedGraph
Imports Microsoft.Data.Odbc

Public Class Productos_RES
    Dim unProducto As Productos_CLASS
    ''' <summary>
    ''' Callers must set this before the form loads, because Load builds the product and the chart
    ''' query from it.
    ''' </summary>
    Public unCodigo As String

    Private Sub Productos_RES_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()

        End If


        ' Enter moves focus like Tab. KeyPreview lets the form see the key before the focused
        ' control does.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Labels and chart are filled once, on load. A changed unCodigo takes effect only when the
    ''' form is opened again.
    ''' </summary>
    Private Sub Productos_RES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'FORMA DE CARGA DEL FORMULARIO
        unProducto = New Productos_CLASS(unCodigo)
        ltitulo.Text = unProducto.descrip_producto
        lcant7.Text = "Cantidad vendida en 7 dias: " & unProducto.CantidadVendida(7).ToString()
        lcant15.Text = "Cantidad vendida en 15 dias: " & unProducto.CantidadVendida(15).ToString()
        lcant30.Text = "Cantidad vendida en 30 dias: " & unProducto.CantidadVendida(30).ToString()
        lmejorprecio.Text = "Mejor Precio: $" & unProducto.ProveedorMejorPrecio().ToString()
        lpeorprecio.Text = "Peor Precio: $" & unProducto.ProveedorPeorPrecio().ToString()
        lultimacompra.Text = "Ultima Compra: $" & unProducto.ProveedorUltimoPrecio().ToString()
        graficoStock()
    End Sub
    Private Sub graficoStock()
        Dim SqlComm As OdbcCommand
        Dim sqlstring As String
        Dim cont As Integer
        Dim fech As DateTime
        Dim LineaAcompras As PointPairList
        Dim LineaAventas As PointPairList
        Dim nota As String

        Dim LC As LineItem
        Dim DReader As OdbcDataReader
        Dim myPane As GraphPane = grafico_ventas.GraphPane
        Dim cantMax As Double = 0
        Dim cantVal As Double
        myPane.Title.Text = "Historico de Ventas"
        myPane.XAxis.Title.Text = "Dias"
        myPane.XAxis.Type = AxisType.Date
        myPane.XAxis.Scale.Format = "d MMM"
        myPane.XAxis.Scale.MajorUnit = DateUnit.Day
        myPane.YAxis.Title.Text = "Cantidad"

        LineaAventas = New PointPairList
        LineaAcompras = New PointPairList
        cont = 0
        ' Gives one row per day and movement type over the last 45 days. Several moves on the same
        ' day are summed, and the absolute value makes both purchases and sales plot as positive
        ' quantities.
        ' A purchase is its screen's own 'Compra a Proveedor' row (its depot row, which names the
        ' supplier, would count it twice); a sale's row starts with 'Venta de Producto' and its number.
        sqlstring = "SELECT sum(abs((stock_ant-stock_nue)*-1)) as cant,fecha,forma_act FROM productos_hist where (forma_act = 'Compra a Proveedor' or forma_act like 'Venta de Producto%') " & _
        " and prod_id= ? AND fecha >= DATE_SUB(CURRENT_DATE(), INTERVAL 45 DAY) group by DATE_FORMAT(fecha,'%Y-%m-%d'),forma_act like 'Venta de Producto%' order by fecha asc "
        SqlComm = New OdbcCommand(sqlstring, class_ConexionODBC.CONN)
        ' ODBC binds ? markers by position, so parameters must be added in marker order.
        SqlComm.Parameters.Add("prod_id", unCodigo)
        DReader = SqlComm.ExecuteReader()
        While (DReader.Read = True)
            cont = cont + 1
            fech = DReader.GetDate(1) ' obtengo fechas actuales de la base
            ' Only year, month and day are kept, so the points sit on the day ticks.
            Dim x As Double = New XDate(DatePart(DateInterval.Year, fech), DatePart(DateInterval.Month, fech), DatePart(DateInterval.Day, fech))
            cantVal = DReader.GetDouble(0)
            If cantVal > cantMax Then
                cantMax = cantVal
            End If
            nota = DReader.GetString(2)
            If nota.StartsWith("Venta de Producto") Then
                LineaAventas.Add(x, cantVal) ' agrego en funcion del valor primer parametro de funcion eje de coordenadas "x"
            Else
                LineaAcompras.Add(x, cantVal) ' agrego en funcion del valor primer parametro de funcion eje de coordenadas "x"

            End If

        End While
        DReader.Close()
        LC = myPane.AddCurve("Linea de Ventas", LineaAventas, Color.Red, SymbolType.Diamond)
        LC = myPane.AddCurve("Linea de Compras", LineaAcompras, Color.Blue, SymbolType.Star)
        ' LC now holds the purchases curve, so these settings apply only to it.
        LC.Symbol.Fill = New Fill(Color.White)
        LC.Symbol.Fill = New Fill(Color.White)
        LC.IsY2Axis = False

        myPane.XAxis.MajorGrid.IsVisible = False

        myPane.YAxis.Scale.FontSpec.FontColor = Color.Red
        myPane.YAxis.Title.FontSpec.FontColor = Color.Red
        myPane.YAxis.MajorTic.IsOpposite = False
        myPane.YAxis.MinorTic.IsOpposite = False
        myPane.YAxis.MajorGrid.IsZeroLine = False
        myPane.YAxis.Scale.Align = AlignP.Inside
        myPane.YAxis.Scale.Min = 0
        ' With no rows, cantMax stays 0 and both curves are empty.
        myPane.YAxis.Scale.Max = LIBRERIAS.PorcentajeCalculo(cantMax, 20, "Incremento")
        myPane.Y2Axis.IsVisible = True
        myPane.Y2Axis.Scale.FontSpec.FontColor = Color.Blue
        myPane.Y2Axis.Title.FontSpec.FontColor = Color.Blue

        myPane.Y2Axis.MajorTic.IsOpposite = False
        myPane.Y2Axis.MinorTic.IsOpposite = False

        myPane.Y2Axis.MajorGrid.IsVisible = True
        myPane.Y2Axis.Scale.Align = AlignP.Inside


        myPane.Chart.Fill = New Fill(Color.White, Color.LightGray, 45)
        grafico_ventas.IsShowHScrollBar = False
        grafico_ventas.IsShowVScrollBar = False
        grafico_ventas.IsAutoScrollRange = False
        grafico_ventas.IsScrollY2 = True
        grafico_ventas.IsShowPointValues = True
        grafico_ventas.AxisChange()
        grafico_ventas.Invalidate()
    End Sub

 
End Class
