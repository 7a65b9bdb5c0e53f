Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.HttpContext
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class ParametrosMonitoreoBcp
    Inherits BasePage
    ''' <summary>
    ''' Like the main page, this is set from the query string on first load and read back from
    ''' lblIdEmpresa on postbacks.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Unlike the main page, this reads IdEmpresa without checking that it is present; a
            ' missing value converts to 0.
            idEmpresa = Request("IdEmpresa")
            CargarNombreEmpresa(idEmpresa)
            lblIdEmpresa.Text = idEmpresa

        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        ' Both targets are shared configuration pages; BCP=1, and IdPagina=1 for the criteria
        ' page, are passed on with the company id.
        imgCheck.PostBackUrl = "../Configuracion/EditarRespuesta.aspx?IdEmpresa=" & idEmpresa & "&BCP=" & 1
        imgCriterios.PostBackUrl = "../Configuracion/EditarEvalAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdPagina=" & 1 & "&BCP=" & 1

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)

        Dim SrvEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(Of IConfiguracionEmpresa)(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa
        dsEmpresa = SrvEmpresa.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa


    End Sub

    ''' <summary>
    ''' Going back returns to the BCP maintenance page for the same company, not to the company
    ''' list.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        Response.Redirect("MantenimientoBCP.aspx?IdEmpresa=" & idEmpresa)

    End Sub

    ''' <summary>
    ''' This link leads to the same URL, with the same parameters, as the imgCriterios button set in
    ''' Page_Load.
    ''' </summary>
    Protected Sub lnkUrlCriteriosEvaluacion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCriteriosEvaluacion.Click

        Dim BCP As Integer = 1
        Dim idPagina As Integer = 1
        Response.Redirect("../Configuracion/EditarEvalAmenazas.aspx?IdEmpresa=" & idEmpresa & "&IdPagina=" & idPagina & "&BCP=" & BCP)

    End Sub

    Protected Sub lnkUrlCheclist_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkUrlCheclist.Click

        Dim BCP As Integer = 1
        Response.Redirect("../Configuracion/EditarRespuesta.aspx?IdEmpresa=" & idEmpresa & "&BCP=" & BCP)

    End Sub

End Class
