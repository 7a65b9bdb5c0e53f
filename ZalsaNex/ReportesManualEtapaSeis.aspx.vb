' Serves a page listing the stage-six reports for one company and study, and passes both IDs on to
' each report page. On the first request it reads IdEmpresa and IdEstudio from the request, shows
' the study and company names, and writes both IDs into labels. Every later request, including
' postbacks, rebuilds the two fields from those labels. Each link or button handler then redirects
' with the IDs in the query string.
#Region "Imports"
Imports System.Web.UI

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
#End Region
Public Class ReportesManualEtapaSeis
    Inherits BasePage

#Region "Atributos"
    ''' <summary>
    ''' Page fields do not survive between requests, so Page_Load refills both IDs from the labels
    ''' each time; they stay 0 when the labels are empty.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
#End Region

#Region "Eventos de la pagina"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The request values are read only on the first load; postbacks get the IDs from the
        ' labels instead.
        If Not IsPostBack Then
            'Obtener formularios a desplegar
            If Not IsNothing(Request("IdEmpresa")) Then idEmpresa = Request("IdEmpresa")
            ' The request string is converted to Integer on assignment, so a non-numeric value
            ' fails here before the names are loaded.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                obtenerNombreEmpresaAndEstudio(idEstudio)
            End If

            ' The labels act as the page's storage for the IDs. They are set even when a parameter
            ' is absent, which leaves them empty.
            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")
        End If

        ' This runs on postbacks too, and Page_Load runs before click events, so every redirect
        ' handler below sees the restored IDs.
        If lblIdEmpresa.Text <> "" Then idEmpresa = lblIdEmpresa.Text
        If lblIdEstudio.Text <> "" Then idEstudio = lblIdEstudio.Text
    End Sub

#End Region

#Region "Metodos y funciones"

    '''***************************************************************
    ''' <summary>
    ''' Obtiene el titulo de la organizacion y del estudio
    ''' </summary>
    ''' <remarks>
    ''' Fecha de Creación:  03/08/2010 
    ''' </remarks>
    '''***************************************************************
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim sistemaRiesgos As ISistemaGestionRiesgosEtapaUno
        ' Gets the stage-one risk service from the service locator and assigns it to the interface
        ' type.
        sistemaRiesgos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsTitulo As DsEstudio
        dsTitulo = sistemaRiesgos.CargarEstudio(idEstudio)
        ' Both names come from the first row of the study table returned for this study ID.
        lblNombreEstudio.Text = dsTitulo.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsTitulo.TblEstudio(0).nombreEmpresa

    End Sub

#End Region

#Region "Botones"

    '''***************************************************************
    ''' <summary>
    ''' Redirecciona a la pagina de ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales.aspx
    ''' </summary>
    ''' <remarks>
    ''' Fecha de Creación:  24/07/2010 
    ''' </remarks>
    '''***************************************************************
    Protected Sub lnkUrlControlesAutomaticos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlControlesAutomaticos.Click
        ' Every report link builds its URL the same way: a page under ../Reportes/Etapa6 plus
        ' IdEmpresa and IdEstudio.
        Response.Redirect("../Reportes/Etapa6/ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales.aspx" & _
        "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    '''***************************************************************
    ''' <summary>
    ''' Redirecciona a la pagina de ReporteControlesManualesEjecutadosPorAreasOrganizacionales.aspx
    ''' </summary>
    ''' <remarks>
    ''' Fecha de Creación:  24/07/2010 
    ''' </remarks>
    '''***************************************************************
    Protected Sub lnkUrlControlesManuales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlControlesManuales.Click
        Response.Redirect("../Reportes/Etapa6/ReporteControlesManualesEjecutadosPorAreasOrganizacionales.aspx" & _
        "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    '''***************************************************************
    ''' <summary>
    ''' Redirecciona a la pagina de ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles.aspx
    ''' </summary>
    ''' <remarks>
    ''' Fecha de Creación:  24/07/2010 
    ''' </remarks>
    '''***************************************************************
    Protected Sub lnkUrlResponsablesDeControles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlResponsablesDeControles.Click
        Response.Redirect("../Reportes/Etapa6/ReporteAsignacionResponsabilidadesPorEjecucionYSupervisionControles.aspx" & _
        "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub


    '''***************************************************************
    ''' <summary>
    ''' Evento del click del boton de volver
    ''' </summary>
    ''' <remarks>
    ''' Fecha de Creación:  03/08/2010 
    ''' </remarks>
    '''***************************************************************
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Returns to the manual generation page and keeps the same company and study selected.
        Response.Redirect("GenerarManualAdmonRiesgo.aspx" & _
                       "?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub
#End Region


End Class
