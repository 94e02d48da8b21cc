' Sustituto de Crystal Reports (CrystalDecisions.*), el motor de reportes que ningun registro de
' paquetes sirve. Solo tiene los tipos y miembros que usan CrystalReport.vb, Configuracion_IMPRESION.vb
' y las clases *.rpt.designer.vb. Como no hay archivos .rpt, un reporte muestra, imprime o exporta
' sus valores de parametros como titulo y las filas que recibio con SetDataSource.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Shared

    Public Interface IParameterField
    End Interface

    Public Class ParameterDiscreteValue
        Public Property Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterDiscreteValue)
    End Class

    Public Class ParameterField
        Public Property ParameterFieldName As String = ""
        Public ReadOnly Property CurrentValues As New ParameterValues
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    Public Class RequestContext
    End Class

    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Enum ExportFormatType
        PortableDocFormat
        Excel
    End Enum

    Public Class ExportOptions
        Public Property ExportDestinationType As ExportDestinationType
        Public Property ExportFormatType As ExportFormatType
        Public Property DestinationOptions As Object
        Public Property FormatOptions As Object
    End Class

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class ExcelFormatOptions
    End Class

    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class TableLogOnInfos
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    Public Class ConnectionInfo
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property IntegratedSecurity As Boolean
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As ReportDocument
        Function GetCustomizedCacheKey(ByVal request As RequestContext) As String
    End Interface

    Public NotInheritable Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>
    ''' Guarda la tabla de SetDataSource, los valores de parametros y los subreportes, y los
    ''' imprime (PrintToPrinter) o los escribe como texto (Export).
    ''' </summary>
    Public Class ReportDocument
        Inherits Component

        Private vTabla As DataTable

        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property PrintOptions As New PrintOptions
        Public ReadOnly Property ExportOptions As New ExportOptions
        Public ReadOnly Property Subreports As New Subreports

        Friend ReadOnly Property Tabla As DataTable
            Get
                Return vTabla
            End Get
        End Property

        Public Sub SetDataSource(ByVal unaTabla As DataTable)
            vTabla = unaTabla
            Database.Tables.Lista.Clear()
            Database.Tables.Lista.Add(New Table With {.Location = unaTabla.TableName})
        End Sub

        Public Sub Refresh()
            ' Los datos ya estan en la tabla recibida: no hay nada que volver a leer.
        End Sub

        Public Sub SetParameterValue(ByVal unIndice As Integer, ByVal unValor As Object)
            With DataDefinition.ParameterFields(unIndice).CurrentValues
                .Clear()
                .Add(New ParameterDiscreteValue With {.Value = unValor})
            End With
        End Sub

        ''' <summary>Suelta los datos del reporte.</summary>
        Public Sub Close()
            vTabla = Nothing
        End Sub

        Public Sub SetDatabaseLogon(ByVal unUsuario As String, ByVal unaClave As String)
            ' Los datos llegan por SetDataSource; el reporte no se conecta a la base.
        End Sub

        ''' <summary>Valores de los parametros del reporte, en orden.</summary>
        Friend Function ValoresDeParametros() As List(Of String)
            Dim valores As New List(Of String)
            For Each campo As ParameterFieldDefinition In DataDefinition.ParameterFields.Lista
                For Each valor As ParameterDiscreteValue In campo.CurrentValues
                    valores.Add(Convert.ToString(valor.Value))
                Next
            Next
            Return valores
        End Function

        ''' <summary>Titulo, nombres de columna y filas (y luego los subreportes) como lineas de texto.</summary>
        Friend Function LineasDeTexto(ByVal unSeparador As String) As List(Of String)
            Dim texto As New List(Of String)
            Dim titulo As String = String.Join(" - ", ValoresDeParametros())
            If titulo <> "" Then texto.Add(titulo)
            If vTabla IsNot Nothing Then
                Dim celdas As New List(Of String)
                For Each columna As DataColumn In vTabla.Columns
                    celdas.Add(columna.ColumnName)
                Next
                texto.Add(String.Join(unSeparador, celdas))
                For Each fila As DataRow In vTabla.Rows
                    celdas.Clear()
                    For Each valor As Object In fila.ItemArray
                        celdas.Add(Convert.ToString(valor))
                    Next
                    texto.Add(String.Join(unSeparador, celdas))
                Next
            End If
            For Each subreporte As ReportDocument In Subreports.Lista
                texto.Add("")
                texto.AddRange(subreporte.LineasDeTexto(unSeparador))
            Next
            Return texto
        End Function

        ''' <summary>Escribe el reporte como texto en el archivo de DiskFileDestinationOptions.</summary>
        Public Sub Export()
            ' In this stub, exporting writes plain text lines, separated by tabs for Excel and by
            ' semicolons otherwise. Crystal Reports writes a real PDF or Excel file.
            Dim destino As DiskFileDestinationOptions = CType(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            Dim separador As String = If(ExportOptions.ExportFormatType = ExportFormatType.Excel, vbTab, ";")
            File.WriteAllLines(destino.DiskFileName, LineasDeTexto(separador), Encoding.UTF8)
        End Sub

        ''' <summary>
        ''' Imprime las lineas del reporte en PrintOptions.PrinterName (la impresora por defecto si
        ''' esta vacio), una copia tras otra, pasando de pagina cuando se llena.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            ' Collated, startPageN and endPageN are ignored in this stub, so every line of every
            ' copy always prints, whereas Crystal Reports prints only the requested page range,
            ' with 0 and 0 meaning all pages.
            Dim texto As List(Of String) = LineasDeTexto(vbTab)
            Dim copia As Integer = 1
            Dim linea As Integer = 0
            Using documento As New PrintDocument, letra As New Font(FontFamily.GenericMonospace, 9), formato As New StringFormat
                formato.SetTabStops(0, New Single() {110})
                If PrintOptions.PrinterName <> "" Then documento.PrinterSettings.PrinterName = PrintOptions.PrinterName
                documento.PrintController = New StandardPrintController
                AddHandler documento.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim alto As Single = letra.GetHeight(e.Graphics)
                        Dim y As Single = e.MarginBounds.Top
                        Do While linea < texto.Count AndAlso y + alto <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(texto(linea), letra, Brushes.Black, e.MarginBounds.Left, y, formato)
                            y += alto
                            linea += 1
                        Loop
                        If linea >= texto.Count AndAlso copia < nCopies Then
                            copia += 1
                            linea = 0
                        End If
                        e.HasMorePages = linea < texto.Count
                    End Sub
                documento.Print()
            End Using
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String = ""
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String = ""
    End Class

    Public Class Section
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    ''' <summary>Las cinco secciones de un reporte (Section1..Section5 de las clases generadas).</summary>
    Public Class Sections
        ''' <summary>
        ''' This stub always has exactly five sections, so an index above 4 throws. In Crystal
        ''' Reports, the number of sections depends on the report design.
        ''' </summary>
        Private ReadOnly vLista As New List(Of Section) From {New Section, New Section, New Section, New Section, New Section}

        Default Public ReadOnly Property Item(ByVal unIndice As Integer) As Section
            Get
                Return vLista(unIndice)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ParameterFieldDefinition
        Implements IParameterField

        Friend ReadOnly Nombre As String
        Public ReadOnly Property CurrentValues As New ParameterValues

        Friend Sub New(ByVal unNombre As String)
            Nombre = unNombre
        End Sub
    End Class

    ''' <summary>Sin .rpt no hay parametros declarados: se crean al pedirlos por indice o por nombre.</summary>
    Public Class ParameterFieldDefinitions
        Friend ReadOnly Lista As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal unIndice As Integer) As ParameterFieldDefinition
            Get
                ' An out-of-range index here adds empty unnamed parameters until it fits instead
                ' of throwing, unlike Crystal Reports, which only has the parameters the report
                ' declares.
                Do While Lista.Count <= unIndice
                    Lista.Add(New ParameterFieldDefinition(""))
                Loop
                Return Lista(unIndice)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal unNombre As String) As ParameterFieldDefinition
            Get
                Dim campo As ParameterFieldDefinition = Lista.Find(Function(p) String.Equals(p.Nombre, unNombre, StringComparison.OrdinalIgnoreCase))
                If campo Is Nothing Then
                    campo = New ParameterFieldDefinition(unNombre)
                    Lista.Add(campo)
                End If
                Return campo
            End Get
        End Property
    End Class

    ''' <summary>Los subreportes se crean al pedirlos por indice.</summary>
    Public Class Subreports
        Friend ReadOnly Lista As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(ByVal unIndice As Integer) As ReportDocument
            Get
                ' An out-of-range index here creates empty subreports instead of failing, unlike
                ' Crystal Reports, where subreports come from the report file.
                Do While Lista.Count <= unIndice
                    Lista.Add(New ReportDocument)
                Loop
                Return Lista(unIndice)
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Tables
        Implements IEnumerable

        Friend ReadOnly Lista As New List(Of Table)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Lista.GetEnumerator()
        End Function
    End Class

    Public Class Table
        Public Property Location As String = ""
        Public Property LogOnInfo As New TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal unLogOnInfo As TableLogOnInfo)
            ' The logon info is only stored here and never used to connect, unlike Crystal
            ' Reports, where it sets the table's database connection.
            LogOnInfo = unLogOnInfo
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' Muestra el reporte de ReportSource: los valores de parametros (los de ParameterFieldInfo y
    ''' los del reporte) como titulo, las filas en una grilla y cada subreporte en una grilla abajo.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits Control

        Private ReadOnly vTitulo As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(4)}
        Private ReadOnly vGrilla As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private ReadOnly vSubgrillas As New List(Of DataGridView)
        Private ReadOnly vBarra As New ToolStrip With {.Dock = DockStyle.Top}
        Private vReportSource As Object

        Public Property ParameterFieldInfo As New ParameterFields
        ''' <summary>
        ''' SelectionFormula, ViewTimeSelectionFormula and DisplayGroupTree are only stored and
        ''' never applied in this stub, so every row of the table is shown, unlike the Crystal
        ''' viewer, which filters records by the formula.
        ''' </summary>
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property DisplayGroupTree As Boolean = True
        Public Property BorderStyle As BorderStyle
        Public Property ActiveViewIndex As Integer

        Public Sub New()
            Controls.Add(vGrilla)
            Controls.Add(vTitulo)
            Controls.Add(vBarra)
            vBarra.Items.Add("Imprimir", Nothing, Sub() TryCast(vReportSource, ReportDocument)?.PrintToPrinter(1, False, 0, 0))
        End Sub

        Public Property ReportSource As Object
            Get
                Return vReportSource
            End Get
            Set(ByVal value As Object)
                vReportSource = value
                Mostrar()
            End Set
        End Property

        Public Overrides Sub Refresh()
            Mostrar()
            MyBase.Refresh()
        End Sub

        Private Sub Mostrar()
            Dim reporte As ReportDocument = TryCast(vReportSource, ReportDocument)
            Dim valores As New List(Of String)
            For Each campo As ParameterField In ParameterFieldInfo
                For Each valor As ParameterDiscreteValue In campo.CurrentValues
                    valores.Add(Convert.ToString(valor.Value))
                Next
            Next
            If reporte IsNot Nothing Then valores.AddRange(reporte.ValoresDeParametros())
            vTitulo.Text = String.Join(" - ", valores)
            vGrilla.DataSource = If(reporte Is Nothing, Nothing, reporte.Tabla)

            For Each subgrilla As DataGridView In vSubgrillas
                Controls.Remove(subgrilla)
                subgrilla.Dispose()
            Next
            vSubgrillas.Clear()
            If reporte Is Nothing Then Return
            For Each subreporte As ReportDocument In reporte.Subreports.Lista
                Dim subgrilla As New DataGridView With {.Dock = DockStyle.Bottom, .Height = 150, .ReadOnly = True, .AllowUserToAddRows = False, .DataSource = subreporte.Tabla}
                vSubgrillas.Add(subgrilla)
                Controls.Add(subgrilla)
            Next
        End Sub
    End Class

End Namespace
