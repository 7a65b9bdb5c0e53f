' Supplies a Telerik report with an audit plan's standards-compliance findings, each with its
' causes appended. On NeedDataSource it loads the plan's findings, fetches the causes for each
' row's office and chapter, and rewrites that row's description in place. The rows are then copied
' into a runtime table named "Table", which becomes the report's data source. Shared functions
' return localized captions and a license line built from the company record.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Public Class ReporteGraficaInformeAudCumplNormas

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must be set before rendering, since NeedDataSource uses it to select the findings.
    ''' </summary>
    Public Property IdPlanAuditoria As Integer

    Public Property IdEmpresa As Integer

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Public Shared Function Hallazgos() As String
        Return My.Resources.Idioma.Hallazgos
    End Function

    Public Shared Function Implicaciones() As String
        Return My.Resources.Idioma.Implicaciones
    End Function

    Public Shared Function Recomendaciones() As String
        Return My.Resources.Idioma.Recomendaciones
    End Function

    Private Sub ReporteGraficaInformeAudCumplNormas_NeedDataSource(sender As Object, e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim servCausa As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim daoCausa As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
        Dim tabla As DsHallazgoCumplimientoNorma = servCausa.ConsultarInformeAuditoriaTresColumnasParaCumplNormas(IdPlanAuditoria)

        Dim hallazgo As String

        Dim fila As DsHallazgoCumplimientoNorma.TblHallazgoCumplimientoNormaRow
        Dim causas As DsMotivoIncumplimientoSgr
        Dim filaCausa As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow

        For Each fila In tabla.TblHallazgoCumplimientoNorma
            ' Keeps the original text so the first cause can be told apart from the rest.
            hallazgo = fila.descripcionHallazgo
            causas = daoCausa.ConsultarCausasDeHallazgoPorCapituloAndOficina(fila.idOficinaAuditoria, fila.idCapitulo)

            For Each filaCausa In causas.TblMotivoIncumplimientoSgr
                ' This is true only until the first cause rewrites the description. For a finding
                ' "X" with causes 3 and 5, the text becomes "id - X", a blank line, the causes
                ' heading, a blank line, "3 - m3", then "5 - m5" is appended. A finding with no
                ' causes keeps its text and gets no id prefix.
                If (fila.descripcionHallazgo = hallazgo) Then
                    fila.descripcionHallazgo = fila.idHallazgoCumplimientoNorma _
                        & " - " & fila.descripcionHallazgo _
                    & vbCrLf + vbCrLf + String.Format(My.Resources.Idioma.Causas) + vbCrLf + vbCrLf _
                    & filaCausa.idMotivoIncumplimientoSgr &
                    " - " & filaCausa.motivo & vbCrLf
                Else
                    fila.descripcionHallazgo += _
                    filaCausa.idMotivoIncumplimientoSgr & " - " _
                    & filaCausa.motivo & vbCrLf
                End If

            Next
        Next
        Dim reporte As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        ' En vez de usar un archivo físico se usará un dataTable generado en tiempo de ejecución. Para esto 
        ' se hace un merge de la tabla consultada.
        Dim tablaMerge As DataTable = New DataTable("Table")
        ' Merge copies the schema and the rewritten rows, so the report shows the composed
        ' descriptions.
        tablaMerge.Merge(tabla.TblHallazgoCumplimientoNorma)
        ' Must match the name given to tablaMerge.
        reporte.DataMember = "Table"
        reporte.DataSource = tablaMerge
    End Sub

    Public Shared Function Licencia(IdEmpresa As Integer) As String
        Dim srvEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmp As New DaoEmpresa
        Dim DsFecha As DataSet
        DsFecha = daoEmp.LicenciaAdquirida(IdEmpresa)

        ' Reads nombreEmpresa from the first row of the first table, so an empty result throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & DsFecha.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
