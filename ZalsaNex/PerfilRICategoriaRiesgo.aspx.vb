#Region "Imports"

Imports Com.Alvozo.Reportes
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports System.Web.UI.WebControls

Imports System.Drawing

#End Region

Partial Public Class PerfilRICategoriaRiesgo
    Inherits BasePage

#Region "Propiedades"

    Dim idEmpresa As Integer
    Dim idEstudio As Integer
    Dim idCategoriaRiesgo As Integer
    Dim actualizarEstado As Boolean

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Evento que se dispara cuando se carga la página
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
            End If

            If Not IsNothing(Request("IdEstudio")) Then

                idEstudio = CInt(Request("IdEstudio"))

                'llenar grid 
                LlenarPerfilRiesgoInherente(idEstudio)

                'obtener nombre de la empresa y del estudio
                obtenerNombreEmpresaAndEstudio(idEstudio)

                ActualizarEstadoPerfilRICategoria(idEstudio)
            End If

            lblIdEmpresa.Text = Request("IdEmpresa")
            lblIdEstudio.Text = Request("IdEstudio")

        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

    End Sub

    ''' <summary>
    ''' Método que obtiene el nombre de la empresa y del estudio
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    ''' <remarks></remarks>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)

        Dim ds As DsEstudio

        'instanciar el servicio 
        Dim servicioEtapaUno As ISistemaGestionRiesgosEtapaUno = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        ds = servicioEtapaUno.CargarEstudio(idEstudio)

        lblNombreEstudio.Text = ds.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = ds.TblEstudio(0).nombreEmpresa

        If Not ds.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Método que llena el DS Riesgo Inherente
    ''' </summary>
    ''' <param name="idEstudio">Id del estudio</param>
    ''' <remarks></remarks>
    Private Sub LlenarPerfilRiesgoInherente(ByVal idEstudio As Integer)

        'instanciar dataset de riesgo inherente y activos
        Dim ds As DsRiesgoAmenazaEstudio

        'instanciar el servicio 
        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)

        'Obtener los resultados de la consula
        ds = servicioEtapaDos.ConsultarRiesgoInherentePorCategoriaRiesgo(idEstudio)

        gvPerfilRICategoria.DataSource = ds
        gvPerfilRICategoria.DataBind()

        'Dejar visible el grid
        gvPerfilRICategoria.Visible = True

        'Cargar el reporte
        Dim reporte As ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgo
        reporte = CType(rvReporteGraficaPerfileriesgoInherentePorCategoriaRiesgo.Report, ReporteGraficaPerfileriesgoInherentePorCategoriaRiesgo)
        reporte.IdEstudio = idEstudio

    End Sub

    ''' <summary>
    ''' Método que actualiza el estado de la etapa 2.3 Riesgo
    ''' inherente por activo a terminada. 
    ''' </summary>
    ''' <param name="idEstudio"></param>
    ''' <remarks></remarks>
    Protected Sub ActualizarEstadoPerfilRICategoria(ByVal idEstudio As Integer)

        Dim servicioEtapaDos As ISistemaGestionRiesgosEtapaDos = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos), ISistemaGestionRiesgosEtapaDos)
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)

        If datosSesion.IdPerfil <> 6 And actualizarEstado = True Then
            servicioEtapaDos.ActualizarEstadoPerfilRIPorCategoria(idEstudio)
        End If
    End Sub

    Protected Sub gvPerfilRICategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvPerfilRICategoria.RowCommand

        If e.CommandName = "VER" Then

            'variables para capturar el indice de la fila 
            Dim index As Integer

            index = CInt(e.CommandArgument)
            Response.Redirect("PerfilRICategoriaRiesgoNivelDos.aspx?IdCategoriaRiesgo=" & index & "&IdEstudio=" & idEstudio)

        End If

    End Sub

    Protected Sub gvPerfilRICategoria_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvPerfilRICategoria.RowDataBound

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim etiquetaColor As Label = CType(e.Row.FindControl("lblColor"), Label)
            Dim nombreColor As String = etiquetaColor.Text

            Select Case nombreColor
                Case "rojo"
                    e.Row.Cells(4).BackColor = Color.Red

                Case "amarillo"
                    e.Row.Cells(4).BackColor = Color.Yellow

                Case "naranja"
                    e.Row.Cells(4).BackColor = Color.Orange

                Case "verde"
                    e.Row.Cells(4).BackColor = Color.Green
                    e.Row.Cells(4).ForeColor = Color.White
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Evento que se dispara cuando se da click en el botón volver
    ''' lleva a la página anterior
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        Response.Redirect("SeleccionarPerfilRI.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    ''' <summary>
    ''' Evento que se dispara cuando se da click en el botón reporte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click

        Dim idEmpresa As Integer = CInt(Request("IdEmpresa"))
        Response.Redirect("../Reportes/Etapa2/ReportePerfileriesgoInherentePorCategoriaRiesgo.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub


#End Region

End Class
