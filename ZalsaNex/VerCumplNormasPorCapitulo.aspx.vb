' Shows, for one audit office, how each chapter's norms were complied with, and lets the user open
' a chapter's findings or go back to the office list. On the first load the query string supplies
' the company and office ids. The company name and current audit plan are loaded first, then the
' chapters are queried with the plan id that the plan lookup wrote into a label. The ids are kept
' in hidden labels and copied back into the fields on every load, so the postback handlers can
' build their redirect URLs.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR

Public Class VerCumplNormasPorCapitulo
    Inherits BasePage

    ''' <summary>
    ''' These fields start empty on each request; Page_Load refills them from the labels before any
    ''' event handler reads them.
    ''' </summary>
    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    Private idOficinaAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then

            'Se cargan los datos
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' The query value is converted implicitly to Integer, so a non-numeric value fails
                ' here.
                idEmpresa = Request.Item("IdEmpresa")

                'Cargar nombre de la empresa
                CargarNombreEmpresa(idEmpresa)

                'consulta la auditoria actual
                idPlanAuditoria = consultarAuditoriaActual(idEmpresa)
                ' consultarAuditoriaActual has already written this label, so this stores the same
                ' value again.
                Me.lblIdPlanAuditoria.Text = idPlanAuditoria

            End If

            ' This must come after the plan lookup, because the chapter query reads the plan id
            ' from lblIdPlanAuditoria, which is only filled when IdEmpresa was sent.
            If Not IsNothing(Request.Item("IdOficinaAuditoria")) Then
                idOficinaAuditoria = Request.Item("IdOficinaAuditoria")
                ConsultarCapitulosAsociadosAOficina(idOficinaAuditoria)
            End If

            'Guardo esto para usarlo en el resto de la pagina
            Me.lblIdEmpresa.Text = Request.Item("IdEmpresa")
            Me.lblIdOficinaAuditoria.Text = Request.Item("IdOficinaAuditoria")
        End If

        ' These checks run on every request, postbacks included, because labels keep their text
        ' across postbacks; an IdEmpresa of 7 sent on the first load is still 7 when btnVolver is
        ' clicked.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = Me.lblIdEmpresa.Text
        End If
        If Me.lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = Me.lblIdPlanAuditoria.Text
        End If
        If Me.lblIdOficinaAuditoria.Text <> "" Then
            idOficinaAuditoria = Me.lblIdOficinaAuditoria.Text
        End If

    End Sub

    ''' <summary>
    ''' Cargar Nombre de la Empresa
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicioConfigEmp As IConfiguracionEmpresa
        servicioConfigEmp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpGral As DsEmpresa
        dsEmpGral = servicioConfigEmp.CargarEmpresa(IdEmpresa)
        ' Only the first company row is read, so an empty table throws here.
        Me.lblNombreEmpresa.Text = dsEmpGral.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Consulta la auditoria actual de una empresa
    ''' </summary>
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)

        'Se carga la auditoria actual
        Dim servicioPlaneacion As IPlaneacionAuditoria
        servicioPlaneacion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsPlanAuditoria As DsPlanAuditoria
        dsPlanAuditoria = servicioPlaneacion.CargarAuditoriaActual(idEmpresa, 1)
        ' The first plan row is taken, its id is written to the label, and the label text is
        ' returned as Object, which the caller converts back to Integer.
        Me.lblIdPlanAuditoria.Text = dsPlanAuditoria.TblPlanAuditoria.Item(0).idPlanAuditoria

        Return Me.lblIdPlanAuditoria.Text

    End Function

    ''' <summary>
    ''' Consultar Capitulos Asociados a la Oficina
    ''' </summary>
    Protected Sub ConsultarCapitulosAsociadosAOficina(ByVal idOficinaAuditoria As Integer)
        Dim servicioSDR As IAuditoriaSGR
        servicioSDR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsCapOficAuditoria As DsCapituloOficinaAuditoria
        ' The plan id is taken from the label, so it has to be set before this call.
        dsCapOficAuditoria = servicioSDR.ConsultarCumplimientoNormasDeCapituloPorOficina(idOficinaAuditoria, lblIdPlanAuditoria.Text)

        If dsCapOficAuditoria.TblCapituloOficinaAuditoria.Count <> 0 Then
            gvCapitulos.DataSource = dsCapOficAuditoria
            gvCapitulos.DataBind()
            gvCapitulos.Visible = True

            ' The first row alone decides the header: user-created offices show id and name, so
            ' idOficina 12 and nombreOficina Centro give the resource text followed by ":
            ' 12-Centro"; otherwise the area name is shown.
            If dsCapOficAuditoria.TblCapituloOficinaAuditoria(0).creadaPorUsuario = True Then
                lblDatosOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblOficina")) & ": " & dsCapOficAuditoria.TblCapituloOficinaAuditoria(0).idOficina & "-" & dsCapOficAuditoria.TblCapituloOficinaAuditoria(0).nombreOficina
            Else
                'Se le asigan una oficina fantasma
                lblDatosOficina.Text = String.Format(GetGlobalResourceObject("Idioma", "lblArea")) & ": " & dsCapOficAuditoria.TblCapituloOficinaAuditoria(0).nombreArea
            End If
            lblDatosOficina.Visible = True
        Else
            ' With no chapters only the grid is hidden, and lblDatosOficina keeps the visibility
            ' set in the markup.
            gvCapitulos.Visible = False
        End If

    End Sub

    Protected Sub gvCapitulos_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvCapitulos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim tieneHallazgo As Label = e.Row.FindControl("lblTieneHallazgo")

            ' The hidden label carries the row's findings flag as text; when it equals
            ' Boolean.FalseString ("False"), the sixth cell (index 5) is hidden.
            If (tieneHallazgo.Text = Boolean.FalseString) Then
                e.Row.Cells(5).Visible = False
            End If

        End If
    End Sub

    Protected Sub gvCapitulos_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvCapitulos.RowCommand
        Try

            If (e.CommandName = "VER HALLAZGOS") Then
                ' CommandArgument is converted implicitly to Integer.
                Dim idCapituloOficinaAuditoria As Integer = e.CommandArgument
                ' idEmpresa has a value here only because Page_Load restored it from lblIdEmpresa.
                Response.Redirect("ListarHallazgosCumplNormas.aspx?IdCapituloOficinaAuditoria=" & idCapituloOficinaAuditoria & "&IdEmpresa=" & idEmpresa)
            End If
        Catch ex As ExceptionLogicaNegocio
            ' Only business-logic exceptions are shown in the error control; any others propagate,
            ' including the ThreadAbortException that Response.Redirect raises.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' Both ids come from the fields restored in Page_Load, and they stay 0 if their labels
        ' were empty.
        Response.Redirect("ListarAreasOficinasParaCumplNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria)
    End Sub
End Class
