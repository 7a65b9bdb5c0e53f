' Shows the first part of a compliance audit report for one company and one audit plan. On first
' load it reads IdEmpresa and IdPlanAuditoria from the request, then fills the company name, the
' selected objectives grid, the plan scope and the per-area compliance grid from the business
' services. The ids are copied into labels so that every later postback can restore them into the
' fields. The buttons then redirect to the results page, to part B or to the printable report,
' passing the same ids.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria

Public Class InformeAuditoriaCumplNormasParteA
    Inherits BasePage

    ''' <summary>
    ''' These fields last only for one request; Page_Load refills them from the labels each time, so
    ''' the button handlers see the ids from the first load.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idPlanAuditoria As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If (Not IsPostBack) Then

            'Obtiene el Id de la empresa que llega por el QueryString
            If (Not IsNothing(Request.Item("IdEmpresa"))) Then
                ' CInt throws if the query value is not numeric. This block runs before the plan
                ' block, so idEmpresa is already set when CargarPlanAuditoria passes it on.
                idEmpresa = CInt(Request.Item("IdEmpresa"))
                CargarNombreEmpresa(idEmpresa)
                Me.lblIdEmpresa.Text = CStr(idEmpresa)
            End If

            If (Not IsNothing(Request.Item("IdPlanAuditoria"))) Then
                idPlanAuditoria = CInt(Request.Item("IdPlanAuditoria"))
                Me.lblIdPlanAuditoria.Text = CStr(idPlanAuditoria)
                CargarPlanAuditoria(idPlanAuditoria)
                ConsultarPorcentajeCumplimientoControlesPorAreas(idPlanAuditoria)
            End If

        End If

        ' Runs on every request, including postbacks. If a label is empty the field stays at its
        ' default of 0.
        If (Me.lblIdEmpresa.Text <> "") Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

        If (Me.lblIdPlanAuditoria.Text <> "") Then
            idPlanAuditoria = CInt(Me.lblIdPlanAuditoria.Text)
        End If

    End Sub

    'Carga el nombre de la empresa
    Private Sub CargarNombreEmpresa(ByVal empresaId As Integer)
        Dim servicio As IConfiguracionEmpresa
        Dim empresa As Com.Alvozo.LogicaNegocio.DsEmpresa
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        empresa = servicio.CargarEmpresa(empresaId)
        ' Reads only the first row, so the service must return at least one row for the id.
        Me.lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub CargarPlanAuditoria(ByVal idPlanAuditoria As Integer)
        ' Passes the field idEmpresa, not a parameter; it holds the request value only because
        ' Page_Load set it earlier.
        cargarObjetivosAuditoria(idEmpresa, idPlanAuditoria)
        cargarDatosGeneralesPlanAuditoria(idPlanAuditoria)
    End Sub

    Protected Sub cargarObjetivosAuditoria(ByVal idEmpresa As Integer, _
                                           ByVal idPlanAuditoria As Integer)
        Dim servicio As IPlaneacionAuditoria
        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsObjetivoAuditoria As Com.Alvozo.LogicaNegocio.DsObjetivoAuditoria
        dsObjetivoAuditoria = servicio.ConsultarObjetivosAudSeleccionados(idPlanAuditoria)
        Me.gvObjetivos.DataSource = dsObjetivoAuditoria
        Me.gvObjetivos.DataBind()
    End Sub

    Protected Sub cargarDatosGeneralesPlanAuditoria(ByVal idPlanAuditoria As Integer)
        Dim servPlaneacionAud As IPlaneacionAuditoria
        servPlaneacionAud = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim servAudSGR As IAuditoriaSGR
        servAudSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsDatosPlan As Com.Alvozo.LogicaNegocio.DsPlanAuditoria
        dsDatosPlan = servPlaneacionAud.ConsultarDatosGeneralesPlanAuditoria(idPlanAuditoria)

        ' A null scope is shown as a single space instead of raising an error when the typed
        ' column is read.
        If Not dsDatosPlan.TblPlanAuditoria(0).IsalcanceNull Then
            Me.txtAlcanceAud.Text = dsDatosPlan.TblPlanAuditoria(0).alcance
        Else
            Me.txtAlcanceAud.Text = " "
        End If

    End Sub

    Protected Sub ConsultarPorcentajeCumplimientoControlesPorAreas(ByVal idPlanAuditoria As Integer)
        Dim servAudSGR As IAuditoriaSGR
        servAudSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAreasAuditoria As DsAreaAuditoria
        dsAreasAuditoria = servAudSGR.ConsultarPorcentajeCumplimientoNormasPorAreas(idPlanAuditoria)
        ' When the plan has no area rows, the grid is hidden rather than bound to an empty set.
        If Not dsAreasAuditoria.TblAreaAuditoria.Count = 0 Then
            Me.gvAreas.DataSource = dsAreasAuditoria
            Me.gvAreas.DataBind()
            Me.gvAreas.Visible = True
        Else
            Me.gvAreas.Visible = False
        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The ids come from the fields restored out of the labels, so the results page gets the
        ' same company and plan as this page.
        Response.Redirect("VerResultadosAuditoriaNormas.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria))
    End Sub

    Protected Sub lnkSiguiente_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lnkSiguiente.Click
        Response.Redirect("InformeAuditoriaCumplNormasParteB.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria))
    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReporte.Click
        ' Besides the two ids, it forwards the text of lblIdEstudio as IdEstudio.
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteInformeAuditoriaSGR.aspx?IdEmpresa=" & CStr(idEmpresa) & "&IdPlanAuditoria=" & CStr(idPlanAuditoria) & "&IdEstudio=" & Me.lblIdEstudio.Text)
    End Sub

End Class
