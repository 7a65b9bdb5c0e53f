' Shows a company name and carries four identifiers (company, operational event, threat and the
' query's event) between pages of a search-based analysis flow. On the first request Page_Load
' reads them from the query string into hidden labels. On every request it reads the labels back
' into the fields. The labels therefore hold the state across postbacks. The click handlers and
' the image buttons then pass the same values on to the three analysis pages or back to the event
' list.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.RERO

Public Class PartesAnalisisREROPorBusqueda
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' These fields start at zero on every request. They are refilled from the labels in Page_Load,
    ''' so any identifier never supplied stays 0 in the URLs built below.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
    Private tieneAmenaza As Boolean
    Private idAmenaza As Integer
    Private idEventoOperativoConsulta As Integer


    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If IsPostBack = False Then
            'Consulte en la URL el identificador de la empresa
            If IsNothing(Request("IdEmpresa")) = False Then
                'Se paso como paramtro en la URL
                idEmpresa = CInt(Request("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                lblIdEmpresa.Text = CStr(idEmpresa)
            End If
            'Consulte en la URL el identificador del evento operativo
            If IsNothing(Request("IdEventoOperativo")) = False Then
                'Se paso como paramtro en la URL
                idEventoOperativo = CInt(Request("IdEventoOperativo"))
                ' When IdEventoOperativo is present, the company found for that event replaces any
                ' company set from IdEmpresa above. If the event has no rows, the label keeps its
                ' earlier value.
                lblIdEmpresa.Text = CStr(consultarIdentificadorEmpresa(idEventoOperativo))
                ' Stores the raw query text. CInt on the line above has already required it to be
                ' numeric.
                lblIdEventoOperativo.Text = Request("IdEventoOperativo")
            End If

            'Consulte en la URL el identificador de la amenaza
            If IsNothing(Request("IdAmenaza")) = False Then
                'Se paso como paramtro en la URL
                idAmenaza = CInt(Request("IdAmenaza"))
                lblIdAmenaza.Text = CStr(idAmenaza)
            End If

            'Consulte en la URL el identificador de la consulta del evento operativo
            If IsNothing(Request("IdEventoOperativoConsulta")) = False Then
                'Se paso como paramtro en la URL
                idEventoOperativoConsulta = CInt(Request("IdEventoOperativoConsulta"))
                lblIdEventoOperativoConsulta.Text = CStr(idEventoOperativoConsulta)
            End If
        End If
        ' Runs on postbacks too. The click handlers rely on this, because Page_Load runs before
        ' them and is the only place the fields are refilled.
        If lblIdEmpresa.Text() <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text())
        End If
        If lblIdEventoOperativo.Text() <> "" Then
            idEventoOperativo = CInt(lblIdEventoOperativo.Text())
        End If
        If lblIdEventoOperativoConsulta.Text() <> "" Then
            idEventoOperativoConsulta = CInt(lblIdEventoOperativoConsulta.Text())
        End If
        ' The image buttons get their targets only when a threat is known. For example, event 7,
        ' threat 3 and no query event give
        ' "?IdEventoOperativo=7&IdAmenaza=3&IdEventoOperativoConsulta=0".
        If lblIdAmenaza.Text() <> "" Then
            idAmenaza = CInt(lblIdAmenaza.Text())
            imgSeleccionProceso.PostBackUrl = "VerAnalisisEventoOperativoPorBusqueda.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta
            imgIntervencionTerceros.PostBackUrl = "VerAnalisisEventoOperativoParteDosPorBusqueda.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta
            imgRecomendaciones.PostBackUrl = "VerAnalisisEventoOperativoParteTresPorBusqueda.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta
        End If
    End Sub
    ''' <summary>
    ''' Looks up the company through the service locator and shows the name from the first row of
    ''' the returned dataset.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresas As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresas.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' With no declared return type this returns Object. The value is the label text after it may
    ''' have been overwritten, and it also loads the company name as a side effect.
    ''' </summary>
    Protected Function consultarIdentificadorEmpresa(ByVal idEventoOperativo As Integer)
        Dim rero As IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsAnalisisEventosOperativos As DsAnalisisEventoOperativo
        dsAnalisisEventosOperativos = rero.ConsultarIdentificadorEmpresaPorIdEvento(idEventoOperativo)
        If dsAnalisisEventosOperativos.TblAnalisisEventoOperativo.Count > 0 Then
            lblIdEmpresa.Text = dsAnalisisEventosOperativos.TblAnalisisEventoOperativo(0).idEmpresa
            CargarNombreEmpresa(CInt(lblIdEmpresa.Text))
        End If
        Return lblIdEmpresa.Text
    End Function

    Protected Sub lnkSeleccionProceso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkSeleccionProceso.Click
        ' Builds the same query string as the matching image button, using the fields Page_Load
        ' has already filled.
        Response.Redirect("VerAnalisisEventoOperativoPorBusqueda.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta)
    End Sub

    Protected Sub lnkIntervencionTerceros_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkIntervencionTerceros.Click
        Response.Redirect("VerAnalisisEventoOperativoParteDosPorBusqueda.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta)
    End Sub

    Protected Sub lnkRecomendaciones_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkRecomendaciones.Click
        Response.Redirect("VerAnalisisEventoOperativoParteTresPorBusqueda.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&IdEventoOperativoConsulta=" & idEventoOperativoConsulta)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the event list with Busqueda fixed at 1, and leaves out
        ' IdEventoOperativoConsulta.
        Response.Redirect("ListarEventosOcurridosPorAmenaza.aspx?IdEventoOperativo=" & idEventoOperativo & "&IdAmenaza=" & idAmenaza & "&Busqueda=" & 1)
    End Sub
End Class
