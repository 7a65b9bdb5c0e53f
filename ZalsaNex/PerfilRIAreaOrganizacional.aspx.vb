Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.Comunes
Imports System.Drawing
Imports Telerik.Reporting
Imports Com.Alvozo.Reportes
Imports Telerik.ReportViewer.WebForms

Public Class PerfilRIAreaOrganizacional
    Inherits BasePage
#Region "Atributos"
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idArea As Integer
    Private actualizarEstado As Boolean

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Metodo que inicializa la pagina
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                LlenarPerfilRiesgoInherente(idEstudio)
                obtenerNombreEmpresaAndEstudio(idEstudio)
                ActualizarEstadoPerfilRIArea(idEstudio)
            End If
            Me.lblIdEmpresa.Text = Request("IdEmpresa")
            Me.lblIdEstudio.Text = Request("IdEstudio")
        End If
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Metodo que obtiene el nombre de la empresa y estudio
    ''' </summary>
    ''' <param name="idEstudio">codigo del estudio</param>
    ''' <remarks></remarks>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = servicioEstudio.CargarEstudio(idEstudio)

        Me.lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        Me.lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
        If dsEstudio.TblEstudio.Item(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' Metodo que llena el grid y genera el reporte
    ''' </summary>
    ''' <param name="idEstudio">codigo del estudio</param>
    ''' <remarks></remarks>
    Private Sub LlenarPerfilRiesgoInherente(ByVal idEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)
        Dim dsEstudioAmenazaArea As DsEstudioAmenazaArea = servicio.ConsultarRiesgoInherentePorAreaOrganizacional(idEstudio)

        gvPerfilRIAreaOrg.DataSource = dsEstudioAmenazaArea
        gvPerfilRIAreaOrg.DataBind()
        gvPerfilRIAreaOrg.Visible = True

        Dim reporte As ReporteGraficaPerfileriesgoInherentePorArea = Me.rvReporteGraficaPerfileriesgoInherentePorArea.Report

        reporte.IdEstudio = idEstudio

    End Sub

    ''' <summary>
    ''' Metodo que actualiza el estado del perfil del riesgo inherente.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub ActualizarEstadoPerfilRIArea(ByVal idEstudio As Integer)
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaDos = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        If datosSesion.IdPerfil <> 6 And actualizarEstado Then
            servicioEstudio.ActualizarEstadoPerfilRIPorArea(idEstudio)
        End If

    End Sub
    ''' <summary>
    ''' Metodo que redirige al detalle del area seleccionada en el grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvPerfilRIAreaOrg_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRIAreaOrg.RowCommand
        If e.CommandName = "VER" Then
            idArea = e.CommandArgument
            Response.Redirect("PerfilRIAreaOrganizacionalNivelDos.aspx?IdArea=" & idArea & "&IdEstudio=" & idEstudio)
        End If
    End Sub

    ''' <summary>
    ''' Metodo que establece el color que se pintara cada fila del grid
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub gvPerfilRIAreaOrg_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvPerfilRIAreaOrg.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            'Obtenemos el valor del campo Color
            Dim lbl As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim value As String = lbl.Text
            'Comparamos el valor con el Tipo y actualizamos los datos del color en consecuencia
            Select Case value
                Case "rojo"
                    'Fila tipo Rojo
                    e.Row.Cells(4).BackColor = Color.Red
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "amarillo"
                    'Fila tipo Amarillo
                    e.Row.Cells(4).BackColor = Color.Yellow
                    e.Row.Cells(4).ForeColor = Color.Black
                Case "naranja"
                    'Fila tipo Naranja
                    e.Row.Cells(4).BackColor = Color.Orange
                    e.Row.Cells(4).ForeColor = Color.White
                Case "verde"
                    'Fila tipo Verde
                    e.Row.Cells(4).BackColor = Color.Green
                    e.Row.Cells(4).ForeColor = Color.White
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Metodo que se ejecuta cuando se oprime el boton volver
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionarPerfilRI.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Metodo que se ejecuta cuando se oprime el boton reporte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Dim idEmp As Integer = Request("IdEmpresa")
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorArea.aspx?IdEmpresa=" & idEmp & "&IdEstudio=" & idEstudio)
    End Sub

#End Region
End Class
