Imports System.Web
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Public Class GenerarManualAdmonRiesgo
    Inherits BasePage
    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim actualizarEstado As Boolean
    ''' <summary>
    '''     Evento que se lanza cuando se carga la página
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                actualizarEstadoManualAdmon(idEstudio)
            End If
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")

        End If
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = Me.lblIdEstudio.Text
        End If

    End Sub
    ''' <summary>
    '''     Metodo que Se utilizo para recuperar el nombre de la empresa en la empresa 
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa</param>
    Protected Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim logicac As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)

        Dim empresa As DsEmpresa = logicac.CargarEmpresa(IdEmpresa)
        Me.lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    '''     Metodo que actualiza el estado de la etapas en el manual de Administraciòn de riesgos
    '''     para indicar que se ha accedido a el para ver alguna etapa en un color diferente
    ''' </summary>
    ''' <param name="idEstudio">Identificador del estudio  que se cargo</param>
    Protected Sub actualizarEstadoManualAdmon(ByVal idEstudio As Integer)
        Dim logicas7 As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete = DirectCast(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaSiete), Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaSiete)
        logicas7.ActualizarEstadoManualRiesgo(idEstudio)
    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina de marco de referencia
    ''' </summary>
    Protected Sub lnkUrlMarcoReferencia_Click(sender As Object, e As System.EventArgs) Handles lnkUrlMarcoReferencia.Click
        Response.Redirect("ReportesManualEtapaUno.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina de valorar riesgos
    ''' </summary>
    Protected Sub lnkUrlValorarRiesgosPotenciales_Click(sender As Object, e As System.EventArgs) Handles lnkUrlValorarRiesgosPotenciales.Click
        Response.Redirect("ReportesManualEtapaDos.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina del mapa de riesgos 
    ''' </summary>
    Protected Sub lnkUrlMapaDeRiesgos_Click(sender As Object, e As System.EventArgs) Handles lnkUrlMapaDeRiesgos.Click
        Response.Redirect("ReportesManualEtapaTres.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina de seleccion de controles
    ''' </summary>
    Protected Sub lnkUrlSeleccionConroles_Click(sender As Object, e As System.EventArgs) Handles lnkUrlSeleccionConroles.Click
        Response.Redirect("ReportesManualEtapaCuatro.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))

    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina de especificar los controles
    ''' </summary>
    Protected Sub lnkUrlDefinirEspecificaciones_Click(sender As Object, e As System.EventArgs) Handles lnkUrlDefinirEspecificaciones.Click
        Response.Redirect("ReportesManualEtapaCinco.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina de guias de autocontrol
    ''' </summary>
    Protected Sub lnkUrlGuiasAutocontrol_Click(sender As Object, e As System.EventArgs) Handles lnkUrlGuiasAutocontrol.Click
        Response.Redirect("ReportesManualEtapaSeis.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
    ''' <summary>
    '''     Evento en el que se redirecciona a la pagina de guias de monitoreo 
    ''' </summary>
    Protected Sub lnkUrlGuiasMonitoreo_Click(sender As Object, e As System.EventArgs) Handles lnkUrlGuiasMonitoreo.Click
        Response.Redirect("ReportesManualEtapaSiete.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
    ''' <summary>
    '''     Evento en el que se regresa a la pagina del sistema de gestion de riesgos
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("PaginaSGR.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdEstudio=" & CStr(idEstudio))
    End Sub
End Class
