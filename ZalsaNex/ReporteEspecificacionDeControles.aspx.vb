Imports System.Web.UI
Imports Com.Alvozo
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Public Class ReporteEspecificacionDeControles
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load fires on postbacks as well, so the data check and the parameter setup repeat on
        ' every request.
        inicializarVariables()
    End Sub

    Protected Sub inicializarVariables()
        ' The label starts hidden on each pass and is made visible only in the no-data branch.
        lblNoInfo.Style.Item("display") = "none"
        ' HayDatos runs outside the Try, so an exception from its query is not handled by
        ' ucErroresLN.
        If HayDatos() = False Then
            lblNoInfo.Style.Item("display") = "inline"
            rvReporteEspecificacionDeControles.Visible = False
        Else
            Try
                Dim reporte As Com.Alvozo.Reportes.ReporteEspecificacionDeControles
                reporte = rvReporteEspecificacionDeControles.Report
                ' Reaching this point means IdEstudioControl was non-empty and matched rows, yet
                ' IdEmpresa still gates all three assignments.
                If Not IsNothing(Request.Item("IdEmpresa")) Then
                    reporte.IdEmpresa = CType(Request.Item("IdEmpresa"), Integer)
                    reporte.IdEstudio = CType(Request.Item("IdEstudio"), Integer)
                    reporte.IdEstudioControl = CType(Request.Item("IdEstudioControl"), Integer)
                End If
            Catch ex As LogicaNegocio.ExceptionLogicaNegocio
                ucErroresLN.Visible = True
                ucErroresLN.llenarErrores(ex)
            End Try
        End If

    End Sub

    Private Function HayDatos() As Boolean
        Dim daoImplantaControl As IDaoImplantacionControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImplantacionControl), IDaoImplantacionControl)
        ' In VB, Nothing compares equal to "", so an absent or empty IdEstudioControl returns
        ' False without querying.
        If Request.Item("IdEstudioControl") <> "" Then
            Dim dsDatosReporte As LogicaNegocio.DsAreaImplantaControl
            dsDatosReporte = daoImplantaControl.ConsultarDatosParaReporteDeEspecificacionesDeControl(CInt(Request.Item("IdEstudioControl")))
            ' For example, IdEstudioControl=5 with no rows returns False, so the page shows
            ' lblNoInfo and hides the viewer.
            Return dsDatosReporte.TblAreaImplantaControl.Count > 0
        End If
        Return False
    End Function
End Class
