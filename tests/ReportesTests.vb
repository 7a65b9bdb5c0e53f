Imports System.IO
Imports System.Linq
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>The reports of Com.Alvozo.Reportes as their pages run them: the page sets the report's Id* properties, the viewer processes it.</summary>
<Collection("BaseDeDatos")>
Public Class ReportesTests

    ''' <summary>
    ''' The threat is saved through the same configuration service the report reads, so the
    ''' processed report must contain a row this test can find by its key. The GUID in the
    ''' description keeps that row apart from any other threats of company 1.
    ''' </summary>
    <Fact>
    Public Sub ReporteDeAmenazasListaLasAmenazasDeLaEmpresa()
        Dim servicio As IConfiguracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR), IConfiguracionElementoSGR)
        Dim nombre As String = "Amenaza " & Guid.NewGuid().ToString("N")
        Dim amenaza As New DsAmenaza
        Dim fila As DsAmenaza.TblAmenazaRow = amenaza.TblAmenaza.NewTblAmenazaRow
        ' A key of 0 marks the row as new. After GuardarAmenaza the same row in this dataset is
        ' expected to carry the key the save assigned.
        fila.idAmenaza = 0
        fila.idEmpresa = 1
        fila.descripcionAmenaza = nombre
        fila.detalleAmenaza = "Inundación de la sede principal"
        fila.eventoOperativo = False
        fila.codigo = ""
        fila.idUsuario = 1
        amenaza.TblAmenaza.AddTblAmenazaRow(fila)
        servicio.GuardarAmenaza(amenaza)
        ' The key is read back from the dataset passed to the save, since GuardarAmenaza returns
        ' nothing here.
        Dim id As Integer = amenaza.TblAmenaza(0).idAmenaza
        Try
            ' As ReporteAmenazas.aspx does with the IdEmpresa of its URL.
            Dim reporte As New Com.Alvozo.Reportes.ReporteAmenazas
            reporte.IdEmpresa = 1
            ' ReportProcessor.Process runs the report without a viewer. The processed report
            ' exposes the data source and member it bound, and it can be rendered to HTML.
            Dim procesado As Telerik.Reporting.Processing.Report = Telerik.Reporting.Processing.ReportProcessor.Process(reporte)

            ' The rows the report's NeedDataSource loaded through the service.
            Dim tabla As DataTable = Assert.IsType(Of DataTable)(procesado.DataSource)
            Assert.Equal("Table", procesado.DataMember)
            ' The rows are filtered by the saved key, so other threats already in company 1 do not
            ' change the count of exactly one.
            Dim filas As DataRow() = tabla.Select("idAmenaza = " & id)
            Assert.Single(filas)
            Assert.Equal(nombre, filas(0)("descripcionAmenaza"))
            Assert.Equal("Inundación de la sede principal", filas(0)("detalleAmenaza"))
            ' Every row must belong to company 1, which shows that IdEmpresa filtered what the
            ' report loaded.
            Assert.All(tabla.Rows.Cast(Of DataRow)(), Sub(r) Assert.Equal(1, CInt(r("idEmpresa"))))

            Dim html As New StringWriter
            procesado.WriteHtml(html)
            ' The rendered HTML must show both the parameter cell holding 1 and the threat's
            ' description in its own cell.
            Assert.Contains("<th>IdEmpresa</th><td>1</td>", html.ToString())
            Assert.Contains("<td>" & nombre & "</td>", html.ToString())
        Finally
            ' This runs even when an assertion fails, so the threat does not stay in the shared
            ' database.
            servicio.EliminarAmenaza(id, 1)
        End Try
    End Sub

End Class
