' Declares part of a Windows Forms window: WithEvents control fields, a constructor that runs
' InitializeComponent, and a Dispose override that frees the components container before handing
' off to the base form.
Imports System.Data.Odbc
Imports System.Drawing.Text
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Configuracion_ABM
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in the partial class attach to these controls' events
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents tcom_IB As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents tcom_INIACT As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents bSubirImagen As System.Windows.Forms.Button
    Friend WithEvents pImagenTipo As System.Windows.Forms.PictureBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tcompra_prov_pre As System.Windows.Forms.CheckBox
    Friend WithEvents confBD As System.Windows.Forms.GroupBox
    Friend WithEvents bProbarConexionRemota As System.Windows.Forms.Button
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents cbd_tipo As System.Windows.Forms.ComboBox
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents tdb_bd As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents tdb_pas As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents tdb_usu As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents tdb_host As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label

    Private vlog As String = "Configuracion"

    ''' <summary>
    ''' The control fields are only usable once InitializeComponent has run, so it is the
    ''' constructor's only step.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' Components are released only for an explicit Dispose call, not when disposing is
            ' False, and only if the container was ever assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
