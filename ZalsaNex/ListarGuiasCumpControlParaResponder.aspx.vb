Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.AuditoriaSGR
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos




Partial Public Class ListarGuiasCumpControlParaResponder
    Inherits BasePage

    ''' <summary>
    ''' En este evento se carga el formulario de listado; en primer lugar, se solicicta
    ''' el identificador del estudio objeto de auditoria y con este se accede a 
    ''' los diferentes controles que hacen parte de la norma ISO 27001. Estos controles
    ''' son presentados en el gridView para ser respondidos por el usuario
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The error control is hidden on every load, so errors from an earlier postback disappear.
        ' It is shown again only by the RowCommand handler.
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If
            If Not IsNothing(Request("IdPlanAuditoria")) Then
                ' The study and the list are loaded only when IdPlanAuditoria is present. Without
                ' it, the page shows no names and no grid.
                idPlanAuditoria = Request("IdPlanAuditoria")
                'Se obtiene la empresa y el estudio objeto de auditoria
                idEstudio = ConsultarDatosEstudioAuditado(idPlanAuditoria)
                'se consulta el estudio en el repositorio del servicio Web
                ObtenerNombresDeEstudioYEmpresa(idEstudio)
                'se realiza la consulta de areas y/o oficinas
                ConsultarAreasOficinas(idPlanAuditoria)
            End If
            'Capturar los identificadores en los controles para su posterior recuperación en las operaciones de consulta
            'o almacenamiento
            lblIdEmpresa.Text = Request("IdEmpresa")
            ' The labels keep the ids across postbacks through view state. They are read again
            ' further down on every load, so removing them would leave the ids at 0 after a
            ' postback.
            lblIdPlanAuditoria.Text = Request("IdPlanAuditoria")
            
        End If
        'Realizar el proceso correspondiente para almacenamiento o consulta de la auditoria
        If lblIdEmpresa.Text <> "" Then
            ' Page fields start at zero on every request, so the ids are copied back from the
            ' hidden labels here, after the first-load block. RowCommand and btnVolver_Click run
            ' after Load and rely on these values; if both labels are empty, 0 is sent in their
            ' query strings.
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If
    End Sub

    Private idEmpresa As Integer
    Private idPlanAuditoria As Integer
    'La variable que contendrá el identificador del estudio objeto de auditoría
    Private idEstudio As Integer

    ''' <summary>
    ''' Con el identificador del estudio perteneciente al Plan de auditoría se accede
    ''' a la información contenida en el determinado plan para obtener el identificador del estudio
    ''' objeto de auditoria
    ''' </summary>
    ''' <param name="idPlanAuditoria">Identificador del Plan de auditoría</param>
    ''' <returns>Identificador del estudio objeto de auditoría</returns>
    Private Function ConsultarDatosEstudioAuditado(ByVal idPlanAuditoria) As Integer
        'Manipular el servicio web auditoríaSGR
        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio( _
                                                          LocalizadorServicios.AuditoriaSGR)
        'se realiza la consulta al servicio web
        Dim datosPlanAuditoria As DsEstudioAuditoria = _
                        auditoriaSGR.ConsultarSeleccionEstudioParaVerificarCumplimientoControles( _
                                                                        CInt(idPlanAuditoria))

        'Se realiza la extracción del estudio de auditoria
        Dim registroPlanAuditoria As DsEstudioAuditoria.TblEstudioAuditoriaRow
        ' Only the first row is used. An empty result raises an exception here instead of
        ' returning 0, and Page_Load does not catch it.
        registroPlanAuditoria = datosPlanAuditoria.TblEstudioAuditoria(0)
        Return registroPlanAuditoria.idEstudio
    End Function

    Private Sub ObtenerNombresDeEstudioYEmpresa(ByVal idEstudio As Integer)
        Dim sgr As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = sgr.CargarEstudio(idEstudio)

        ' Both names come from the first row of the loaded study.
        lblNombreEstudio.Text = dsEstudio.TblEstudio.Item(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio.Item(0).nombreEmpresa
    End Sub


    ''' <summary>
    ''' Este método se encarga de realizar la consulta de las àreas/oficinas que hacen parte
    ''' de un plan de auditoria y que corresponden al estudio objeto de dicha auditoría
    ''' </summary>
    ''' <param name="idPlanAuditoria">Identificador del plan de auditoria</param>
    Private Sub ConsultarAreasOficinas(ByVal idPlanAuditoria As Integer)
        'Manipular el servicio web auditoríaSGR
        Dim auditoriaSGR As IAuditoriaSGR = LocalizadorServicios.ObtenerServicio( _
                                                          LocalizadorServicios.AuditoriaSGR)
        'se realiza la consulta al servicio web
        Dim datosAreasOficinasAuditoria As DsEstudioOficina = _
                        auditoriaSGR.ConsultarAreasOficinasParaAuditoriaCumplControl(
                                                                        idPlanAuditoria)
        Dim numeroOficinas As Integer
        If datosAreasOficinasAuditoria.TblEstudioOficina.Count <> 0 Then
            ' With a DataSet and no DataMember, the grid binds to the first table in the set.
            gvAreasYOficinasMonitoreo.DataSource = datosAreasOficinasAuditoria
            gvAreasYOficinasMonitoreo.DataBind()
            gvAreasYOficinasMonitoreo.Visible = True
            'Setear el número de areas/oficinas que deben ser monitoreados
            numeroOficinas = datosAreasOficinasAuditoria.TblEstudioOficina.Count
            'Establecer el número de áreas/oficinas que ya han sido monitoreadas
            'y mantener actualizada dicha cifra
            Dim numeroOficinasMonitoreadas As Integer = 0
            'Este es un objeto que se utilizará para acceder a los controles whebControl dentro de la grilla
            Dim lblSi As Label
            For Each fila As GridViewRow In gvAreasYOficinasMonitoreo.Rows
                If fila.RowType = DataControlRowType.DataRow Then
                    'Con cada fila se accede al controlWebControl "lblSi" y si su contenido
                    'es verdadero indica que se ha realizado su monitoreo
                    lblSi = CType(fila.FindControl("lblSi"), Label)
                    If lblSi.Text = "True" Then
                        numeroOficinasMonitoreadas += 1
                    End If
                End If
            Next
        Else
            ' When the plan has no areas or offices, the grid is hidden rather than shown empty.
            gvAreasYOficinasMonitoreo.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' En este evento calculado se establece, primero, el valor que corresponde a las filas de la grilla que 
    ''' se van a manipular; la primera fila en la que se encuentra la cabecera se excluye del tratamiento 
    ''' establecido. Si el tipo de fila es 'DataRow' se debe acceder al CheckBox asociado a la columna Monitoreada;
    ''' al activarse este se inserta el nombre del área/oficina (celda 1) y del usuario que realizó el monitoreo (celda 2)
    ''' </summary>
    Protected Sub gvAreasYOficinasMonitoreo_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvAreasYOficinasMonitoreo.RowDataBound
        ' Only data rows contain lblSi, lblRespondida and lblCreadaPorUsuario. On header or footer
        ' rows FindControl would return Nothing.
        If e.Row.RowType = DataControlRowType.DataRow Then
            'tomar el valor de los controles labeles lblSi y lblNo
            Dim lblSi As Label = CType(e.Row.FindControl("lblSi"), Label)
            Dim lblRespondida As Label = CType(e.Row.FindControl("lblRespondida"), Label)
            ' Boolean.ToString gives "True", so this matches only when the bound value was a true
            ' Boolean. The comparison is case-sensitive.
            If lblSi.Text = True.ToString Then
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblSi"))
            Else
                lblRespondida.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNo"))
            End If
            'tomar el valor del control labels lblCreadaPorUsuario
            Dim lblCreadaPorUsuario As Label = CType(e.Row.FindControl("lblCreadaPorUsuario"), Label)
            ' Cells(2) and Cells(3) are column positions, so reordering the grid columns in the
            ' markup changes which cells are blanked for rows not created by a user.
            If lblCreadaPorUsuario.Text = False.ToString Then
                e.Row.Cells(2).Text = " "
                e.Row.Cells(3).Text = " "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Establece el redireccionamiento a la página para ingresar el monitoreo a una determinada área/oficina
    ''' asignada al plan de auditoria.
    ''' </summary>
    Protected Sub gvAreasYOficinasMonitoreo_RowCommand(ByVal sender As Object, _
                                                ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) _
                                                    Handles gvAreasYOficinasMonitoreo.RowCommand
        Try
            If e.CommandName = "RESPONDER" Then
                'Se identifica el monitoreo seleccionado
                Dim idEstudioOficina As Integer = CInt(e.CommandArgument)
                ' idPlanAuditoria is the value restored from lblIdPlanAuditoria in Page_Load.
                ' Response.Redirect ends the request with its own exception, which the
                ' ExceptionLogicaNegocio handler below does not catch.
                Response.Redirect("ResponderGuiaCumplControlesSGR.aspx?IdEstudioOficinaAuditoria=" + idEstudioOficina.ToString + "&IdPlanAuditoria=" + idPlanAuditoria.ToString)
            End If
        Catch exLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(exLN)
        End Try
    End Sub

    ''' <summary>
    ''' Este método se encarga de redireccionar al menú principal de verificación, en
    ''' el cual se seleccionará el reporte para responder.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("MenuPrincipalVerificacionSGR.aspx?IdEmpresa=" + idEmpresa.ToString + _
                          "&IdPlanAuditoria=" + idPlanAuditoria.ToString)
    End Sub


End Class
