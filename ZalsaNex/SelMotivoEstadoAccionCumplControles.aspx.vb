Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Web.UI
Imports System.Web.UI.WebControls

''' <summary>
''' Lists the status reasons stored for one treatment action, lets the user tick which ones apply,
''' and hands off to an edit page to add or change a reason. Page_Load reads the company, action and
''' state ids from the query string on the first request only, and copies them into labels. Every
''' request, including postbacks, restores the fields from those labels. The grid, delete, add and
''' return handlers all build their calls and redirect URLs from these restored fields. On return,
''' the ticked reasons are checked, then saved, then the action state is saved, in that order,
''' before the page moves to the state selection page.
''' </summary>
Public Class SelMotivoEstadoAccionCumplControles
    Inherits BasePage

    ''' <summary>
    ''' Treatment action whose reasons are listed and saved; restored from lblIdAccionTratamiento on
    ''' each request, because a new page instance starts it at 0.
    ''' </summary>
    Dim idAccionTratamiento As Integer
    ''' <summary>
    ''' Declared but never read or written in this class.
    ''' </summary>
    Dim idEstudio As Integer
    ''' <summary>
    ''' State id taken from the query string, passed on to the edit page and saved against the
    ''' action when the user returns.
    ''' </summary>
    Dim idEstadoAccion As Integer
    ''' <summary>
    ''' Company id used to load the company name and the current audit, and forwarded in every
    ''' redirect.
    ''' </summary>
    Dim idEmpresa As Integer
    ''' <summary>
    ''' Current audit plan id, filled only when IdEmpresa is present, and passed on when the user
    ''' returns to the state selection page.
    ''' </summary>
    Dim idPlanAuditoria As Integer

    'FECHA 7000.04
    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Carga de la pagina.                                                                        |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA:  Sender As Object, E As System.EventArgs                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Ninguna                                                                                        |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    Protected Sub Page_Load(ByVal sender As Object, ByVal E As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request so an error list shown after an earlier postback
        ' does not linger; the catch blocks make it visible again when needed.
        ucErroresLN.Visible = False

            ' Data is loaded and the grid is bound only on the first request. If the grid were
            ' rebound on a postback, RowDataBound would reset the checkboxes to the stored
            ' selection before GuardarSeleccion reads what the user ticked.
            If (Not IsPostBack) Then
                If (Not (IsNothing(Request("IdEmpresa")))) Then
                    ' The query string value is a string that is converted implicitly to Integer;
                    ' a non-numeric value fails the conversion, and nothing here catches it.
                    idEmpresa = Request("IdEmpresa")
                    CargarNombreEmpresa(idEmpresa)
                'FECHA 7000.07 
                    idPlanAuditoria = consultarAuditoriaActual(idEmpresa)
                    lblIdPlanAuditoria.Text = idPlanAuditoria
                'FIN FECHA 7000.07
                End If
                ' The grid is bound only through CargarAccionTratamiento, so without
                ' IdAccionTratamiento the grid stays empty and GuardarSeleccion will always raise
                ' its "select at least one" error.
                If (Not (IsNothing(Request("IdAccionTratamiento")))) Then
                    idAccionTratamiento = Request("IdAccionTratamiento")
                    CargarAccionTratamiento(idAccionTratamiento)
                End If

                ' The state id is only stored here; it is not used to load anything on this page.
                If (Not (IsNothing(Request("IdEstadoAccion")))) Then
                    idEstadoAccion = Request("IdEstadoAccion")
                End If

                ' Parameters that were missing leave their field at 0, so the label holds "0"
                ' rather than "". The later non-empty checks then restore 0. For example, a URL
                ' without IdEstadoAccion gives lblIdEstadoAccion "0", and on a postback
                ' idEstadoAccion becomes 0.
                lblIdEmpresa.Text = idEmpresa
                lblIdAccionTratamiento.Text = idAccionTratamiento
                lblIdEstadoAccion.Text = idEstadoAccion
            End If

            ' Runs on every request, postbacks included, because the fields are not kept between
            ' requests; only the label texts carry the ids from one request to the next.
            If lblIdEmpresa.Text <> "" Then
                idEmpresa = lblIdEmpresa.Text
            End If
            If lblIdAccionTratamiento.Text <> "" Then
                ' Uses an explicit CInt, while the neighbouring lines rely on implicit conversion;
                ' both turn the label text into an Integer.
                idAccionTratamiento = CInt(lblIdAccionTratamiento.Text)
            End If
            If lblIdEstadoAccion.Text <> "" Then
                idEstadoAccion = lblIdEstadoAccion.Text
            End If
            If lblIdPlanAuditoria.Text <> "" Then
                idPlanAuditoria = lblIdPlanAuditoria.Text
            End If
    End Sub

    'FECHA 7000.04
    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Carga el nombre de la empresa.                                                                        |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: Idempresa                                         |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Nombre empresa                                                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        ' The service is obtained through LocalizadorServicios each time rather than held in a
        ' field.
        Dim LogicaConfEmpresa As IConfiguracionEmpresa
        LogicaConfEmpresa = LocalizadorServicios.ObtenerServicio( _
                        LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa = LogicaConfEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row of tblEmpresa is read; if the lookup returns no rows, indexing row 0
        ' throws.
        lblNombreEmpresa.Text = empresa.tblEmpresa(0).nombreEmpresa
    End Sub

    'FECHA 7000.07

    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Consulta el id de la auditoria actual para la empresa.                                            |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: Idempresa                                         |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Id del plan de auditoria                                                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)
        ' The function declares no return type, so it returns Object; the label text it returns is
        ' converted to Integer by the caller.
        Dim LogicaEtapaEjecucion As IPlaneacionAuditoria
        LogicaEtapaEjecucion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim auditoriaActual As DsPlanAuditoria

        ' The second argument is passed as the literal 1 and is sent to the service unchanged.
        auditoriaActual = LogicaEtapaEjecucion.CargarAuditoriaActual(idEmpresa, _
                                                            1)

        ' When no current audit exists, the label is left as it was, and that existing text is
        ' what the function returns.
        If auditoriaActual.TblPlanAuditoria.Count > 0 Then
            ' If several plans come back, only the first row's id is used.
            lblIdPlanAuditoria.Text = auditoriaActual.TblPlanAuditoria(0).idPlanAuditoria
        End If
        Return lblIdPlanAuditoria.Text
    End Function


    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Carga la informacion de las AT en la auditoria actual.                                               |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: ID AT                                        |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Ninguna                                                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    'FECHA 7000.04
    Private Sub CargarAccionTratamiento(ByVal idAccionTratamiento As Integer)
        Dim tblAccionTratamiento As DsAccionTratamiento
        Dim idPlanMejoramientoAmenaza As Integer
        Dim LogicaEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        ' The action is looked up through the stage-four risk management service, the same service
        ' used for the reasons, deletion and saving.
        LogicaEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        tblAccionTratamiento = _
            LogicaEtapaCuatro.ConsultarAccionTratamientoEnEjecutarSeguimientoPorIdAccionTratamiento(idAccionTratamiento)

        ' The reasons grid is bound before the action row is read. An action with no rows still
        ' gets its grid bound, and the exception comes afterwards, when row 0 is indexed.
        CargarMotivosEstadoAccion(idAccionTratamiento)
        idPlanMejoramientoAmenaza = tblAccionTratamiento.TblAccionTratamiento(0).idPlanMejoramientoAmenaza
        ' Builds the caption from the resource text, the action id and the action's description.
        ' For id 15, the result is the resource text followed by " 15: " and the description.
        ' String.Format with one argument just returns the resource string, unless that string
        ' contains format placeholders.
        lblAccionTratamiento.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAccionMejoramiento")) + " " + CStr(idAccionTratamiento) + ": " + tblAccionTratamiento.TblAccionTratamiento(0).descripcionAccion
      
    End Sub
    'FECHA 7000.04
    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Carga los motivos de estado del AT y las selecciones previas.                                              |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: Id AT                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Ninguna                                                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    'FECHA 7000.05
    Private Sub CargarMotivosEstadoAccion(ByVal idAccionTratamiento As Integer)
        Dim dsMotivos As DsMotivoEstadoRecomendacion
        Dim LogicaEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        LogicaEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)

        ' The returned dataset is expected to carry a selection flag per reason, which
        ' RowDataBound reads through the lblSeleccionado template field.
        dsMotivos = LogicaEtapaCuatro.ConsultarMotivosPorIdAccionTratamiento(idAccionTratamiento)

        ' An empty first table hides the grid and shows the "does not exist" message instead.
        ' Nothing is bound in that case, so gvListaMotivos.Rows stays empty on later postbacks.
        If dsMotivos.Tables(0).Rows.Count <= 0 Then
            gvListaMotivos.Visible = False
            lblNoMotivos.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
            lblNoMotivos.Visible = True
        Else
            ' Binding raises RowDataBound once per row, which is where earlier selections are
            ' ticked.
            gvListaMotivos.DataSource = dsMotivos
            gvListaMotivos.DataBind()
            gvListaMotivos.Visible = True
            lblNoMotivos.Visible = False

        End If
    End Sub


    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Realiza la seleccion previa de los motivos en el grid.                                            |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: sender, e                                        |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Ninguna                                                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    Protected Sub gvListaMotivos_RowDataBound(ByVal sender As Object,
                                              ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaMotivos.RowDataBound


        ' Header, footer and pager rows have no checkbox, so only data rows are handled.
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chkSeleccionado As CheckBox = DirectCast(e.Row.FindControl("chkMotivo"), CheckBox)
            Dim lblSeleccionado As Label = DirectCast(e.Row.FindControl("lblSeleccionado"), Label)

            ' The stored flag arrives as label text; only text equal to Boolean.TrueString
            ' ("True") ticks the box. Any other value leaves the checkbox as the markup defines
            ' it.
            If lblSeleccionado.Text = Boolean.TrueString Then
                chkSeleccionado.Checked = True
            End If

        End If
    End Sub

    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Permite editar y eliminar un motivo del grid.                                            |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: sender, e                                        |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Ninguna                                                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    Protected Sub gvListaMotivos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaMotivos.RowCommand
        Dim idMotivoEstadoRecomendacion As Integer
        Dim LogicaEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro

        Try
            If e.CommandName = "EDITAR" Then
                ' CommandArgument is converted implicitly to Integer; the grid markup must put the
                ' reason id there for both EDITAR and ELIMINAR.
                idMotivoEstadoRecomendacion = e.CommandArgument

                ' The edit page receives the reason id, company and state, but not the action id.
                Response.Redirect("EditarMotivoEstadoAccionCumplControles.aspx?idMotivoEstadoRecomendacion=" + CStr(idMotivoEstadoRecomendacion) + _
                                  "&IdEmpresa=" +
                               CStr(idEmpresa) + "&IdEstadoAccion=" +
                               CStr(idEstadoAccion))
            ElseIf e.CommandName = "ELIMINAR" Then
                ' Deletion goes straight to the service with no confirmation step on this page.
                idMotivoEstadoRecomendacion = e.CommandArgument
                LogicaEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
                LogicaEtapaCuatro.EliminarMotivoEstadoRecomendacion(idMotivoEstadoRecomendacion)
                ' Redirecting back to this page with a fresh query string causes a first-request
                ' load, so the grid is rebound from stored data without the deleted reason.
                ' IdPlanAuditoria is not passed because Page_Load recomputes it from IdEmpresa.
                Response.Redirect("SelMotivoEstadoAccionCumplControles.aspx?IdAccionTratamiento=" +
                                  CStr(idAccionTratamiento) + _
    "&IdEmpresa=" +
                               CStr(idEmpresa) + "&IdEstadoAccion=" +
                               CStr(idEstadoAccion))
            End If

        Catch excepcionLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLN)
        End Try
    End Sub
 
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' Unlike EDITAR, this sends the action id and no reason id. Because it runs on a postback,
        ' the ids come from the labels that Page_Load restored.
        Response.Redirect("EditarMotivoEstadoAccionCumplControles.aspx?IdAccionTratamiento=" + CStr(idAccionTratamiento) + "&IdEmpresa=" +
                               CStr(idEmpresa) + "&IdEstadoAccion=" +
                               CStr(idEstadoAccion))
    End Sub

    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Permite volver a la pagina de etapa de ejecucion y seleccionar con que estado se cerro la auditoria.                                          |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: sender, e                                        |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  Ninguna                                                                                       |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' The service lookup sits outside the Try, so a failure to obtain it is not shown in
        ' ucErroresLN.
        Dim LogicaEtapaCuatro As ISistemaGestionRiesgosEtapaCuatro
        LogicaEtapaCuatro = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCuatro)
        ' The new empty dataset is replaced at once by the one GuardarSeleccion builds.
        Dim dsMotivos As New DsMotivoEstadoRecomendacion
        Try
            ' Validation runs first. If no reason is ticked, GuardarSeleccion throws before
            ' anything is saved, so neither the selections nor the state are stored, and the user
            ' stays on the page with the error shown.
            dsMotivos = GuardarSeleccion()
            ' Stores the ticked or unticked flag for every listed reason, not only for the ticked
            ' ones.
            LogicaEtapaCuatro.GuardarSeleccionMotivos(dsMotivos)


            ' The state is saved only after the selections are saved. If idEstadoAccion was
            ' missing from the original URL, 0 is saved.
            LogicaEtapaCuatro.GuardarEstadoAccionTratamiento(idAccionTratamiento, idEstadoAccion)


            ' Moves on to the state selection page with the action, company and audit plan ids
            ' restored from the labels.
            Response.Redirect("SeleccionarEstadoAccionMejCumplControles.aspx?IdAccionTratamiento=" + CStr(idAccionTratamiento) +
                               "&IdEmpresa=" +
                               CStr(idEmpresa) +
                               "&IdPlanAuditoria=" + CStr(idPlanAuditoria))

        Catch excepcionLN As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcionLN)
        End Try
    End Sub

    '+---------------------------------------------------------------------------------------------------------+
    '| DESCRIPCION: Permite guardar las selecciones hechas en el grid de motivos.                                            |
    '|                                                                                               |
    '+---------------------------------------------------------------------------------------------------------+
    '| ENTRADA: N/A                                         |
    '+---------------------------------------------------------------------------------------------------------+
    '| SALIDA:  dataset |
    '+---------------------------------------------------------------------------------------------------------+
    '| HISTORIA DE MODIFICACIONES                                                                              |
    '| FECHA             AUTOR                               RAZON                                             |
    '+---------------------------------------------------------------------------------------------------------+
    '| 02/Jun/2011                                           Creacion                                          |
    '+---------------------------------------------------------------------------------------------------------+
    Private Function GuardarSeleccion() As DsMotivoEstadoRecomendacion
        ' Builds a fresh dataset from the grid's current rows; the grid must not have been rebound
        ' on this postback, or the user's ticks would be lost.
        Dim chkSeleccionado As CheckBox
        Dim DsMotivoEstadoRecomen As New DsMotivoEstadoRecomendacion
        ' Created up front but thrown only when no reason is ticked.
        Dim LNErrores As New ExceptionLogicaNegocio
        ' index follows the position of the row just added. Rows are appended one by one to an
        ' empty table, so index always points at that new row.
        Dim index As Integer = 0
        ' contador counts ticked rows and is used only for the "at least one" check.
        Dim contador As Integer = 0
        ' Rows come from view state on a postback, so these are the rows bound on the first
        ' request, in the same order.
        For Each row As GridViewRow In gvListaMotivos.Rows
            If row.RowType = DataControlRowType.DataRow Then
                chkSeleccionado = DirectCast(row.FindControl("chkMotivo"), CheckBox)

                ' A new row is appended first and then filled through the typed indexer, so the
                ' columns are set after the row is already in the table.
                DsMotivoEstadoRecomen.TbMotivoEstadoRecomendacion.AddTbMotivoEstadoRecomendacionRow(DsMotivoEstadoRecomen.TbMotivoEstadoRecomendacion.NewTbMotivoEstadoRecomendacionRow())
                ' The reason id is read from the text of the grid's second cell and converted to
                ' the column type; the grid's column order must keep the id at position 1.
                DsMotivoEstadoRecomen.TbMotivoEstadoRecomendacion(index).idMotivoEstadoRecomendacion = row.Cells(1).Text
                DsMotivoEstadoRecomen.TbMotivoEstadoRecomendacion(index).idAccionTratamiento = idAccionTratamiento
                ' The flag is stored for every row. For example, a grid of three reasons with the
                ' first and third ticked gives rows flagged True, False, True, and contador ends
                ' at 2.
                DsMotivoEstadoRecomen.TbMotivoEstadoRecomendacion(index).seleccionado = chkSeleccionado.Checked
                index += 1

                If chkSeleccionado.Checked Then
                    contador += 1
                End If
            End If
        Next
        ' No ticked row raises a business-logic error with a localized message. An empty grid also
        ' lands here, because contador stays 0, so returning is impossible until at least one
        ' reason exists and is ticked.
        If contador = 0 Then
            Dim e As ErrorLogicaNegocio
            e = New ErrorLogicaNegocio()
            e.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblSeleccionMotivoObligatorio"))
            LNErrores.agregarError(e)
            ' The caller's catch block shows this error in ucErroresLN, and its save and redirect
            ' steps are skipped.
            Throw LNErrores
        End If
        Return DsMotivoEstadoRecomen
    End Function

End Class
