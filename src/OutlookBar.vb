Imports System.Drawing.Drawing2D

Namespace OutlookStyleControls

    ''' <summary>
    ''' Barra de botones apilados, estilo Outlook (la usa Configuracion_ABM). Cada boton ocupa
    ''' ButtonHeight pixeles, se pinta con un degrade segun este normal, bajo el mouse o
    ''' seleccionado, y al hacer clic sobre uno habilitado lo selecciona y lanza Click.
    ''' </summary>
    Public Class OutlookBar
        Inherits UserControl

        ''' <summary>
        ''' Shadows the inherited Click so handlers get the button itself; it is raised only from
        ''' OnMouseClick, after SelectedButton has been set, so a handler reading SelectedButton
        ''' already sees the new one.
        ''' </summary>
        Public Shadows Event Click(ByVal sender As Object, ByVal e As ButtonClickEventArgs)

        Public Class ButtonClickEventArgs
            Inherits EventArgs

            Private vBoton As OutlookBarButton

            Public Sub New(ByVal unBoton As OutlookBarButton)
                vBoton = unBoton
            End Sub

            Public ReadOnly Property SelectedButton() As OutlookBarButton
                Get
                    Return vBoton
                End Get
            End Property
        End Class

        ''' <summary>
        ''' List order is screen order: button i fills rows i*ButtonHeight to (i+1)*ButtonHeight-1
        ''' from the top. Buttons returns this list itself, and changing it triggers no repaint
        ''' here.
        ''' </summary>
        Private vBotones As New List(Of OutlookBarButton)
        ''' <summary>
        ''' Compared by reference in OnPaint; if it is Nothing or a button not in the list, no row
        ''' is painted as selected.
        ''' </summary>
        Private vSeleccionado As OutlookBarButton
        Private vAltoBoton As Integer = 30
        ''' <summary>
        ''' Row under the pointer, or -1 when the pointer is over no button; OnMouseMove and
        ''' OnMouseLeave keep it current.
        ''' </summary>
        Private vIndiceMouse As Integer = -1

        Public Property GradientButtonNormalLight() As Color = Color.White
        Public Property GradientButtonNormalDark() As Color = Color.LightGray
        Public Property GradientButtonHoverLight() As Color = Color.White
        Public Property GradientButtonHoverDark() As Color = Color.Khaki
        Public Property GradientButtonSelectedLight() As Color = Color.White
        Public Property GradientButtonSelectedDark() As Color = Color.Orange

        ''' <summary>
        ''' Double buffering avoids flicker from the many Invalidate calls on mouse moves;
        ''' ResizeRedraw repaints everything on resize because every row spans the full width.
        ''' </summary>
        Public Sub New()
            Me.DoubleBuffered = True
            Me.ResizeRedraw = True
        End Sub

        Public ReadOnly Property Buttons() As List(Of OutlookBarButton)
            Get
                Return vBotones
            End Get
        End Property

        Public Property ButtonHeight() As Integer
            Get
                Return vAltoBoton
            End Get
            Set(ByVal value As Integer)
                ' No range check: zero or a negative height makes IndiceEn return -1 and OnPaint
                ' draw nothing.
                vAltoBoton = value
                Me.Invalidate()
            End Set
        End Property

        Public Property SelectedButton() As OutlookBarButton
            Get
                Return vSeleccionado
            End Get
            Set(ByVal value As OutlookBarButton)
                vSeleccionado = value
                Me.Invalidate()
            End Set
        End Property

        ' Devuelve el indice del boton bajo la coordenada y, o -1 si no hay ninguno.
        Private Function IndiceEn(ByVal y As Integer) As Integer
            ' Prevents the division by zero in the next step.
            If vAltoBoton <= 0 OrElse y < 0 Then Return -1
            ' Integer division picks the row: with height 30, y = 89 gives 2 (third button) and y
            ' = 90 gives 3.
            Dim i As Integer = y \ vAltoBoton
            ' Space below the last button: with 3 buttons of 30 px, y = 100 gives 3, so -1.
            If i >= vBotones.Count Then Return -1
            Return i
        End Function

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim i As Integer = IndiceEn(e.Y)
            ' Repaints only when the pointer crosses into another row, not on every pixel of
            ' movement.
            If i <> vIndiceMouse Then
                vIndiceMouse = i
                Me.Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            ' Without this reset the last hovered row would stay highlighted after the pointer
            ' leaves.
            vIndiceMouse = -1
            Me.Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            Dim i As Integer = IndiceEn(e.Y)
            If i < 0 Then Exit Sub
            Dim unBoton As OutlookBarButton = vBotones(i)
            ' A disabled button neither changes the selection nor raises Click.
            If Not unBoton.Enabled Then Exit Sub
            ' Set through the property so the control repaints with the new selection before
            ' handlers run.
            Me.SelectedButton = unBoton
            RaiseEvent Click(Me, New ButtonClickEventArgs(unBoton))
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' Keeps every row rectangle non-empty, which LinearGradientBrush requires.
            If vAltoBoton <= 0 OrElse Me.Width <= 0 Then Exit Sub
            For i As Integer = 0 To vBotones.Count - 1
                Dim unBoton As OutlookBarButton = vBotones(i)
                Dim rect As New Rectangle(0, i * vAltoBoton, Me.Width, vAltoBoton)
                Dim claro As Color = GradientButtonNormalLight
                Dim oscuro As Color = GradientButtonNormalDark
                ' Selection wins over hover, and hover colours apply only to enabled buttons.
                If unBoton Is vSeleccionado Then
                    claro = GradientButtonSelectedLight
                    oscuro = GradientButtonSelectedDark
                ElseIf i = vIndiceMouse AndAlso unBoton.Enabled Then
                    claro = GradientButtonHoverLight
                    oscuro = GradientButtonHoverDark
                End If
                Using brocha As New LinearGradientBrush(rect, claro, oscuro, LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(brocha, rect)
                End Using
                ' Separator on the last pixel row of each button.
                e.Graphics.DrawLine(SystemPens.ControlDark, 0, rect.Bottom - 1, Me.Width, rect.Bottom - 1)

                Dim xTexto As Integer = 6
                If unBoton.Image IsNot Nothing Then
                    ' Icon side is six pixels less than the row, capped at 24: height 30 gives 24
                    ' and text at x = 36; height 20 gives 14, placed (20-14)\2 = 3 px below the
                    ' row top.
                    Dim lado As Integer = Math.Min(vAltoBoton - 6, 24)
                    e.Graphics.DrawImage(unBoton.Image, 6, rect.Top + (vAltoBoton - lado) \ 2, lado, lado)
                    xTexto = lado + 12
                End If
                Dim colorTexto As Color = Me.ForeColor
                If Not unBoton.Enabled Then colorTexto = SystemColors.GrayText
                ' Text fills the rest of the row, vertically centred, and is cut with an ellipsis
                ' when it does not fit.
                TextRenderer.DrawText(e.Graphics, unBoton.Text, Me.Font, New Rectangle(xTexto, rect.Top, Me.Width - xTexto, vAltoBoton), colorTexto, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            Next
        End Sub
    End Class

    Public Class OutlookBarButton
        Public Property Enabled() As Boolean = True
        Public Property Image() As Image
        Public Property Tag() As Object
        Public Property Text() As String = ""
    End Class

End Namespace
