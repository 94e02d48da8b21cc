' Sustituto de Microsoft.VisualBasic.PowerPacks (los controles de lineas de Visual Basic PowerPacks,
' que no se obtienen de ningun registro de paquetes). Solo tiene lo que usan los formularios del
' programa: ShapeContainer, Shape y LineShape, que dibujan las lineas separadoras de los formularios.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Control que ocupa todo su contenedor y dibuja las figuras de Shapes en OnPaint.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Private ReadOnly vShapes As New List(Of Shape)
        Private vTamanioBase As Size
        Private vTamanioTomado As Boolean = False

        Public Sub New()
            ' Los disenadores lo ubican en (0,0) con el tamanio del formulario, detras de los demas controles.
            Me.Dock = DockStyle.Fill
            Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public ReadOnly Property Shapes() As List(Of Shape)
            Get
                Return vShapes
            End Get
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            ' El tamanio del disenador es la referencia para los anclajes de las figuras.
            vTamanioBase = Me.Size
            vTamanioTomado = True
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            If Not vTamanioTomado Then Exit Sub
            Dim dAncho As Integer = Me.Width - vTamanioBase.Width
            Dim dAlto As Integer = Me.Height - vTamanioBase.Height
            For Each unaFigura As Shape In vShapes
                unaFigura.AjustarAnclaje(dAncho, dAlto)
            Next
            vTamanioBase = Me.Size
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each unaFigura As Shape In vShapes
                unaFigura.Dibujar(e.Graphics)
            Next
        End Sub
    End Class

    Public MustInherit Class Shape
        Inherits Component

        Private vAnchor As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left

        Public Property Name() As String

        Public Property Anchor() As AnchorStyles
            Get
                Return vAnchor
            End Get
            Set(ByVal value As AnchorStyles)
                vAnchor = value
            End Set
        End Property

        Friend MustOverride Sub Dibujar(ByVal g As Graphics)

        ' Recibe cuanto cambio el ancho y el alto del contenedor.
        Friend MustOverride Sub AjustarAnclaje(ByVal dAncho As Integer, ByVal dAlto As Integer)
    End Class

    ''' <summary>
    ''' Linea de (X1,Y1) a (X2,Y2), en coordenadas del ShapeContainer, de 1 pixel y en negro.
    ''' Las propiedades son publicas porque resources.ApplyResources las asigna por reflexion.
    ''' </summary>
    Public Class LineShape
        Inherits Shape

        Public Property X1() As Integer
        Public Property Y1() As Integer
        Public Property X2() As Integer
        Public Property Y2() As Integer

        Friend Overrides Sub Dibujar(ByVal g As Graphics)
            g.DrawLine(Pens.Black, X1, Y1, X2, Y2)
        End Sub

        Friend Overrides Sub AjustarAnclaje(ByVal dAncho As Integer, ByVal dAlto As Integer)
            ' Anclada a ambos lados se estira por el extremo mas lejano; anclada solo al lado
            ' derecho (o inferior) se desplaza entera.
            If (Anchor And AnchorStyles.Right) <> 0 Then
                If (Anchor And AnchorStyles.Left) = 0 Then
                    X1 += dAncho : X2 += dAncho
                ElseIf X2 >= X1 Then
                    X2 += dAncho
                Else
                    X1 += dAncho
                End If
            End If
            If (Anchor And AnchorStyles.Bottom) <> 0 Then
                If (Anchor And AnchorStyles.Top) = 0 Then
                    Y1 += dAlto : Y2 += dAlto
                ElseIf Y2 >= Y1 Then
                    Y2 += dAlto
                Else
                    Y1 += dAlto
                End If
            End If
        End Sub
    End Class

End Namespace
