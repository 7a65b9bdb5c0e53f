Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Partial Public Class PaginaRERO
    Inherits BasePage


    ''' <summary>
    ''' Company id for the current request; the field does not survive postbacks on its own, so
    ''' Page_Load rebuilds it from lblIdEmpresa on every request.
    ''' </summary>
    Private idEmpresa As Int32


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Only on the first request are the user's profile checked and the id read from the query
        ' string.
        If (Not IsPostBack) Then
            Me.ValidarUsuarios()
            ' If IdEmpresa is absent, idEmpresa stays 0, so the label gets "0" and links carry
            ' IdEmpresa=0; a non-numeric value makes CInt throw.
            If (Not IsNothing(Request("IdEmpresa"))) Then
                Me.idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(Me.idEmpresa)
            End If
            ' Writing the id into the label lets later postbacks read it back, because the query
            ' string is not re-read then.
            Me.lblIdEmpresa.Text = CStr(idEmpresa)
        End If


        ' Runs on every request, before any click handler, so the redirects below use the restored
        ' id instead of 0.
        If (Me.lblIdEmpresa.Text <> "") Then
            Me.idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If


        ' The image buttons post to the same targets as the matching link handlers, each carrying
        ' the company id.
        imgMantenimientoRERO.PostBackUrl = "MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa
        imgImportacionDatosRERO.PostBackUrl = "ImportarRERO.aspx?Tabla=EventoOperativo&IdEmpresa=" & idEmpresa
        imgRegistroEvento.PostBackUrl = "ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa
        imgReportes.PostBackUrl = "ReportesRERO.aspx?IdEmpresa=" & idEmpresa
        imgCodCargaMasiva.PostBackUrl = "ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=" & idEmpresa

    End Sub

    Private Sub ValidarUsuarios()
        ' Relies on the session entry already holding a Sesion object.
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If (datosSesion.IdPerfil = 7 Or datosSesion.IdPerfil = 8) Then 'Oculta el boton volver al oficial de cumplimiento 
            btnVolver.Visible = False
        End If
    End Sub

    Private Sub CargarNombreEmpresa(ByVal empresaId As Int32)
        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim datos As DsEmpresa = configuracionEmpresa.CargarEmpresa(empresaId)
        ' Takes the first row of the company table, so an id with no matching row fails here.
        Me.lblNombreEmpresa.Text = datos.tblEmpresa(0).nombreEmpresa
    End Sub


    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("../Configuracion/ListarEmpresas.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    ''' <summary>
    ''' Each link handler redirects with the id restored in Page_Load.
    ''' </summary>
    Protected Sub lnkMantenimientoRERO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkMantenimientoRERO.Click
        Response.Redirect("MantenimientoRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkImportacionDatosRERO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkImportacionDatosRERO.Click
        Response.Redirect("ImportarRERO.aspx?Tabla=EventoOperativo&IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkRegistroEvento_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkRegistroEvento.Click
        Response.Redirect("ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkReportes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkReportes.Click
        Response.Redirect("ReportesRERO.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkCodCargaMasiva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkCodCargaMasiva.Click
        Response.Redirect("ReferenciaCodigosCargaMasiva.aspx?IdEmpresa=" & idEmpresa)
    End Sub

End Class
