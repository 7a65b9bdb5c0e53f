' Stand-in for Telerik Reporting (commercial, not served by any registry here; a renderer).
' This file: processing. ReportProcessor.Process(report) lets the report's own code load its data: it raises the
' report's NeedDataSource with a Processing.Report as sender (when the report has no DataSource of its own), then
' each chart's NeedDataSource with the chart as sender, then each TextBox's ItemDataBound once per data row with
' a Processing.TextBox holding that row's value. Report.WriteHtml writes the parameter values, the data rows
' (with the values and colours the ItemDataBound handlers gave) and each chart series' items as plain HTML
' tables. Expressions, layout and styles are not evaluated or drawn.
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Text.RegularExpressions

Namespace Telerik.Reporting.Processing

    ''' <summary>The colours an ItemDataBound handler gives one processed text box.</summary>
    Public Class ProcessingStyle
        Public Property BackgroundColor As Color
        Public Property Color As Color
    End Class

    ''' <summary>A text box for one data row, handed to ItemDataBound handlers as sender.</summary>
    Public Class TextBox
        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub

        Public Property Value As Object
        Public ReadOnly Property Style As New ProcessingStyle()
    End Class

    ''' <summary>
    ''' The processed instance of a report definition, handed to its NeedDataSource handler as sender: the
    ''' handler sets DataSource (a DataTable, DataSet or DataView) and DataMember (the table of a DataSet).
    ''' </summary>
    Public Class Report
        Private Shared ReadOnly CampoEnlazado As New Regex("^\s*=\s*Fields\.(\w+)\s*$", RegexOptions.IgnoreCase)

        Private ReadOnly definicion As Telerik.Reporting.Report
        Private ReadOnly parametros As New List(Of KeyValuePair(Of String, Object))()
        Private ReadOnly celdas As New Dictionary(Of String, TextBox)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly columnasExtra As New List(Of String)()
        Private tabla As DataTable

        Friend Sub New(ByVal definicion As Telerik.Reporting.Report)
            Me.definicion = definicion
            Me.DataSource = definicion.DataSource
        End Sub

        Public Property DataSource As Object
        Public Property DataMember As String

        Friend Sub Procesar()
            For Each parametro As ReportParameter In Me.definicion.ReportParameters
                Me.parametros.Add(New KeyValuePair(Of String, Object)(parametro.Name, parametro.Value))
            Next
            If Me.definicion.DataSource Is Nothing Then Me.definicion.RaiseNeedDataSource(Me)
            Dim items As IEnumerable(Of ReportItemBase) = Me.definicion.AllItems()
            For Each grafico As Chart In items.OfType(Of Chart)()
                grafico.RaiseNeedDataSource()
            Next
            Me.tabla = TablaDe(Me.DataSource, Me.DataMember)
            If Me.tabla Is Nothing Then Return
            For Each caja As Telerik.Reporting.TextBox In items.OfType(Of Telerik.Reporting.TextBox)()
                If Not caja.HasItemDataBound Then Continue For
                Dim campo As Match = CampoEnlazado.Match(If(caja.Value, ""))
                Dim columna As String = If(campo.Success AndAlso Me.tabla.Columns.Contains(campo.Groups(1).Value), Me.tabla.Columns(campo.Groups(1).Value).ColumnName, Nothing)
                If columna Is Nothing Then
                    columna = caja.Name
                    If Not Me.columnasExtra.Contains(columna) Then Me.columnasExtra.Add(columna)
                End If
                For fila As Integer = 0 To Me.tabla.Rows.Count - 1
                    Dim valor As Object = caja.Value
                    If campo.Success AndAlso Me.tabla.Columns.Contains(columna) Then
                        valor = Me.tabla.Rows(fila)(columna)
                        If valor Is DBNull.Value Then valor = Nothing
                    End If
                    Dim procesada As New TextBox(valor)
                    caja.RaiseItemDataBound(procesada)
                    Me.celdas(fila & "|" & columna) = procesada
                Next
            Next
        End Sub

        ''' <summary>The table the report's rows come from.</summary>
        Private Shared Function TablaDe(ByVal origen As Object, ByVal miembro As String) As DataTable
            If TypeOf origen Is DataTable Then Return DirectCast(origen, DataTable)
            If TypeOf origen Is DataView Then Return DirectCast(origen, DataView).ToTable()
            If TypeOf origen Is DataSet Then
                Dim ds As DataSet = DirectCast(origen, DataSet)
                If Not String.IsNullOrEmpty(miembro) AndAlso ds.Tables.Contains(miembro) Then Return ds.Tables(miembro)
                If ds.Tables.Count > 0 Then Return ds.Tables(0)
            End If
            Return Nothing
        End Function

        ''' <summary>Writes the parameters, the data rows and the chart series as HTML tables.</summary>
        Public Sub WriteHtml(ByVal writer As TextWriter)
            writer.Write("<table class=""reportParameters"">")
            For Each parametro As KeyValuePair(Of String, Object) In Me.parametros
                writer.Write("<tr><th>" & Html(parametro.Key) & "</th><td>" & Html(Texto(parametro.Value)) & "</td></tr>")
            Next
            writer.Write("</table>")
            If Me.tabla IsNot Nothing Then
                writer.Write("<table class=""reportData""><tr>")
                For Each columna As DataColumn In Me.tabla.Columns
                    writer.Write("<th>" & Html(columna.ColumnName) & "</th>")
                Next
                For Each columna As String In Me.columnasExtra
                    writer.Write("<th>" & Html(columna) & "</th>")
                Next
                writer.Write("</tr>")
                For fila As Integer = 0 To Me.tabla.Rows.Count - 1
                    writer.Write("<tr>")
                    For Each columna As DataColumn In Me.tabla.Columns
                        Me.EscribirCelda(writer, fila, columna.ColumnName, Me.tabla.Rows(fila)(columna))
                    Next
                    For Each columna As String In Me.columnasExtra
                        Me.EscribirCelda(writer, fila, columna, Nothing)
                    Next
                    writer.Write("</tr>")
                Next
                writer.Write("</table>")
            End If
            For Each grafico As Chart In Me.definicion.AllItems().OfType(Of Chart)()
                Dim etiquetas As List(Of String) = grafico.PlotArea.XAxis.Labels
                For Each serie As Telerik.Reporting.Charting.ChartSeries In grafico.Series
                    writer.Write("<table class=""chartSeries""><caption>" & Html(grafico.Name & ": " & serie.Name) & "</caption>")
                    For i As Integer = 0 To serie.Items.Count - 1
                        Dim etiqueta As String = serie.Items(i).Label
                        If String.IsNullOrEmpty(etiqueta) AndAlso i < etiquetas.Count Then etiqueta = etiquetas(i)
                        writer.Write("<tr><th>" & Html(etiqueta) & "</th><td>" & Html(Texto(serie.Items(i).Value)) & "</td></tr>")
                    Next
                    writer.Write("</table>")
                Next
            Next
        End Sub

        Private Sub EscribirCelda(ByVal writer As TextWriter, ByVal fila As Integer, ByVal columna As String, ByVal valor As Object)
            Dim procesada As TextBox = Nothing
            If Not Me.celdas.TryGetValue(fila & "|" & columna, procesada) Then
                writer.Write("<td>" & Html(Texto(valor)) & "</td>")
                Return
            End If
            Dim estilo As String = ""
            If Not procesada.Style.BackgroundColor.IsEmpty Then estilo &= "background-color:" & ColorTranslator.ToHtml(procesada.Style.BackgroundColor) & ";"
            If Not procesada.Style.Color.IsEmpty Then estilo &= "color:" & ColorTranslator.ToHtml(procesada.Style.Color) & ";"
            writer.Write(If(estilo = "", "<td>", "<td style=""" & estilo & """>") & Html(Texto(procesada.Value)) & "</td>")
        End Sub

        Private Shared Function Texto(ByVal valor As Object) As String
            If valor Is Nothing OrElse valor Is DBNull.Value Then Return ""
            Return Convert.ToString(valor, CultureInfo.CurrentCulture)
        End Function

        Private Shared Function Html(ByVal texto As String) As String
            Return WebUtility.HtmlEncode(texto)
        End Function
    End Class

    ''' <summary>Runs a report definition: the entry point of the viewer.</summary>
    Public NotInheritable Class ReportProcessor
        Private Sub New()
        End Sub

        ''' <summary>Raises the report's data events and returns the processed report, ready for WriteHtml.</summary>
        Public Shared Function Process(ByVal report As Telerik.Reporting.Report) As Report
            Dim procesado As New Report(report)
            procesado.Procesar()
            Return procesado
        End Function
    End Class

End Namespace
