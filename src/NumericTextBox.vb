Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Globalization
''' <summary>
''' Filters typed characters only, using the current culture's digits, separators and negative sign.
''' </summary>
Public Class NumericTextBox
   Inherits TextBox
   Private SpaceOK As Boolean = False

   Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
      ' The base call raises KeyPress, so outside handlers see the key before it is filtered.
      MyBase.OnKeyPress(e)

      ' Obtain current culture information for NumberFormatInfo.

      Dim current As NumberFormatInfo = _
         CultureInfo.CurrentCulture.NumberFormat

      'Obtain the local specific decimal and group seperators
      Dim DecimalSeparator As String = current.NumberDecimalSeparator
      Dim GroupSeparator As String = current.NumberGroupSeparator

      'Suppress keystroke if it's not suitable for numeric text

      Dim Negativo As String
      Negativo = current.NegativeSign
      Dim o As String
      o = e.KeyChar.ToString

      ' Signs and separators are accepted at any position and any number of times, so text such as
      ' "1-2" can be entered.
      If Char.IsDigit(e.KeyChar) Then
         ' Digits are OK

      ElseIf o.Equals(DecimalSeparator) Then
         ' Decimal separator is OK

      ElseIf o.Equals(GroupSeparator) Then
         ' Grouping separator is OK

      ElseIf o.Equals(Negativo) Then
         ' Negative sign is OK

      ElseIf e.KeyChar = vbBack Then
         ' Backspace key is OK

      ElseIf SpaceOK AndAlso e.KeyChar = " "c Then
         ' Space key is OK (if enabled)

      Else  ' Notify parent control that this key was handled
         e.Handled = True
      End If
   End Sub

   Public ReadOnly Property IntValue() As Integer
      Get
         ' Throws FormatException on empty or malformed text. Group separators are also rejected
         ' here, so "1,000" fails in an en-US culture.
         Return Integer.Parse(Me.Text)
      End Get
   End Property

   Public ReadOnly Property DecimalValue() As Decimal
      Get
         ' Accepts group and decimal separators, so "1,000.5" parses in en-US, but empty text
         ' throws.
         Return Decimal.Parse(Me.Text)
      End Get
   End Property

   Public Property AllowSpace() As Boolean
      Get
         Return SpaceOK
      End Get
      Set(ByVal Value As Boolean)
         SpaceOK = Value
      End Set
   End Property
End Class
