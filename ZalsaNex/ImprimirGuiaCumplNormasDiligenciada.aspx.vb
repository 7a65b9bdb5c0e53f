Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Lets a user choose which offices or areas of an audit plan appear in the printed, filled-in
''' standards compliance guide, then generates that report and redirects to it. On the first
''' request, Page_Load reads the company and plan ids from the query string and loads the company
''' name and the grid. Module fields are rebuilt on every request, so the ids and the select-all
''' state are kept in labels and copied back in Page_Load before any event handler runs. Checkbox
''' choices on the current grid page are saved through the AuditoriaSGR service before paging and
''' before the report is generated, so choices on other pages survive in stored data.
''' </summary>
Public Class ImprimirGuiaCumplNormasDiligenciada
    Inherits BasePage


    ' Declaraciones Módulo
    Dim idEmpresa As Int32
    ''' <summary>
    ''' Restored from lblIdPlanAuditoria on every request; stays 0 when the label is empty.
    ''' </summary>
    Dim idPlanAuditoria As Int32
    ''' <summary>
    ''' Mirrors lblSeleccionTodo; the header RowDataBound step reads it to re-check the header box
    ''' after a rebind.
    ''' </summary>
    Dim seleccionTodo As Boolean

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Ocultar  el control de errores
        ucErroresLN.Visible = False

        ' Query string parameters are read only on the first request; postbacks rely on the labels
        ' filled below.
        If IsPostBack = False Then
            ' Guardar parámetros
            If Not IsNothing(Request.Item("IdEmpresa")) Then
                ' Implicit string-to-integer conversion; a non-numeric value throws here.
                idEmpresa = Request.Item("IdEmpresa")
                CargarNombreEmpresa(idEmpresa)
            End If
            If Not IsNothing(Request.Item("IdPlanAuditoria")) Then
                idPlanAuditoria = Request.Item("IdPlanAuditoria")
                ConsultarAreasOficinas(idPlanAuditoria)
            End If

            ' Stores the raw query text, so the label stays empty when IdEmpresa is absent and the
            ' restore step below is then skipped.
            lblIdEmpresa.Text = Request.Item("IdEmpresa")
            ' Stores the converted field, so a missing IdPlanAuditoria is kept as "0" rather than
            ' empty.
            lblIdPlanAuditoria.Text = idPlanAuditoria


        End If
        'Obtener valor del label que almacena el Id Empresa
        If Not lblIdEmpresa.Text = "" Then
            ' Runs on postbacks too, so handlers such as btnGenerarGuia_Click and btnVolver_Click
            ' see the ids from the first request.
            idEmpresa = lblIdEmpresa.Text
        End If

        'Obtener valor del label que almacena el Id Plan de auditoría
        If Not lblIdPlanAuditoria.Text = "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If

        'Obtener valor de la seleccionn todo
        If Not lblSeleccionTodo.Text = "" Then
            ' The label holds "True" or "False" as written by chkSeleccion_CheckedChanged.
            seleccionTodo = CBool(lblSeleccionTodo.Text)
        End If

    End Sub
    ' ****************************************************************************************************************************************************************************
    '                                       SECCION DE MÉTODOS
    ' ****************************************************************************************************************************************************************************

    ''' <summary>
    ''' Este método Carga el nombre de la empresa al hacer el llamado
    ''' al método CargarEmpresa del servicio de configuración de empresa,
    ''' se ejecuta en la primera carga del formulario
    ''' </summary>
    ''' <perfil>Funcionario</perfil>
    ''' <fechaCreacion>15/06/2012</fechaCreacion>
    Private Sub CargarNombreEmpresa(ByVal idEmpresaConsulta As Integer)
        Dim icEmpresa As IConfiguracionEmpresa = _
          LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = icEmpresa.CargarEmpresa(idEmpresaConsulta)
        ' Takes the first returned row, so an empty company table throws here.
        lblNombreEmpresa.Text = empresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub
    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)
        Dim imGuias As IAuditoriaSGR = _
       LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)

        Dim dsAreasOficinas As DsOficinaAuditoria
        dsAreasOficinas = imGuias.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, 1)
        ' With no rows, both the grid and the generate button are hidden, so no report can be
        ' requested.
        If dsAreasOficinas.TblOficinaAuditoria.Count <> 0 Then
            gvAreasYOficinas.DataSource = dsAreasOficinas
            gvAreasYOficinas.DataBind()
            gvAreasYOficinas.Visible = True
        Else
            gvAreasYOficinas.Visible = False
            btnGenerarGuia.Visible = False
        End If
    End Sub
    ' ****************************************************************************************************************************************************************************
    '                                       SECCION DE GRILLA
    ' ****************************************************************************************************************************************************************************
    Protected Sub gvLAreasYOficinas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound
        ' Data rows whose hidden lblCreadaPorUsuario reads "False" get columns 2 and 3 blanked.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblCreadaPorUsuario As Label = e.Row.FindControl("lblCreadaPorUsuario")
            If lblCreadaPorUsuario.Text = "False" Then
                e.Row.Cells.Item(2).Text = " "
                e.Row.Cells.Item(3).Text = " "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Select-all handler, wired only from markup. It writes the same flag for every data row on
    ''' the current grid page, saves those flags and rebinds so each row checkbox shows the stored
    ''' value.
    ''' </summary>
    Protected Sub chkSeleccion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        'Declaraciones
        Dim imGuias As IAuditoriaSGR
        Dim ds As New DsOficinaAuditoria
        Dim checkBoxSeleccion As CheckBox = sender
        Dim i As Int32 = 0

        If checkBoxSeleccion.Checked Then
            ' Assigning the Boolean stores its text, "True", which Page_Load converts back on the
            ' next request.
            lblSeleccionTodo.Text = checkBoxSeleccion.Checked
            seleccionTodo = CBool(lblSeleccionTodo.Text)
            For Each row As GridViewRow In gvAreasYOficinas.Rows
                If row.RowType = DataControlRowType.DataRow Then
                    Dim lblidOficinaAuditoria As Label = row.FindControl("lblIdOficinaAuditoria")

                    ' The dataset starts empty and one row is added per data row, so i always
                    ' points at the row just added; three grid rows fill indexes 0, 1 and 2.
                    ds.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(ds.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
                    ds.TblOficinaAuditoria(i).idOficinaAuditoria = CInt(lblidOficinaAuditoria.Text)
                    ds.TblOficinaAuditoria(i).seleccionImprimir = True

                    i = i + 1
                End If
            Next
        Else
            lblSeleccionTodo.Text = checkBoxSeleccion.Checked
            seleccionTodo = CBool(lblSeleccionTodo.Text)
            For Each row As GridViewRow In gvAreasYOficinas.Rows
                If row.RowType = DataControlRowType.DataRow Then
                    Dim lblidOficinaAuditoria As Label = row.FindControl("lblIdOficinaAuditoria")

                    ds.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(ds.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
                    ds.TblOficinaAuditoria(i).idOficinaAuditoria = CInt(lblidOficinaAuditoria.Text)
                    ds.TblOficinaAuditoria(i).seleccionImprimir = False

                    i = i + 1
                End If
            Next
        End If

        imGuias = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try

            imGuias.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ds)
            ' Rebinding from the service makes the row checkboxes reflect the flags just stored,
            ' through gvAreasYOficinasU_RowDataBound.
            ConsultarAreasOficinas(idPlanAuditoria)
        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    ''' <summary>
    ''' Selections must be stored before the report is generated, because the report call receives
    ''' only the plan id.
    ''' </summary>
    Protected Sub btnGenerarGuia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGenerarGuia.Click
        Dim imGuias As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        'Actualizar si imprimira
        GuardarSeleccionImprimir()

        'generar el reporte
        imGuias.GenerarReporteGuiasCumplNormasDiligenciada(idPlanAuditoria)
        'Redirigir a la pagina del reporte
        Response.Redirect("../Reportes/AuditoriaSGR/ReporteGuiaDiligenciadaCumplNormasSGR.aspx?IdEmpresa=" + CType(idEmpresa, String) + "&IdPlanAuditoria=" + lblIdPlanAuditoria.Text)
    End Sub

    Private Sub GuardarSeleccionImprimir()
        Dim imGuias As IAuditoriaSGR
        'crear dataset con todos los check donde se seleccionar cuales secciones se imprimen
        Dim ds As New DsOficinaAuditoria
        Dim checkBoxSeleccion As CheckBox
        Dim i As Int32 = 0
        Dim lblidOficinaAuditoria As Label

        ' Only rows of the visible page exist here; other pages were saved when the user left them
        ' through gvAreasYOficinas_PageIndexChanging.
        For Each row As GridViewRow In gvAreasYOficinas.Rows
            If row.RowType = DataControlRowType.DataRow Then
                checkBoxSeleccion = row.FindControl("chkSeleccion")
                lblidOficinaAuditoria = row.FindControl("lblIdOficinaAuditoria")

                ds.TblOficinaAuditoria.AddTblOficinaAuditoriaRow(ds.TblOficinaAuditoria.NewTblOficinaAuditoriaRow())
                ds.TblOficinaAuditoria(i).idOficinaAuditoria = CInt(lblidOficinaAuditoria.Text)
                ' Each row's stored flag is overwritten with the current checkbox state, checked
                ' or not.
                ds.TblOficinaAuditoria(i).seleccionImprimir = checkBoxSeleccion.Checked
                i = i + 1
            End If
        Next
        'Actualizar si imprimira
        imGuias = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Try
            imGuias.ActualizarSeleccionImprimirDeOficinaAudiotiraParaCumplimientoNormas(ds)
        Catch ex As ExceptionLogicaNegocio

        End Try
    End Sub

    ''' <summary>
    ''' Saves the leaving page's checkboxes first; otherwise they would be lost when the grid
    ''' rebinds with stored data.
    ''' </summary>
    Protected Sub gvAreasYOficinas_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvAreasYOficinas.PageIndexChanging
        'Actualizar si imprimira
        GuardarSeleccionImprimir()
        'recargar grilla
        Dim imAuditoria As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.AuditoriaSGR)
        Dim dsAreasOficinas As DsOficinaAuditoria
        dsAreasOficinas = imAuditoria.ConsultarAreasOficinasParaAuditoriaCumplNormas(idPlanAuditoria, 1)

        ' PageIndex is set before DataBind so the bind renders the requested page.
        Me.gvAreasYOficinas.PageIndex = e.NewPageIndex
        Me.gvAreasYOficinas.DataSource = dsAreasOficinas
        Me.gvAreasYOficinas.DataBind()
    End Sub

    ''' <summary>
    ''' Runs alongside gvLAreasYOficinas_RowDataBound on the same event; this one restores checkbox
    ''' states from bound data.
    ''' </summary>
    Protected Sub gvAreasYOficinasU_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinas.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkSeleccion As CheckBox = e.Row.FindControl("chkSeleccion")

            Dim lblSeleccionImprimir As Label
            lblSeleccionImprimir = e.Row.FindControl("lblSeleccionImprimir")

            ' Only sets checked; unchecked is the checkbox default for a freshly bound row.
            If lblSeleccionImprimir.Text = "True" Then
                chkSeleccion.Checked = True
            End If

        ElseIf e.Row.RowType = DataControlRowType.Header Then
            Dim chkSeleccionTodo As CheckBox
            chkSeleccionTodo = e.Row.FindControl("chkTodo")

            ' Relies on seleccionTodo having been restored from lblSeleccionTodo in Page_Load or
            ' set by the select-all handler before the rebind.
            If seleccionTodo = True Then
                chkSeleccionTodo.Checked = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns to the guide menu, passing both ids from the restored fields.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        'Redirigir a página de identificación de oficina
        Response.Redirect("MenuPrincipalGuiaCumpNormaSGR.aspx?IdEmpresa=" + CType(idEmpresa, String) + "&IdPlanAuditoria=" + CType(idPlanAuditoria, String))
    End Sub
End Class
