' Supplies data for a Telerik report of compliance-control audit findings for one audit plan. When
' the report requests data, the NeedDataSource handler loads the plan's findings and appends each
' finding's causes to its description text. It then binds the result as a table named "Table".
' IdPlanAuditoria must be set before processing, because the handler reads it. Shared functions
' return localized labels and a license line built from a company record.
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteGraficaInformeAudCumplControles
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _idPlanAuditoria As Integer
    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(ByVal value As Integer)
            _idPlanAuditoria = value
        End Set
    End Property

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            _idEmpresa = value
        End Set
    End Property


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

    Private Sub ReporteGraficaInformeAudCumplControles_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim servicio As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim DaoMot As IDaoMotivoIncumplimientoSGR = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMotivoIncumplimientoSGR)
        Dim temp As String
        Dim causas As DsMotivoIncumplimientoSgr

        ' Each row is one finding, and its description is rewritten in place below.
        Dim ds As DsHallazgoCumplimientoControl = servicio.ConsultarInformeAuditoriaTresColumnasParaCumplControles(Me.IdPlanAuditoria)
        For Each hallazgo As DsHallazgoCumplimientoControl.TblHallazgoCumplimientoControlRow In ds.TblHallazgoCumplimientoControl
            ' Keeps the original description so the first cause can be recognised: only while the
            ' text is unchanged does the finding get its id prefix and the causes heading.
            temp = hallazgo.descripcionHallazgo
            causas = DaoMot.ConsultarCausasDeHallazgoPorAmenazaAndOficina(hallazgo.idHallazgoCumplimientoControl, hallazgo.idEstudioAmenaza)
            For Each causa As DsMotivoIncumplimientoSgr.TblMotivoIncumplimientoSgrRow In causas.TblMotivoIncumplimientoSgr
                ' For finding 7 "Falta X" with causes 3 "A" and 5 "B", the result is "7 - Falta
                ' X", a blank line, the localized causes heading, a blank line, "3 - A", then "5 -
                ' B", each on its own line. A finding with no causes keeps its text unchanged.
                If hallazgo.descripcionHallazgo = temp Then
                    hallazgo.descripcionHallazgo = hallazgo.idHallazgoCumplimientoControl & " - " & hallazgo.descripcionHallazgo & vbNewLine & vbNewLine & String.Format(My.Resources.Idioma.Causas) & vbNewLine & vbNewLine & causa.idMotivoIncumplimientoSgr & " - " & causa.motivo & vbNewLine
                Else
                    hallazgo.descripcionHallazgo = hallazgo.descripcionHallazgo & causa.idMotivoIncumplimientoSgr & " - " & causa.motivo & vbNewLine
                End If

            Next
        Next

        ' The sender is the processing instance, so binding happens on it rather than on the
        ' report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dt As New DataTable("Table")
        ' Merge copies the schema and rows into a new table named "Table", which matches the
        ' DataMember set next.
        dt.Merge(ds.TblHallazgoCumplimientoControl)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' Reads the first row of the first table returned for the company.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
