' Lets a user give integer weights to a company's risk categories for one requirement and save
' them. On the first request it reads IdEmpresa and IdRequerimientoBcp from the request. It then
' loads the company name, the category grid and the requirement caption, and copies both ids into
' labels. Every later load re-reads the ids from those labels into fields. The accept button
' validates and sums the grid values and saves them only when they total 100. The back button
' returns to the requirement editor with both ids.
Imports Com.Alvozo.Comunes

Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class AsignarPesosDeCategoriasARequerimiento
    Inherits BasePage

    ''' <summary>
    ''' Re-filled on every load from lblIdEmpresa and left at 0 when that label is empty;
    ''' btnVolver_Click reads it.
    ''' </summary>
    Private idEmpresa As Integer
    Private idRequerimientoBcp As Integer

    ''' <summary>
    ''' The error control is hidden first on every request, so errors appear only on the postback
    ''' that raised them. A non-numeric id in the request makes CType throw.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request.Params("IdEmpresa")) Then
                CargarNombreEmpresa(CType(Request("IdEmpresa"), Integer))
                ConsultarCategorias(CType(Request("IdEmpresa"), Integer))
                lblIdEmpresa.Text = Request("IdEmpresa")
            End If

            If Not IsNothing(Request.Params("IdRequerimientoBcp")) Then
                CargarRequerimiento(CType(Request.Params("IdRequerimientoBcp"), Integer))
                lblIdRequerimientoBcp.Text = Request.Params("IdRequerimientoBcp")
            End If

        End If

        ' Fields are not kept between requests, so on a postback the ids come only from the label
        ' texts set on the first load.
        If lblIdRequerimientoBcp.Text <> "" Then
            idRequerimientoBcp = CType(lblIdRequerimientoBcp.Text, Integer)
        End If

        If lblIdEmpresa.Text <> "" Then
            idEmpresa = CType(lblIdEmpresa.Text, Integer)
        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresaNegocio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresaNegocio.CargarEmpresa(IdEmpresa)
        ' Uses the first row only; a result with no rows would throw here.
        lblNombreEmpresa.Text = ds.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Sub CargarRequerimiento(ByVal idRequerimientoBcp As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim ds As DsRequerimientoBcp = planContinuidadNegocio.ConsultarRequerimientoAVerificarPorId(idRequerimientoBcp)

        ' The caption is the localized label, then the id and description joined by a dash, for
        ' example ": 7-Backup" after the label text.
        lblDatos.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblRequerimiento"), String)) + ": " + ds.TblRequerimientoBcp(0).idRequerimientoBcp.ToString + "-" + ds.TblRequerimientoBcp(0).descripcionRequerimiento
        lblDatos.Visible = True
    End Sub

    Protected Sub ConsultarCategorias(ByVal idEmpresa As Integer)
        Dim planContinuidadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Dim ds As DsCategoriaBcp

        ds = planContinuidadNegocio.ConsultarCategoriasDeRiesgoSeleccionadasParaBcp(idEmpresa)

        gvCategorias.DataSource = ds
        gvCategorias.DataBind()
        gvCategorias.Visible = True
    End Sub

    ''' <summary>
    ''' Builds one weight row per grid data row, stopping at the first invalid value, then saves
    ''' only if the weights total 100.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        Dim cont As Integer
        Dim txtValor As TextBox
        Dim lblIdCategoriaBcp As Label
        Dim lblIdCategoriaRiesgo As Label
        Dim dsRequerimientoCategoria As DsRequerimientoCategoria
        Dim planContinuidadNegocio As IPlanContinuidadNegocio
        Dim total As Integer = 0
        Dim result As Integer

        dsRequerimientoCategoria = New DsRequerimientoCategoria()

        For Each gvr As GridViewRow In gvCategorias.Rows
            If gvr.RowType = DataControlRowType.DataRow Then
                txtValor = CType(gvr.FindControl("txtValor"), TextBox)
                lblIdCategoriaBcp = CType(gvr.FindControl("lblIdCategoriaBcp"), Label)
                lblIdCategoriaRiesgo = CType(gvr.FindControl("lblIdCategoriaRiesgo"), Label)

                Try
                    ' An empty box fills the error control and throws, so the catch below ends the
                    ' handler and nothing is saved.
                    If txtValor.Text = "" Then
                        Dim exceptionLN As New ExceptionLogicaNegocio
                        Dim errorLN As New ErrorLogicaNegocio
                        errorLN.Descripcion = String.Format(CType(GetGlobalResourceObject("Idioma", "lblValorObligatorio"), String))
                        exceptionLN.agregarError(errorLN)
                        ucErroresLN.llenarErrores(exceptionLN)
                        Throw exceptionLN
                    End If

                    ' Any text that parses as Integer is accepted, negatives included, because
                    ' only the sum is checked later.
                    If Integer.TryParse(txtValor.Text, result) Then
                        total += Convert.ToInt32(txtValor.Text)
                    Else
                        Dim exceptionLN As New ExceptionLogicaNegocio
                        Dim errorLN As New ErrorLogicaNegocio
                        errorLN.Descripcion = String.Format(CType(GetGlobalResourceObject("Idioma", "lblValorEntero"), String))
                        exceptionLN.agregarError(errorLN)
                        ucErroresLN.llenarErrores(exceptionLN)
                        Throw exceptionLN
                    End If
                Catch ex As Exception
                    ucErroresLN.Visible = True
                    Exit Sub
                End Try

                ' The table starts empty and gets exactly one row per data row, so the row just
                ' added is always at index cont.
                dsRequerimientoCategoria.TblRequerimientoCategoria.AddTblRequerimientoCategoriaRow(dsRequerimientoCategoria.TblRequerimientoCategoria.NewTblRequerimientoCategoriaRow())
                dsRequerimientoCategoria.TblRequerimientoCategoria.Item(cont).idCategoriaBcp = CType(lblIdCategoriaBcp.Text, Integer)
                ' Reads the requirement id from the label, which throws if the page was opened
                ' without IdRequerimientoBcp.
                dsRequerimientoCategoria.TblRequerimientoCategoria.Item(cont).idRequerimientoBcp = CType(lblIdRequerimientoBcp.Text, Integer)
                dsRequerimientoCategoria.TblRequerimientoCategoria.Item(cont).pesoCategoria = CType(txtValor.Text, Integer)
                cont += 1
            End If
        Next
        planContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)
        Try
            ' Requires an exact sum. For example, weights 50, 30 and 20 give 100 and are saved,
            ' while 50, 30 and 30 give 110 and are rejected.
            If total = 100 Then

                planContinuidadNegocio.GuardarAsignacionDePesosACategorias(dsRequerimientoCategoria)

            Else
                Dim exceptionLN As New ExceptionLogicaNegocio
                Dim errorLN As New ErrorLogicaNegocio
                errorLN.Descripcion = String.Format(CType(GetGlobalResourceObject("Idioma", "lblAsignacionValoresNoValida"), String))
                exceptionLN.agregarError(errorLN)
                ucErroresLN.llenarErrores(exceptionLN)
                Throw exceptionLN
            End If
            ' Reached only after a successful save; it swaps the accept button for the back button
            ' so the same weights are not submitted twice.
            lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            lblExito.Visible = True
            btnAceptar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAceptar.Visible = True
        End Try

    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Sends ids of 0 if the matching labels were never filled.
        Response.Redirect("EditarRequerimientoBcp.aspx?IdEmpresa=" + idEmpresa.ToString + "&IdRequerimientoBcp=" + idRequerimientoBcp.ToString)
    End Sub

End Class
