' Builds a Telerik report that crosses a study's scenarios with its areas, filling each cell with
' the threat ids recorded for that scenario and area. Callers set IdEmpresa and IdEstudio, which
' store their values in report parameters and in fields that the NeedDataSource handler reads.
' That handler fetches areas and scenarios from the stage-three service, adds one data column plus
' a header box and a detail box per area, and fills one DataTable row per scenario. It then binds
' the table as "Table" and loads the company logo, while the shared functions return localized
' strings and company or study names.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteLocalizacionAmenazasEscenariosAreas
    Inherits Telerik.Reporting.Report

    Public Sub New()
        Me.InitializeComponent()
        ' Leaving the data source empty makes Telerik raise NeedDataSource at processing time, so
        ' the handler below supplies the data.
        Me.DataSource = Nothing
    End Sub
    Dim _idEmpresa As Integer
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, and the handler later reads the field to
            ' load the logo.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' No return type is declared, so the result is an Object; it reads row 0 of tblEmpresa, so an
    ''' id with no company row throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(IdEmpresa As Integer)
        Dim servicioEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    Dim _idEstudio As Integer
    Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Like NombreEstudioActual's company counterpart, this takes row 0 of TblEstudio and throws if
    ''' the study is not found.
    ''' </summary>
    Public Shared Function NombreEstudioActual(IdEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        Dim ds As DsEstudio
        ds = servicio.CargarEstudio(IdEstudio)
        Return ds.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteLocalizacionAmenazasEscenariosVsAreas() As String
        Return My.Resources.Idioma.ReporteLocalizacionAmenazasEscenariosVsAreas
    End Function
    ''' <summary>
    ''' Builds the pivot table and the per-area text boxes at processing time, using the IdEstudio
    ''' and IdEmpresa values already set on the report.
    ''' </summary>
    Private Sub ReportePerfilDeRiesgoResidualPorCategoríaDeRiesgo_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim idAmenaza As String
        Dim servicioSgr As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim servicio = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaTres), ISistemaGestionRiesgosEtapaTres)
        Dim dsAreasPorEscenarioQuePasanDeEtapaTresEnAdelante As DsEstudioArea = servicio.ConsultarAreasPorIdEstudioQuePasanDeEtapaTresEnAdelante(IdEstudio)
        Dim dsEscenariosPorEstudio As DsEstudioEscenario = servicio.ConsultarEscenariosPorIdEstudioQuePasanDeEtapaTresEnAdelante(IdEstudio)

        ' The first three columns are fixed, and each later column belongs to one area in the
        ' order the areas are returned, so column i maps to area row i - 3.
        Dim dsEscenariosPorEstudioLocal As New DataTable
        Dim Colum0 As Type = Type.GetType("System.Int32")
        Dim Colum1 As Type = Type.GetType("System.String")
        dsEscenariosPorEstudioLocal.Columns.Add("idEstudioEscenario", Colum0)
        dsEscenariosPorEstudioLocal.Columns.Add("idEscenario", Colum1)
        dsEscenariosPorEstudioLocal.Columns.Add("descripcionEscenario", Colum1)

        Dim count As Integer = 0
        For Each area As DsEstudioArea.TblEstudioAreaRow In dsAreasPorEscenarioQuePasanDeEtapaTresEnAdelante.TblEstudioArea
            ' The column name comes from idArea, so two areas with the same idArea would make
            ' Columns.Add throw.
            dsEscenariosPorEstudioLocal.Columns.Add("area" & area.idArea, Colum1)

            ' Boxes already present from an earlier run are not rebuilt; count grows only when
            ' boxes are created, so after a first run all checks use txtNombreArea0 and nothing is
            ' added.
            If Me.ReportHeaderSection1.Items.ContainsKey("txtNombreArea" & count) Then
            Else
                Dim text As New Telerik.Reporting.TextBox()
                Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {text})
                ' Each area column is 2.2327 cm wide and starts after a 6.4076 cm offset; for
                ' count 2, x = 6.4076 + 4.4654 = 10.873 cm, placed 2.8 cm down in the header.
                text.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.4076070785522461 + 2.232703685760498 * count, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.8002002239227295, Telerik.Reporting.Drawing.UnitType.Cm))
                text.Name = "txtNombreArea" & count
                text.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358, Telerik.Reporting.Drawing.UnitType.Cm))
                ' The name is looked up by count, which equals the loop position when every box is
                ' created, so it matches the current area.
                text.Value = dsAreasPorEscenarioQuePasanDeEtapaTresEnAdelante.TblEstudioArea(count).nombreArea
                text.Style.Font.Bold = True


                Dim ValorArea As New Telerik.Reporting.TextBox()
                Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {ValorArea})
                ValorArea.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.4076070785522461 + 2.232703685760498 * count, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0, Telerik.Reporting.Drawing.UnitType.Cm))
                ValorArea.Name = "txtArea" & count
                ValorArea.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.232703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358, Telerik.Reporting.Drawing.UnitType.Cm))
                ' Binds the detail cell to the area column added above, for example
                ' "=Fields.area5" for idArea 5.
                ValorArea.Value = "=Fields.area" & area.idArea
                ValorArea.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid

                count = count + 1
            End If

        Next


        For Each row As DsEstudioEscenario.TblEstudioEscenarioRow In dsEscenariosPorEstudio.TblEstudioEscenario
            Dim newRow As DataRow = dsEscenariosPorEstudioLocal.NewRow
            newRow("idEstudioEscenario") = row.idEstudioEscenario
            newRow("idEscenario") = row.idEscenario
            newRow("descripcionEscenario") = row.descripcionEscenario

            ' Walks only the area columns; i - 3 selects the matching area row for the threat
            ' query.
            For i = 3 To dsEscenariosPorEstudioLocal.Columns.Count - 1

                ' newRow(0) is the idEstudioEscenario just copied into the row.
                Dim dsidAmenaza As DsEscenarioArea = servicio.ConsultarAmenazasEnEscenarioAndDependencia(newRow(0), dsAreasPorEscenarioQuePasanDeEtapaTresEnAdelante.TblEstudioArea(i - 3).idEstudioArea)
                idAmenaza = ""
                For Each amenaza As DsEscenarioArea.TblEscenarioAreaRow In dsidAmenaza.TblEscenarioArea
                    ' For threat ids 4 and 7 the cell becomes " - 4 - 7"; with no threats it stays
                    ' an empty string.
                    idAmenaza = idAmenaza & " - " & amenaza.idAmenaza
                Next
                newRow(dsEscenariosPorEstudioLocal.Columns(i)) = idAmenaza
            Next

            dsEscenariosPorEstudioLocal.Rows.Add(newRow)
        Next

        ' Merging into a table named "Table" lets the DataMember set below find it.
        Dim dt As New DataTable("Table")
        dt.Merge(dsEscenariosPorEstudioLocal)
        ' The data is assigned to the processing instance passed as sender, not to the report
        ' definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

        Dim servicioEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa
        ds = servicioEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first company row for IdEmpresa, so IdEmpresa must be set before
        ' rendering.
        picLogo.Value = ds.tblEmpresa(0).logo

    End Sub
    Public Shared Function de() As String
        ' The localized word is padded with one space on each side.
        Return " " + My.Resources.Idioma.de + " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), Configuracion.IConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dataempresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The name is taken from the first row of the first table returned by LicenciaAdquirida
        ' and appended after the localized licence label.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dataempresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
