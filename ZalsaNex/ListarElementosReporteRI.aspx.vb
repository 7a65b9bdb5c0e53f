Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Lists the elements of one study for the inherent-risk report view given in the query string,
''' where 1 means categories, 2 organizational areas and 3 scenarios.
''' </summary>
Public Class ListarElementosReporteRI
    Inherits BasePage


    ''' <summary>
    ''' These fields are reset on every request, so Page_Load restores them from the hidden labels
    ''' before any event handler reads them.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private vistaReporte As Integer

    ''' <summary>
    ''' Método que se ejecuta cuando carga la página
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' vistaReporte must be read before LlenarDatos runs, because LlenarDatos uses it to
            ' choose which grid to bind.
            If Not IsNothing(Request("VistaReporte")) Then
                vistaReporte = CInt(Request("VistaReporte"))
            End If
            ' Without IdEstudio, every value stays 0, no grid is bound, and the labels store "0".
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                idEmpresa = ObtenerIdEmpresa(CInt(Request("IdEstudio")))
                LlenarDatos(idEstudio)
            End If
            ' These labels keep the values across postbacks. This line rewrites lblIdEmpresa with
            ' the same value ObtenerIdEmpresa already stored there.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblVistaReporte.Text = vistaReporte
        End If
        ' This also runs on postbacks, so the row commands and btnVolver_Click get the study and
        ' company ids from the first load.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If
        If Me.lblVistaReporte.Text <> "" Then
            vistaReporte = CInt(Me.lblVistaReporte.Text)
        End If

        ' A view outside 1 to 3 shows no heading and no grid.
        If vistaReporte = 1 Then
            lblListadoCategoria.Visible = True
        ElseIf vistaReporte = 2 Then
            lblListadoAreas.Visible = True
        ElseIf vistaReporte = 3 Then
            lblListadoEscenarios.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Consulta el estudio para obtener el id de la empresa
    ''' </summary>
    Private Function ObtenerIdEmpresa(ByVal idEstudio As Integer) As Integer

        Dim dsEstudioCargado As DsEstudio
        Dim sgre As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        sgre = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudioCargado = sgre.CargarEstudio(idEstudio)
        ' Only the first row of the loaded study is read, so the study must return at least one
        ' row.
        Me.lblIdEmpresa.Text = dsEstudioCargado.TblEstudio(0).idEmpresa
        Me.lblNombreEmpresa.Text = dsEstudioCargado.TblEstudio(0).nombreEmpresa
        Me.lblNombreEstudio.Text = dsEstudioCargado.TblEstudio(0).nombreEstudio
        Return Me.lblIdEmpresa.Text

    End Function

    ''' <summary>
    ''' Llena los datos del gridview
    ''' </summary>
    Private Sub LlenarDatos(ByVal idEstudio As Integer)

        Dim sgre As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaDos
        sgre = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos)

        ' Each view hides the other two grids, so only one list is ever shown.
        If vistaReporte = 1 Then ' RI por categoria
            Dim dsCategorias As DsEstudioCategoria = sgre.ConsultarCategoriasCriticasPorEstudio(idEstudio)
            Me.gvListaCategoria.DataSource = dsCategorias
            Me.gvListaCategoria.DataBind()
            Me.gvListaCategoria.Visible = True
            Me.gvListaArea.Visible = False
            Me.gvListaEscenario.Visible = False
        ElseIf vistaReporte = 2 Then ' RI por Areas Organizacionales
            Dim dsAreas As DsEstudioArea = sgre.ConsultarAreasOrgAsociadasAIdEstudio(idEstudio)
            Me.gvListaArea.DataSource = dsAreas
            Me.gvListaArea.DataBind()
            Me.gvListaArea.Visible = True
            Me.gvListaCategoria.Visible = False
            Me.gvListaEscenario.Visible = False
        ElseIf vistaReporte = 3 Then
            Dim dsEscenarios As DsEstudioEscenario = sgre.ConsultarEscenariosPorIdEstudio(idEstudio)
            Me.gvListaEscenario.DataSource = dsEscenarios
            Me.gvListaEscenario.DataBind()
            Me.gvListaEscenario.Visible = True
            Me.gvListaCategoria.Visible = False
            Me.gvListaArea.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Manejador del evento RowCommand del gvListaCategoria
    ''' </summary>
    Protected Sub gvListaCategoria_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaCategoria.RowCommand
        Try
            If e.CommandName = "VER REPORTE" Then ' Redirige a la imagen del reporte de riesgos inherentes por categoria
                ' The command argument is passed on as IdEstudioCategoria, together with the study
                ' id restored in Page_Load.
                Dim index As Integer = e.CommandArgument
                'Redirigir a la pagina donde se presenta la imagen del reporte
                Response.Redirect("ReportesRiesgoInherente.aspx?IdEstudioCategoria=" & index & "&IdEstudio=" & idEstudio)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    '''  Manejador del evento RowCommand del gvListaArea
    ''' </summary>
    Protected Sub gvListaArea_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaArea.RowCommand
        Try
            If e.CommandName = "VER REPORTE" Then ' Redirige a la imagen del reporte de riesgos inherentes por área organizacional
                Dim index As Integer = e.CommandArgument
                'Redirigir a la pagina donde se presenta la imagen del reporte
                Response.Redirect("ReportesRiesgoInherente.aspx?IdEstudioArea=" & index & "&IdEstudio=" & idEstudio)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    '''  Manejador del evento RowCommand del gvListaEscenario
    ''' </summary>
    Protected Sub gvListaEscenario_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaEscenario.RowCommand
        Try
            If e.CommandName = "VER REPORTE" Then ' Redirige a la imagen del reporte de riesgos inherentes por escenario
                Dim index As Integer = e.CommandArgument
                'Redirigir a la pagina donde se presenta la imagen del reporte
                Response.Redirect("ReportesRiesgoInherente.aspx?IdEstudioEscenario=" & index & "&IdEstudio=" & idEstudio)
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Manejador del evento Click del btnVolver que redirige a la página anterior
    ''' </summary>
    Protected Sub btnVolver_Click(sender As Object, e As EventArgs) Handles btnVolver.Click
        'Redirigir a SeleccionarReporteRI.aspx
        Response.Redirect("SeleccionarReporteRI.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

End Class
