Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Estado de una acción de tratamiento en el seguimiento: muestra la acción y su estado; al elegir un estado pasa a
''' los motivos de ese estado (SeleccionarMotivoEstadoAccion), que guardan el estado y vuelven a esta página.
''' </summary>
Public Class SeleccionarEstadoAccionTratamiento
    Inherits BasePage

    ''' <summary>
    ''' Both fields are restored from the labels on every load, because each request gets a new page
    ''' instance.
    ''' </summary>
    Private idAccionTratamiento As Integer
    Private idEstudio As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' CInt of a missing value gives 0, and a non-numeric value throws.
            idEstudio = CInt(Request("IdEstudio"))
            idAccionTratamiento = CInt(Request("IdAccionTratamiento"))
            lblIdEstudio.Text = CStr(idEstudio)
            lblIdAccionTratamiento.Text = CStr(idAccionTratamiento)
            CargarAccionTratamiento(idAccionTratamiento)
        End If
        ' Runs on postbacks as well, after the first load has filled the labels, so the change
        ' handler has both ids.
        idEstudio = CInt(lblIdEstudio.Text)
        idAccionTratamiento = CInt(lblIdAccionTratamiento.Text)
    End Sub

    ''' <summary>
    ''' Muestra el estudio, la acción y los estados de la empresa, con el estado actual de la acción seleccionado.
    ''' </summary>
    Private Sub CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        ' Three services are involved: the study comes from stage one, the action from stage four,
        ' and the states from the SGR configuration.
        Dim etapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim etapaCuatro As ISistemaGestionRiesgosEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        Dim configuracionSGR As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim dsEstudio As DsEstudio = etapaUno.CargarEstudio(idEstudio)
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio

        ' The states listed belong to the study's company, not to the signed-in user's.
        Dim dsEstadoRecomendacion As DsEstadoRecomendacion = configuracionSGR.ConsultarEstadoRecomendacion(dsEstudio.TblEstudio(0).idEmpresa)
        drpEstadosAT.DataSource = dsEstadoRecomendacion
        drpEstadosAT.DataTextField = dsEstadoRecomendacion.TblEstadoRecomendacion.EstadoRecomendacionColumn.ColumnName
        drpEstadosAT.DataValueField = dsEstadoRecomendacion.TblEstadoRecomendacion.idEstadoAccionColumn.ColumnName
        drpEstadosAT.DataBind()
        WebCambios.adicionaVacioADropDown(drpEstadosAT)

        ' The action is fetched after the list is bound, so its current state can be selected in
        ' the list.
        Dim dsAccionTratamiento As DsAccionTratamiento = etapaCuatro.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)
        lblAccionTratamiento.Text = GetGlobalResourceObject("Idioma", "lblAccionTratamiento") & ": " & idAccionTratamiento
        txtDescripcion.Text = dsAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
        ' A null state leaves the list's default selection. Setting a state id that is not in the
        ' list makes SelectedValue throw ArgumentOutOfRangeException.
        If Not dsAccionTratamiento.TblAccionTratamiento(0).IsidEstadoAccionNull Then
            drpEstadosAT.SelectedValue = CStr(dsAccionTratamiento.TblAccionTratamiento(0).idEstadoAccion)
        End If
    End Sub

    Protected Sub drpEstadosAT_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles drpEstadosAT.SelectedIndexChanged
        ' Choosing the entry with value "" does nothing and stays on this page.
        If drpEstadosAT.SelectedValue = "" Then
            Return
        End If
        ' Example: action 10, study 4 and state 2 give
        ' SeleccionarMotivoEstadoAccion.aspx?IdAccionTratamiento=10&IdEstudio=4&IdEstadoAccion=2.
        Response.Redirect("SeleccionarMotivoEstadoAccion.aspx?IdAccionTratamiento=" & idAccionTratamiento & "&IdEstudio=" & idEstudio & "&IdEstadoAccion=" & drpEstadosAT.SelectedValue)
    End Sub

End Class
