' Shows one study's threats with a cost-effectiveness analysis of their controls, and lists a
' threat's controls when the user picks it. On the first request, Page_Load reads the company and
' study ids from the query string and stores them in hidden labels. It then loads the study and
' company names, binds the threat grid and asks the service to recalculate control effectiveness
' for each threat. On every request the ids are read back from those labels into the fields, so
' the redirect buttons and the row command can use them.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio


Partial Class CostoEfectividadDeControles
    Inherits BasePage

    ''' <summary>
    ''' These fields are reset on every request and hold values only after Page_Load restores them
    ''' from the labels; until then they stay 0.
    ''' </summary>
    Dim idEmpresa As Int32
    Dim idEstudio As Int32

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        ' Only the first request reads the query string; postbacks depend on the label text that
        ' survives in view state.
        If Not Page.IsPostBack Then
            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = CInt(Request("IdEmpresa"))
                Me.lblIdEmpresa.Text = idEmpresa
            End If

            ' Names and threats load only when IdEstudio is present; without it the grids stay
            ' empty.
            If Not IsNothing(Request("IdEstudio")) Then
                idEstudio = CInt(Request("IdEstudio"))
                Me.lblIdEstudio.Text = idEstudio

                obtenerNombreEmpresaAndEstudio(idEstudio)
                cargarAmenazas(idEstudio)
            End If
        End If

        ' This runs on every request, including postbacks, so the click handlers below see the ids
        ' saved on the first load.
        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If
        If Me.lblIdEstudio.Text <> "" Then
            idEstudio = CInt(Me.lblIdEstudio.Text)
        End If

    End Sub


    Protected Sub obtenerNombreEmpresaAndEstudio(ByVal idEstudio As Int32)

        Dim ds As DsEstudio
        Dim sisService As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = sisService.CargarEstudio(idEstudio)

        ' Reads the first row only, so the service must return the study at index 0.
        Me.lblNombreEstudio.Text = ds.TblEstudio.Item(0).nombreEstudio
        Me.lblNombreEmpresa.Text = ds.TblEstudio.Item(0).nombreEmpresa

    End Sub

    Protected Sub cargarAmenazas(ByVal idEstudio As Int32)

        Dim ds As DsEstudioAmenaza
        Dim sisService As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)
        ds = sisService.ConsultarAmenazasParaRealizarAnalisiCostoEfectividad(idEstudio)

        gvListaAmenazas.DataSource = ds
        gvListaAmenazas.DataBind()

        ' Runs after the grid is bound and makes one service call per threat row; an empty dataset
        ' makes no calls.
        calcularEfectividadControlesPorAmenaza(ds)

    End Sub

    Protected Sub calcularEfectividadControlesPorAmenaza(ByVal listadoAmenazas As DsEstudioAmenaza)
        Dim sisService As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        For Each lEstudioAmenaza As DsEstudioAmenaza.TblEstudioAmenazaRow In listadoAmenazas.TblEstudioAmenaza

            Dim idEstAmenaza As Integer = lEstudioAmenaza.idEstudioAmenaza
            sisService.CalcularEfectividadDeControlesPorAmenaza(idEstAmenaza)

        Next

    End Sub

    Protected Sub gvListaAmenazas_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaAmenazas.RowCommand
        Dim sisService As ISistemaGestionRiesgosEtapaCinco = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaCinco)

        Try
            If e.CommandName = "VERCONTROLES" Then

                Dim idEstudioAmenaza As Integer

                ' CommandArgument is an Object and is converted implicitly to Integer here; it
                ' carries the threat's study-threat id set in the grid markup.
                idEstudioAmenaza = e.CommandArgument
                lblIdEstudioAmenaza.Text = idEstudioAmenaza


                Dim dsAmenazaControl As DsEstudioAmenazaControl
                dsAmenazaControl = sisService.ConsultarControlesParaAnalisisCostoEfectividad(idEstudioAmenaza)


                ' Only the first control row's total cost decides the case: if it is 0, the
                ' no-analysis label replaces the controls grid.
                If dsAmenazaControl.TblEstudioAmenazaControl.Item(0).costoTotalControl = 0 Then
                    lblNoAnalisis.Visible = True
                    Me.gvListaControles.Visible = False
                Else

                    gvListaControles.DataSource = dsAmenazaControl
                    gvListaControles.DataBind()
                    gvListaControles.Visible = True
                    lblNoAnalisis.Visible = False

                End If

                Dim amenaza As Label
                Dim lblIdAmenaza As Label
                ' The clicked LinkButton's naming container is its grid row, which is where the
                ' threat's id and description labels are found.
                Dim lnk As LinkButton = CType(e.CommandSource, LinkButton)
                Dim fila As GridViewRow = CType(lnk.NamingContainer, GridViewRow)
                lblIdAmenaza = CType(fila.FindControl("lblIdAmenaza"), Label)
                amenaza = CType(fila.FindControl("lblDescripcionAmenaza"), Label)

                ' The heading is built from the "lblAmenaza" resource text. For an id label of "7"
                ' and a description of "Flood", it reads "<resource text>: 7-Flood".
                lblDatos.Text = Me.GetGlobalResourceObject("Idioma", "lblAmenaza") & ": " & lblIdAmenaza.Text & "-" & amenaza.Text
                lblDatos.Visible = True

            End If

        Catch excepLogNeg As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepLogNeg)
        End Try
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click

        ' With idEmpresa 3 and idEstudio 12, this goes to
        ' "...Etapa5.aspx?IdEmpresa=3&IdEstudio=12".
        Response.Redirect("DefinirEspecificacionesControlesEtapa5.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)

    End Sub

    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/Etapa5/ReporteCostoEfectividadControles.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub lnkFactorCosto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkFactorCosto.Click
        Response.Redirect("CalcularFactorCostoDelControl.aspx?IdEmpresa=" & idEmpresa & "&IdEstudio=" & idEstudio)
    End Sub

    Protected Sub gvListaAmenazas_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaAmenazas.RowDataBound

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim color As Label = CType(e.Row.FindControl("lblColor"), Label)
            ' The hidden lblColor text sets the colours of the sixth cell (index 5); any other
            ' value leaves the cell's default style.
            Select Case color.Text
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

            End Select
        End If

    End Sub
End Class
