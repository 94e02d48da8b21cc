' Holds part of a sales entry form: its menu items, tray notification icon, the public sale object
' with price list, sale type and edit identifier, fixed grid column positions and the disposal
' override. Components created by the designer live in the components container, which Dispose
' releases.
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VENTAS_ABM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents EditarPrecioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotStockCrit As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents menuCantidad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuVendedor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuObservaciones As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CambiarTransportistaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public vventa As VENTAS_Class

    ''' <summary>
    ''' Column positions 0 through 9; each constant must keep matching the position of the column it
    ''' names.
    ''' </summary>
    Const vcol_codigo = 0
    Const vcol_descrip = 1
    Const vcol_cant = 2
    Const vcol_punit = 3
    Const vcol_ptotal = 4
    Const vcol_iva = 5
    Const vcol_psiva = 6
    Const vcol_costo = 7
    Const vcol_codalt = 8
    Const vcol_web = 9

    Private vModoEliminacion As Boolean = False

    Public vlista_precio As String
    ''' <summary>
    ''' Starts as "PEDIDO (R)" unless a caller assigns another sale type.
    ''' </summary>
    Public vTipoVenta As String = "PEDIDO (R)"
    Public vVentaEDICION_ID As Double

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on an explicit Dispose and only when a container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
