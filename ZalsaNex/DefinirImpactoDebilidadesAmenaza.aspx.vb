Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls
Imports System.Web

Public Class DefinirImpactoDebilidadesAmenaza
    Inherits BasePage

    ''' <summary>
    ''' Page fields hold values for a single request only; idEmpresa, idEstudio and tipoPlan are
    ''' restored on every postback from the hidden label texts at the end of Page_Load, and
    ''' idEstudioAmenaza is restored from lblIdEstudioAmenaza when saving.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idEstudioAmenaza As Integer
    Private idPlanMejoramientoGeneral As Integer
    Private idPlanMejoramientoAmenaza As Integer
    Private tipoPlan As Integer
    ''' <summary>
    ''' Only obtenerNombreEmpresaAndEstudio sets this to True, when the study is not finished, and
    ''' that happens on the first load only, so on postbacks it keeps its default False.
    ''' </summary>
    Private actualizarEstado As Boolean

#Region "Eventos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Query values are assigned to Integer fields by implicit conversion, so a non-numeric
            ' value throws here.
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
            End If

            If Not IsNothing(Request("TipoPlan")) Then
                tipoPlan = Request("TipoPlan")
            End If

            If Not IsNothing(Request.Params("IdEstudio")) Then
                idEstudio = Request("IdEstudio")

                ' This must run before ConsultarAmenazas because it sets actualizarEstado and
                ' lblIdMonitoreo, which the threat query and later the aspect queries depend on.
                obtenerNombreEmpresaAndEstudio(idEstudio)

                tipoPlan = Request("TipoPlan")
                ' The plan id passes through the label text, which keeps it in view state, and is
                ' then converted back to Integer for the threat query.
                lblIdPlanMejoramientoGeneral.Text = ConsultarIdentificadorPlanMejoramientoGeneral(idEstudio, tipoPlan)
                idPlanMejoramientoGeneral = lblIdPlanMejoramientoGeneral.Text
                ConsultarAmenazas(idPlanMejoramientoGeneral, idEstudio)
            End If

            ' Copying the ids into labels lets later postbacks recover them, because the fields
            ' themselves are lost between requests.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
            lblTipoPlan.Text = tipoPlan

        End If

        ' This block runs on every request, including postbacks; an empty label leaves the field
        ' at 0.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        If lblTipoPlan.Text <> "" Then
            tipoPlan = CInt(lblTipoPlan.Text)
        End If
    End Sub

    ''' <summary>
    ''' Permite obtener el nombre del estudio y el nombre de la empresa para el estudio
    ''' </summary>
    ''' <param name="idEstudio">identificador del estudio para el cual se va a consultar la información</param>
    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Integer)
        ' Row 0 of TblEstudio is read directly, so CargarEstudio must return at least one row. The
        ' monitoring id stored in lblIdMonitoreo is reused by the aspect query and by every saved
        ' row.
        Dim dsDatosEstudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsDatosEstudio = servicio.CargarEstudio(idEstudio)
        lblNombreEstudio.Text = dsDatosEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsDatosEstudio.TblEstudio(0).nombreEmpresa
        lblIdMonitoreo.Text = dsDatosEstudio.TblEstudio(0).idMonitoreoActual
        ' The flag is only ever raised here and never lowered, so a finished study leaves it
        ' False.
        If dsDatosEstudio.TblEstudio(0).terminado = False Then
            actualizarEstado = True
        End If
    End Sub

    ''' <summary>
    ''' No return type is declared, so the id text comes back as Object. The label is written here
    ''' as well, and row 0 of the plan table must exist.
    ''' </summary>
    Protected Function ConsultarIdentificadorPlanMejoramientoGeneral(ByVal idEstudio As Integer, ByVal tipoPlan As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim dsDatosPlan As DsPlanMejoramientoGeneral = servicio.ConsultarExistenciaPlanMejoramientoGeneralParaMonitoreo(idEstudio, tipoPlan)

        lblIdPlanMejoramientoGeneral.Text = dsDatosPlan.TblPlanMejoramientoGeneral(0).idPlanMejoramientoGeneral


        Return lblIdPlanMejoramientoGeneral.Text
    End Function

    Private Sub ConsultarAmenazas(ByVal idPlanMejoramientoGeneral As Integer, ByVal idEstudio As Integer)

        Dim dsDatosAmenazas As DsEstudioAmenaza
        Dim datosSesion As Sesion
        Dim servicio As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        datosSesion = Me.Session(WebCambios.DATOS_SESION)
        ' The net effect is that profile 6 always queries with False, while any other profile
        ' keeps the value left by obtenerNombreEmpresaAndEstudio. For example, an unfinished study
        ' gives True for profile 3 and False for profile 6.
        If datosSesion.IdPerfil <> 6 Then
            If actualizarEstado = True Then
                actualizarEstado = True
            Else
                actualizarEstado = False
            End If
        Else
            actualizarEstado = False
        End If
        Try
            dsDatosAmenazas = servicio.ConsultarAmenazasQueRequierenDefinicionImpacto(idPlanMejoramientoGeneral, idEstudio, actualizarEstado)
            ' With no threats returned, the grid is left unbound and a success message is shown
            ' instead.
            If dsDatosAmenazas.TblEstudioAmenaza.Count > 0 Then

                gvListaAmenazas.DataSource = dsDatosAmenazas
                ' Column index 8 requires the grid to define at least nine columns; the asterisk
                ' resource is appended to the header text.
                gvListaAmenazas.Columns(8).HeaderText = GetGlobalResourceObject("Idioma", "lblAspectosImpactados") & GetGlobalResourceObject("Idioma", "lblAsterisco")
                gvListaAmenazas.DataBind()
            Else
                lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblAmenazasConPEapropiada"))
                lblExito.Visible = True
            End If
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim servicio As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Dim dsDatosFactores As DsFactorImpactadoEstudioAmenaza
        Try
            ' CommandArgument carries the threat-study id. It is copied into lblIdEstudioAmenaza
            ' so that btnGuardar_Click can read it on a later postback. Binding gvListaAspectos
            ' raises RowDataBound for each row.
            If e.CommandName = "VERASPECTOS" Then
                idEstudioAmenaza = e.CommandArgument
                lblIdEstudioAmenaza.Text = idEstudioAmenaza
                dsDatosFactores = servicio.ConsultarAspectosImpactadosPorAmenaza(idEstudioAmenaza, idEmpresa, lblIdMonitoreo.Text)
                gvListaAspectos.DataSource = dsDatosFactores
                gvListaAspectos.DataBind()
                gvListaAspectos.Visible = True
                btnGuardar.Visible = True
                lblExito.Visible = False
                Dim lblIdAmenaza As Label
                Dim lblDescripcionAmenaza As Label
                ' The clicked LinkButton's NamingContainer is its grid row, which gives access to
                ' that row's labels. The header then reads as the threat resource text, then ": ",
                ' the id, "-" and the description, for example "…: 12-Flood".
                Dim lnkVerAspectos As LinkButton = e.CommandSource
                Dim gr As GridViewRow = lnkVerAspectos.NamingContainer
                lblIdAmenaza = gr.FindControl("lblIdAmenaza")
                lblDescripcionAmenaza = gr.FindControl("lblDescripcionAmenaza")
                lblDatosAmenaza.Text = GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & lblIdAmenaza.Text & "-" & lblDescripcionAmenaza.Text
                lblDatosAmenaza.Visible = True
            End If

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub gvListaAspectos_RowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs) Handles gvListaAspectos.RowDataBound

        ' ConsultarImpacto is called once per data row, so a grid with ten aspects makes ten
        ' identical service calls.
        Dim servicio As IConfiguracionElementoSGR = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim lblIdImpactoEmpresa As Label = e.Row.FindControl("lblIdImpactoEmpresa")
            ' The NamingContainer of a cell is the row itself, so this lookup searches the same
            ' row as e.Row.
            Dim gr As GridViewRow = e.Row.Cells(4).NamingContainer
            Dim drpImpacto As DropDownList = gr.FindControl("drpImpacto")
            Dim dsDatosImpacto As DsImpacto


            idEmpresa = lblIdEmpresa.Text
            dsDatosImpacto = servicio.ConsultarImpacto(idEmpresa)
            drpImpacto.DataSource = dsDatosImpacto
            drpImpacto.DataValueField = dsDatosImpacto.TblImpacto.idImpactoEmpresaColumn.ColumnName
            drpImpacto.DataTextField = dsDatosImpacto.TblImpacto.textoColumn.ColumnName

            drpImpacto.DataBind()
            ' An empty item is added after binding, so a row with no saved impact shows a blank
            ' choice; saving a checked row with that blank choice is rejected.
            WebCambios.adicionaVacioADropDown(drpImpacto)
            If lblIdImpactoEmpresa.Text <> "" Then
                ' If the stored impact id is not among the options, the exception is swallowed and
                ' the list keeps its default selection.
                Try
                    drpImpacto.SelectedValue = lblIdImpactoEmpresa.Text
                Catch ex As Exception
                End Try
            End If
            Dim chkFactor As CheckBox = e.Row.FindControl("chkFactor")
            Dim lblIdFactorImpactadoEstudioAmenaza As Label = e.Row.FindControl("lblIdFactorImpactadoEstudioAmenaza")
            ' "0" means the aspect has no saved record; any other id shows the aspect as selected.
            If lblIdFactorImpactadoEstudioAmenaza.Text <> "0" Then
                chkFactor.Checked = True
            End If


        End If

    End Sub

    ''' <summary>
    ''' One dataset row is built for each grid row that is checked or already has a saved record. A
    ''' saved row that is now unchecked is still sent, with seleccionado False and impact 0. The
    ''' counter i tracks dataset rows separately from grid rows: if only grid rows 1 and 3 qualify,
    ''' they become dataset rows 0 and 1.
    ''' </summary>
    Protected Sub btnGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGuardar.Click

        Dim chkFactor As CheckBox
        Dim drpImpacto As DropDownList
        Dim dsDatosFactores As New DsFactorImpactadoEstudioAmenaza
        Dim i As Integer = 0

        idEstudioAmenaza = lblIdEstudioAmenaza.Text

        For Each fila As GridViewRow In gvListaAspectos.Rows
            Dim idFactor, idImpacto As Integer
            If fila.RowType = DataControlRowType.DataRow Then

                chkFactor = fila.FindControl("chkFactor")
                Dim lblIdFactorImpactadoEstudioAmenaza As Label = fila.FindControl("lblIdFactorImpactadoEstudioAmenaza")
                drpImpacto = fila.FindControl("drpImpacto")
                Dim txtComentarios As TextBox = fila.FindControl("txtComentarios")

                If chkFactor.Checked Or lblIdFactorImpactadoEstudioAmenaza.Text <> "0" Then
                    ' A blank row is appended first, and its fields are then filled through index
                    ' i.
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza.AddTblFactorImpactadoEstudioAmenazaRow(dsDatosFactores.TblFactorImpactadoEstudioAmenaza.NewTblFactorImpactadoEstudioAmenazaRow)
                    Try
                        If chkFactor.Checked Then
                            If drpImpacto.SelectedValue <> "" Then
                                idImpacto = drpImpacto.SelectedValue
                            Else

                                ' A checked aspect with no impact selected builds a business
                                ' error, loads it into the error control and throws. The catch
                                ' below shows it and leaves the method, so nothing is saved, not
                                ' even the rows already built.
                                Dim el As New ExceptionLogicaNegocio
                                Dim er As New ErrorLogicaNegocio
                                er.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblImpactoObligatorio"))
                                el.agregarError(er)
                                ucErroresLN.llenarErrores(el)
                                Throw el
                            End If
                        End If
                    Catch ex As Exception
                        ucErroresLN.Visible = True
                        Exit Sub
                    End Try

                    If lblIdFactorImpactadoEstudioAmenaza.Text <> "0" Then
                        dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).idFactorImpactadoEstudioAmenaza = lblIdFactorImpactadoEstudioAmenaza.Text
                    Else
                        dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).idFactorImpactadoEstudioAmenaza = 0
                    End If

                    ' The factor id is read from the text of the first cell, so that column must
                    ' render a numeric value.
                    idFactor = CInt(fila.Cells(0).Text)
                    If Not chkFactor.Checked Then
                        idImpacto = 0
                    End If
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).idEstudioAmenaza = idEstudioAmenaza
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).idFactorI = idFactor
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).idImpactoEmpresa = idImpacto
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).comentario = txtComentarios.Text
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).seleccionado = chkFactor.Checked
                    dsDatosFactores.TblFactorImpactadoEstudioAmenaza(i).idMonitoreo = lblIdMonitoreo.Text
                    i = i + 1
                End If
            End If
        Next

        Dim servicio As ISistemaGestionRiesgosEtapaSiete = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaSiete)
        Try
            ' All rows are sent in a single call.
            servicio.GuardarAspectosImpactadosPorAmenaza(dsDatosFactores)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnGuardar.Visible = False
            btnVolver.Visible = True
            ' The aspects are reloaded after saving so that newly created records show their ids
            ' and checked state through RowDataBound.
            Dim dsFactorImpactadoEstudioAmenaza1 As DsFactorImpactadoEstudioAmenaza = servicio.ConsultarAspectosImpactadosPorAmenaza(idEstudioAmenaza, idEmpresa, lblIdMonitoreo.Text)
            gvListaAspectos.DataSource = dsFactorImpactadoEstudioAmenaza1
            gvListaAspectos.DataBind()
            gvListaAspectos.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            ' After a failed save the save button stays visible so the user can retry.
            btnGuardar.Visible = True
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' The three ids restored from the labels in Page_Load are passed back to the plan page.
        Response.Redirect("PlanMitigacionRiesgos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=" & tipoPlan)

    End Sub

#End Region
End Class
