Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports System.Drawing
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos

Partial Public Class ConsultaMonitoreo
    Inherits BasePage

    ''' <summary>
    ''' Page fields are rebuilt on every request: Page_Load restores the ids from the hidden labels
    ''' and from ViewState, so event handlers that run after it can read them on postbacks.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEstudio As Integer
    Private idMonitoreo As Integer
    ''' <summary>
    ''' Set to True by CargarNombreEstudio when the loaded study is not marked as finished; nothing
    ''' else in this page reads or changes it.
    ''' </summary>
    Private actualizarEstado As Boolean

    Protected Sub MenuPestanas_MenuItemClick(sender As Object, e As MenuEventArgs) Handles MenuPestanas.MenuItemClick
        ' The menu item's Value holds the view index as text, so item "1" switches to the second
        ' view; a non-numeric Value makes Integer.Parse throw. Changing the index raises
        ' ActiveViewChanged, which updates the report button.
        mvMonitoreo.ActiveViewIndex = Integer.Parse(e.Item.Value)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' On the first request the ids come from the query string; postbacks rely on the copies
        ' kept in lblIdEmpresa and lblIdEstudio.
        If Not IsPostBack Then
            MenuPestanas.Visible = False
            lblDatosMonitoreo.Visible = False
            btnReporte.Enabled = False
            ' Request returns a string that is converted to Integer implicitly, so a non-numeric
            ' value throws. A missing IdEmpresa leaves idEmpresa at 0, and that 0 is still sent to
            ' the queries below.
            If Not IsNothing(Request("IdEmpresa")) Then idEmpresa = Request("IdEmpresa")
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = Request("IdEstudio")
                lblNoAccionTratamiento.Visible = False
                ' Runs before CargarNombreEstudio and before the labels are filled, so it depends
                ' on the fields set just above.
                ConsultarMonitoreo()

                CargarNombreEstudio(idEstudio)
            End If
            ' The labels keep their text in view state, which is how the ids survive postbacks.
            lblIdEmpresa.Text = idEmpresa
            lblIdEstudio.Text = idEstudio
        End If

        ' Runs on every request, including the first, so the fields always match the labels before
        ' any event handler runs.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If lblIdEstudio.Text <> "" Then
            idEstudio = CInt(lblIdEstudio.Text)
        End If

        ' idMonitoreo exists only after a grid row was chosen in gvMonitoreos_RowCommand; until
        ' then it stays 0.
        If ViewState("idMonitoreo") IsNot Nothing Then
            idMonitoreo = CInt(ViewState("idMonitoreo"))
        End If

    End Sub

    Private Sub ConsultarMonitoreo()

        Dim dao As New DaoMonitoreoRiesgos
        Dim ds As DataSet

        ' The constant 7 is also sent as TipoPlan in the report links, so the grid and the reports
        ' use the same plan value.
        ds = dao.UltimosMonitoreosPorEstudio(idEmpresa, idEstudio, 7)
        If ds.Tables(0).Rows.Count > 0 Then
            gvMonitoreos.DataSource = ds
            gvMonitoreos.DataBind()
            gvMonitoreos.Visible = True
            gvAccionesTratamiento.Visible = True
            lblSinMonitoreo.Visible = False
        Else
            MenuPestanas.Visible = False
            gvMonitoreos.Visible = False
            gvAccionesTratamiento.Visible = False
            lblSinMonitoreo.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Handles selecting a monitoring row. It stores the id for later postbacks, loads that
    ''' monitoring's improvement actions and its compliance by threat and area, and picks the view
    ''' to show. Whether the report button is enabled is decided at the end of this method.
    ''' </summary>
    Private Sub gvMonitoreos_RowCommand(sender As Object, e As GridViewCommandEventArgs) Handles gvMonitoreos.RowCommand
        Dim daoMonitoreo As New DaoMonitoreoRiesgos
        Dim daoCumplimiento As New DaoEvaluacionCumplimiento

        MenuPestanas.Visible = True
        lblNoAccionTratamiento.Visible = False
        ' CommandArgument carries the monitoring id bound in the row and is converted to Integer
        ' implicitly.
        idMonitoreo = e.CommandArgument
        ' Saved in ViewState so btnReporte_Click can send it on a later postback.
        ViewState("idMonitoreo") = idMonitoreo
        Dim ds As DataSet = daoMonitoreo.AccionMejoramientoPorMonitoreo(idEstudio, idMonitoreo, 7)
        If ds.Tables(0).Rows.Count > 0 Then
            ' If the actions exist, the first tab and the actions view are shown together, so the
            ' menu and the MultiView agree.
            MenuPestanas.Items(0).Selected = True
            mvMonitoreo.SetActiveView(vwAcciones)
            gvAccionesTratamiento.DataSource = ds
            gvAccionesTratamiento.DataBind()
            gvAccionesTratamiento.Visible = True
            Dim dsMonitoreo As DsMonitoreo = daoMonitoreo.ConsultarMonitoreoPorIdMonitoreo(idMonitoreo)
            Dim fecha As String
            ' "MMM" gives the month abbreviation of the current culture.
            fecha = Format(dsMonitoreo.TblMonitoreo(0).fechaMonitoreo, "dd MMM yyyy")
            ' Str puts a leading space before non-negative numbers, so id 12 is written as " 12"
            ' after the ": " separator.
            lblDatosMonitoreo.Text = CType(GetGlobalResourceObject("Idioma", "lblMonitoreo"), String) + ": " + Str(idMonitoreo) + " de " + fecha
            lblDatosMonitoreo.Visible = True
        Else
            ' With no actions, the page opens on the results view and shows a message in place of
            ' the empty grid.
            mvMonitoreo.SetActiveView(vwResultado)
            MenuPestanas.Items(1).Selected = True
            gvAccionesTratamiento.Visible = False
            lblNoAccionTratamiento.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblNoExisteAccionesMejoramiento"), String))
            lblNoAccionTratamiento.Visible = True
        End If

        ' Loaded in both branches, so the results view is filled even when there are no
        ' improvement actions.
        Dim dsCumplimiento As DataSet = daoCumplimiento.CumplimientoXAmenazaArea(idEmpresa, idEstudio, idMonitoreo, 0)
        gvListaAmenaza.DataSource = dsCumplimiento
        gvListaAmenaza.DataBind()

        ' Overrides whatever ActiveViewChanged set during SetActiveView. For example, 0 action
        ' rows and 3 threat rows gives 3, which enables the button.
        If (gvAccionesTratamiento.Rows.Count + gvListaAmenaza.Rows.Count) > 0 Then
            btnReporte.Enabled = True
        Else
            btnReporte.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Turns the numeric state code into localized text. Codes other than 1, 2 and 3 leave
    ''' lblDescripcionEstado with its bound value.
    ''' </summary>
    Protected Sub gvMonitoreos_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvMonitoreos.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then

            Dim estado As Label = e.Row.FindControl("lblEstado")


            Select Case estado.Text
                Case "1"
                    CType(e.Row.FindControl("lblDescripcionEstado"), Label).Text = CType(GetGlobalResourceObject("Idioma", "lblEnEstudio"), String)
                    Exit Select
                Case "2"
                    CType(e.Row.FindControl("lblDescripcionEstado"), Label).Text = CType(GetGlobalResourceObject("Idioma", "lblTerminado"), String)
                    Exit Select
                Case "3"
                    CType(e.Row.FindControl("lblDescripcionEstado"), Label).Text = CType(GetGlobalResourceObject("Idioma", "lblCerrado"), String)
                    Exit Select
            End Select

        End If
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Uses the ids that Page_Load restored, so the previous page reopens on the same company
        ' and study.
        Response.Redirect("MonitoreoDeRiesgos.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub btnReporte_Click(sender As Object, e As EventArgs) Handles btnReporte.Click
        ' View 0 links to the actions report without a monitoring id; view 1 adds idMonitoreo from
        ' ViewState. For any other index the button does nothing.
        Select Case mvMonitoreo.ActiveViewIndex
            Case 0
                Response.Redirect("../Reportes/Etapa7/ConsultaMonitoreoAnterior.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&TipoPlan=7")
            Case 1
                Response.Redirect("../Reportes/Etapa7/MonitoreoAnteriorAmenaza.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio & "&idMonitoreo=" & idMonitoreo & "&TipoPlan=7")
        End Select
    End Sub

    ''' <summary>
    ''' Reads the first row of the study returned by the service, so at least one row is expected
    ''' for the id passed in.
    ''' </summary>
    Private Sub CargarNombreEstudio(ByVal idEstudioActual As Integer)

        Dim servicio As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As DsEstudio

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = servicio.CargarEstudio(idEstudioActual)
        lblNombreEstudio.Text = dsEstudio.TblEstudio(0).nombreEstudio
        lblNombreEmpresa.Text = dsEstudio.TblEstudio(0).nombreEmpresa

        If Not dsEstudio.TblEstudio(0).terminado Then
            actualizarEstado = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the report button in line with the grid of the view being shown when the user switches
    ''' tabs: enabled only if that grid has rows.
    ''' </summary>
    Private Sub mvMonitoreo_ActiveViewChanged(sender As Object, e As EventArgs) Handles mvMonitoreo.ActiveViewChanged
        Select Case mvMonitoreo.ActiveViewIndex
            Case 0
                btnReporte.Enabled = gvAccionesTratamiento.Rows.Count > 0
                Exit Select
            Case 1
                btnReporte.Enabled = gvListaAmenaza.Rows.Count > 0
                Exit Select
        End Select
    End Sub


    ''' <summary>
    ''' Merges each row's percentage and description into one visible label per measure, then colors
    ''' cells 4 and 5 by the color names in the hidden labels. The cell indexes are positions, so
    ''' they depend on the column order in the grid markup.
    ''' </summary>
    Private Sub gvListaAmenaza_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaAmenaza.RowDataBound

        Select Case e.Row.RowType

            Case DataControlRowType.DataRow

                Dim lblColor As Label = DirectCast(e.Row.FindControl("lblColor"), Label)
                Dim lblColorRR As Label = DirectCast(e.Row.FindControl("lblColorRR"), Label)
                Dim lblPE As Label = DirectCast(e.Row.FindControl("lblPE"), Label)
                Dim lblRR As Label = DirectCast(e.Row.FindControl("lblRR"), Label)
                Dim lblPorcPE As Label = DirectCast(e.Row.FindControl("lblPorcPE"), Label)
                Dim lblDescPE As Label = DirectCast(e.Row.FindControl("lblDescPE"), Label)
                Dim lblPorcRR As Label = DirectCast(e.Row.FindControl("lblPorcRR"), Label)
                Dim lblDescRR As Label = DirectCast(e.Row.FindControl("lblDescRR"), Label)

                ' Builds the resource text, then for example "40 %", a line break, then the
                ' description; the Label writes "<br/>" as markup, so the description goes to a
                ' second line.
                lblPE.Text = CType(GetGlobalResourceObject("Idioma", "PE"), String) + " " + lblPorcPE.Text + " %<br/>" + lblDescPE.Text
                lblRR.Text = CType(GetGlobalResourceObject("Idioma", "RR"), String) + " " + lblPorcRR.Text + " %<br/>" + lblDescRR.Text
                ' The source labels are hidden after their text has been copied into the combined
                ' labels.
                lblPorcPE.Visible = False
                lblDescPE.Visible = False
                lblPorcRR.Visible = False
                lblDescRR.Visible = False

                'Se colorea la columna de panorama de exposición ya que es una columna especial
                Select Case lblColor.Text
                    Case "rojo"
                        ' White text on red keeps it readable; the lighter backgrounds use black
                        ' text.
                        e.Row.Cells(4).BackColor = System.Drawing.Color.Red
                        e.Row.Cells(4).ForeColor = System.Drawing.Color.White
                    Case "amarillo"
                        e.Row.Cells(4).BackColor = System.Drawing.Color.Yellow
                        e.Row.Cells(4).ForeColor = System.Drawing.Color.Black
                    Case "naranja"
                        e.Row.Cells(4).BackColor = System.Drawing.Color.Orange
                        e.Row.Cells(4).ForeColor = System.Drawing.Color.Black
                    Case "verde"
                        e.Row.Cells(4).BackColor = System.Drawing.Color.LightGreen
                        e.Row.Cells(4).ForeColor = System.Drawing.Color.Black
                    ' Any other color name, or an empty one, leaves the cell with the grid's
                    ' default colors.
                    Case Else
                End Select
                'Se colorea la columna de recuperación de riesgo
                Select Case lblColorRR.Text
                    Case "rojo"
                        e.Row.Cells(5).BackColor = System.Drawing.Color.Red
                        e.Row.Cells(5).ForeColor = System.Drawing.Color.White
                    Case "amarillo"
                        e.Row.Cells(5).BackColor = System.Drawing.Color.Yellow
                        e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
                    Case "naranja"
                        e.Row.Cells(5).BackColor = System.Drawing.Color.Orange
                        e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
                    Case "verde"
                        e.Row.Cells(5).BackColor = System.Drawing.Color.LightGreen
                        e.Row.Cells(5).ForeColor = System.Drawing.Color.Black
                    Case Else
                End Select
        End Select
    End Sub

End Class
