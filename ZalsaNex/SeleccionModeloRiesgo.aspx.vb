''' <summary>
''' Lets a user choose, for one company, which risk model is used for continuity planning, and
''' browse the categories of any listed model. On the first request Page_Load reads the company id
''' from the query string, loads the company name and its models, and copies the id into
''' lblIdEmpresa. On later requests the idEmpresa field is refilled from that label. The "Ver"
''' command stores the viewed model id in lblIdModRiesgo, and category paging reuses it. Saving
''' reads a plain posted radio group, sends the choice to the continuity service and rebinds the
''' model list, while the other buttons redirect with the company id.
''' </summary>
Public Class SeleccionModeloRiesgo
    Inherits BasePage

    Protected WithEvents lblIdEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblIdModRiesgo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRuta As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNomEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNombreEmpresa As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblPaso As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblRelacionAmenazaEvento As Global.System.Web.UI.WebControls.Label
    Protected WithEvents ucErroresLN As Global.ZalsaNex.UCErroresLogicaNegocio
    Protected WithEvents lblExito As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaModelos As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents lblDatosModelo As Global.System.Web.UI.WebControls.Label
    Protected WithEvents lblNoCategoria As Global.System.Web.UI.WebControls.Label
    Protected WithEvents gvListaCategorias As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnMantCategorias As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnSelCategorias As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnAceptar As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnVolver As Global.System.Web.UI.WebControls.Button

    ''' <summary>
    ''' Holds the company id for the current request only, because each request builds a new page
    ''' instance; event handlers can use it because Page_Load runs before them and sets it.
    ''' </summary>
    Private idEmpresa As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request so errors from an earlier postback do not linger;
        ' handlers make it visible again when they report something.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' Only the first request reads the query string; without IdEmpresa nothing is loaded,
            ' lblIdEmpresa stays empty and idEmpresa keeps its default of zero. A non-numeric
            ' value makes CInt throw.
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
                CargarModelosDeRiesgoPorEmpresa(CInt(Request("IdEmpresa")))
                lblIdEmpresa.Text = Request("IdEmpresa")
                idEmpresa = CInt(lblIdEmpresa.Text)
            End If
        End If
        ' On postbacks the id is recovered from the label's text, which the page carries between
        ' requests, so later handlers see the right company.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

    End Sub
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        servEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                                    Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa),  _
                                    Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsEmpresa As Com.Alvozo.LogicaNegocio.DsEmpresa

        dsEmpresa = servEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads row 0 of the returned table, so the service must return at least one row for the
        ' id; an empty table makes this index throw.
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa

    End Sub

    Protected Sub CargarModelosDeRiesgoPorEmpresa(ByVal idEmpresa As Integer)
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        Dim dsModRiesgo As Com.Alvozo.LogicaNegocio.DsModRiesgo

        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                                    Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), _
                                    Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        dsModRiesgo = servicio.ConsultarModRiesgos(idEmpresa)

        ' With no models the grid is neither bound nor made visible.
        If dsModRiesgo.TblModRiesgo.Count > 0 Then
            For Each fila As Com.Alvozo.LogicaNegocio.DsModRiesgo.TblModRiesgoRow In dsModRiesgo.TblModRiesgo
                ' The null check must come first because seleccionBcp is nullable, and AndAlso
                ' skips reading it when it is null. A model saved with seleccionBcp True gets
                ' seleccionado "checked" in the bound data.
                If Not fila.IsseleccionBcpNull AndAlso fila.seleccionBcp Then
                    fila.seleccionado = "checked"
                End If
            Next

            gvListaModelos.DataSource = dsModRiesgo
            gvListaModelos.DataBind()
            gvListaModelos.Visible = True
        End If


    End Sub

    Protected Sub gvListaModelos_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) _
            Handles gvListaModelos.RowCommand
        Try
            ' Only the "Ver" command is handled, and its CommandArgument is taken as the model id.
            If e.CommandName = "Ver" Then

                Dim idFilaSeleccionada As Integer

                idFilaSeleccionada = CInt(e.CommandArgument)

                ' Kept in a label so gvListaCategorias_PageIndexChanging can query the same
                ' model's categories on later postbacks.
                lblIdModRiesgo.Text = idFilaSeleccionada

                Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
                Dim dsCategoriaRiesgo As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo

                servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                                    Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), _
                                    Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

                ' Uses idEmpresa as restored by Page_Load for this postback.
                dsCategoriaRiesgo = servicio.ConsultarCategoriasPorModeloRiesgo(idFilaSeleccionada, idEmpresa)
                If dsCategoriaRiesgo.TblCategoriaRiesgo.Count > 0 Then
                    gvListaCategorias.DataSource = dsCategoriaRiesgo
                    gvListaCategorias.DataBind()
                    gvListaCategorias.Visible = True
                    lblNoCategoria.Visible = False
                Else
                    ' When the model has no categories, a resource message takes the grid's place.
                    lblNoCategoria.Text = String.Format(GetGlobalResourceObject("Idioma", "lblModeloSinCategorias"))
                    lblNoCategoria.Visible = True
                    gvListaCategorias.Visible = False
                End If

                'Cargar datos del modelo seleccionado

                Dim dsModeloRiesgoCargado As Com.Alvozo.LogicaNegocio.DsModRiesgo

                dsModeloRiesgoCargado = servicio.CargarModeloRiesgoPorIdModelo(idFilaSeleccionada)
                If dsModeloRiesgoCargado.TblModRiesgo.Count > 0 Then
                    ' Builds text such as "<resource text>: 7-<modality name>" from the first
                    ' returned row; with no rows the label is left unchanged.
                    lblDatosModelo.Text = String.Format(GetGlobalResourceObject("Idioma", "lblModeloRiesgo")) + ": " + dsModeloRiesgoCargado.TblModRiesgo(0).idModRiesgo.ToString + "-" + dsModeloRiesgoCargado.TblModRiesgo(0).nombreModalidad
                    lblDatosModelo.Visible = True
                End If


            End If
        Catch ex As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ' Only business-logic exceptions are caught here; any other exception propagates out
            ' of the handler.
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try

    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim seleccion As String
        ' The value of the posted radio group is the chosen model id. When nothing is checked the
        ' form value is Nothing, which VB treats as equal to "", so the check below covers both
        ' cases.
        seleccion = Request.Form("rbtSeleccionModelo")

        Try


            ' The error is built and loaded into the error control before it is thrown; the catch
            ' then only shows the control and exits, so nothing is saved without a selection.
            If seleccion = "" Then
                Dim error1 As New Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
                Dim ErrorNuevo As New Com.Alvozo.LogicaNegocio.ErrorLogicaNegocio
                ErrorNuevo.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "rfvSeleccionModelo"))
                error1.agregarError(ErrorNuevo)

                ucErroresLN.llenarErrores(error1)

                Throw error1
            End If
        Catch ex As Exception
            ucErroresLN.Visible = True
            Exit Sub
        End Try

        Dim dsModRiesgo As New Com.Alvozo.LogicaNegocio.DsModRiesgo

        ' A single new row carries only the chosen model, the company and the selection flag to
        ' the service.
        dsModRiesgo.TblModRiesgo.AddTblModRiesgoRow(dsModRiesgo.TblModRiesgo.NewTblModRiesgoRow())

        ' Always true at this point, since an empty selection already left the method.
        If seleccion <> "" Then
            dsModRiesgo.TblModRiesgo(0).idModRiesgo = CInt(seleccion)
            dsModRiesgo.TblModRiesgo(0).idEmpresa = CInt(lblIdEmpresa.Text)
            dsModRiesgo.TblModRiesgo(0).seleccionBcp = True
        End If

        Dim ServicioBCP As Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio
        ServicioBCP = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
            Com.Alvozo.LogicaNegocio.LocalizadorServicios.PlanContinuidadNegocio), Com.Alvozo.LogicaNegocio.BCP.IPlanContinuidadNegocio)

        Try
            ' If saving fails, the errors are shown and the method exits before the list is
            ' reloaded.
            ServicioBCP.GuardarSeleccionModeloRiesgoParaBCP(dsModRiesgo)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
        Catch excepcion As Com.Alvozo.LogicaNegocio.ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(excepcion)
            Exit Sub
        End Try
        ' Reloading marks the newly saved model as checked. The category grid and model label are
        ' hidden because they describe a model viewed earlier.
        CargarModelosDeRiesgoPorEmpresa(CInt(lblIdEmpresa.Text))
        gvListaCategorias.Visible = False
        lblDatosModelo.Visible = False
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa is zero if the page was first opened without IdEmpresa.
        Response.Redirect("MantenimientoBCP.aspx" & "?IdEmpresa=" & idEmpresa)

    End Sub

    Protected Sub gvListaCategorias_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) _
            Handles gvListaCategorias.PageIndexChanging
        Dim servicio As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        Dim dsCategoriaRiesgo As Com.Alvozo.LogicaNegocio.DsCategoriaRiesgo

        servicio = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
                                    Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), _
                                    Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)

        ' The grid keeps no data source between requests, so the categories are queried again. The
        ' page index must be set before DataBind so the new page is the one rendered.
        dsCategoriaRiesgo = servicio.ConsultarCategoriasPorModeloRiesgo(CInt(lblIdModRiesgo.Text), idEmpresa)

        gvListaCategorias.PageIndex = e.NewPageIndex
        gvListaCategorias.DataSource = dsCategoriaRiesgo
        gvListaCategorias.DataBind()

    End Sub

    Protected Sub btnSelCategorias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelCategorias.Click
        ' Passes the company id restored by Page_Load.
        Response.Redirect("SeleccionarCategoriasPropiasParaBCP.aspx" & "?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnMantCategorias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMantCategorias.Click
        ' Same pattern as the other redirects, carrying idEmpresa to the category editor.
        Response.Redirect("EditarCategoriaBcp.aspx" & "?IdEmpresa=" & idEmpresa)
    End Sub

End Class
