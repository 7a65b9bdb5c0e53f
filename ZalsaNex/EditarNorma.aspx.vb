' Creates or edits one audit norm for a company, under one of three audit types chosen by the
' Opcion query value. On the first request, Page_Load reads the query values, shows the company
' name, finds the current audit plan, fills the chapter list and, if IdNorma is given, loads that
' norm into the form. The identifiers live in hidden labels, so later postbacks restore them from
' there. Saving sends a one-row DsNorma to GuardarNorma, then swaps the visible buttons to offer
' adding another norm or going back to the list.
Imports Com.Alvozo.LogicaNegocio.PlaneacionAuditoria
Imports System.Web.UI
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Public Class EditarNorma
    Inherits BasePage
    'Declaración de variables.
    Dim idEmpresa As Integer
    ''' <summary>
    ''' These fields start empty on every request; Page_Load fills them from the query string or
    ''' from the hidden labels before any handler uses them.
    ''' </summary>
    Dim idPlanAuditoria As Integer
    Dim idNorma As Integer
    Dim opcion As Integer


    #Region "Eventos"
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If (Not IsPostBack) Then


            ' opcion must be set first, because consultarAuditoriaActual and cargarCapitulos both
            ' read it.
            If (Not IsNothing(Request("Opcion"))) Then
                opcion = Request("Opcion")
                lblOpcion.Text = opcion
                ' 1 selects the SGR route label and 2 the RERO one; any other value, for example
                ' 5, gets the BCP label and audit type 3.
                If (opcion = 1) Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarNormaSGR"))
                ElseIf (opcion = 2) Then
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarNormaRERO"))
                Else
                    lblRuta.Text = String.Format(GetGlobalResourceObject("Rutas", "lblEditarNormaBCP"))
                End If

            End If

            If (Not IsNothing(Request("IdEmpresa"))) Then
                idEmpresa = Request("IdEmpresa")
                CargarNombreEmpresa(Request("IdEmpresa"))
                ' consultarAuditoriaActual already writes the plan id into lblIdPlanAuditoria; the
                ' next line writes the same value again.
                idPlanAuditoria = consultarAuditoriaActual(idEmpresa)
                lblIdPlanAuditoria.Text = idPlanAuditoria
                lblIdEmpresa.Text = idEmpresa

            End If
            ' Chapters are bound before CargarNorma runs, because a SelectedValue can only match
            ' an item that is already in the list.
            cargarCapitulos()
            If (Not IsNothing(Request.Params("IdNorma"))) Then
                idNorma = Request.Params("IdNorma")
                CargarNorma(idNorma)
                lblIdNorma.Text = idNorma
            End If

        End If

        ' On postbacks the query values are not read again, so the identifiers are restored from
        ' the labels kept in view state.
        If lblIdEmpresa.Text <> "" Then
            idEmpresa = lblIdEmpresa.Text
        End If

        If lblIdPlanAuditoria.Text <> "" Then
            idPlanAuditoria = lblIdPlanAuditoria.Text
        End If

        If lblIdNorma.Text <> "" Then
            idNorma = lblIdNorma.Text
        End If

        If lblOpcion.Text <> "" Then
            opcion = lblOpcion.Text
        End If

    End Sub


    ''' <summary>
    ''' Carga el nombre de la empresa que se va a auditar.
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa</param>
    ''' <remarks></remarks>
    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        ' The first row of the company table is read, so the service must return at least one row
        ' for this IdEmpresa.
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub
    ''' <summary>
    ''' Consulta la auditoria actual por empresa.
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <remarks></remarks>
    Protected Function consultarAuditoriaActual(ByVal idEmpresa As Integer)
        Dim oPlaneacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsPlanAuditoria As DsPlanAuditoria
        ' Maps opcion to the audit type: 1 and 2 pass through, and any other value becomes 3.
        If opcion = 1 Then
            dsPlanAuditoria = oPlaneacionAuditoria.CargarAuditoriaActual(idEmpresa, 1)
        ElseIf opcion = 2 Then
            dsPlanAuditoria = oPlaneacionAuditoria.CargarAuditoriaActual(idEmpresa, 2)
        Else
            dsPlanAuditoria = oPlaneacionAuditoria.CargarAuditoriaActual(idEmpresa, 3)
        End If
        lblIdPlanAuditoria.Text = dsPlanAuditoria.TblPlanAuditoria(0).idPlanAuditoria
        ' The function has no declared return type, so it returns this label text as Object, and
        ' the caller converts it to Integer.
        Return lblIdPlanAuditoria.Text

    End Function

    Private Sub CargarNorma(ByVal idNorma As Integer)
        Dim oPlaneacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsNorma As DsNorma
        dsNorma = oPlaneacionAuditoria.BuscarNormaPorIdentificadorAndTipoAuditoria(idEmpresa, idNorma, opcion)
        txtDescripcion.Text = dsNorma.TblNorma(0).descripcionNorma

        ' A null detail is shown as an empty text box instead of failing on the typed column.
        If dsNorma.TblNorma(0).IsdetalleNormaNull Then
            txtDetalle.Text = ""
        Else
            txtDetalle.Text = dsNorma.TblNorma(0).detalleNorma
        End If

        If dsNorma.TblNorma(0).IsidCapituloNull Then
            ' A norm with no chapter selects the empty value in the chapter list.
            drpCapitulo.SelectedValue = ""
        Else
            drpCapitulo.SelectedValue = dsNorma.TblNorma(0).idCapitulo
        End If
    End Sub


    Protected Sub cargarCapitulos()
        Dim oPlaneacionAuditoria As IPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Dim dsCapitulo As DsCapitulo = oPlaneacionAuditoria.ConsultarCapitulosPorEmpresaAndTipoAuditoria(idEmpresa, opcion)

        drpCapitulo.DataSource = dsCapitulo
        drpCapitulo.DataTextField = dsCapitulo.TblCapitulo.descripcionCapituloColumn.ColumnName
        drpCapitulo.DataValueField = dsCapitulo.TblCapitulo.idCapituloColumn.ColumnName
        drpCapitulo.DataBind()

        ' Called after DataBind, because binding would otherwise replace any item added earlier.
        WebCambios.adicionaVacioADropDown(drpCapitulo)
    End Sub

    Protected Sub cvDetalle_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvDetalle.ServerValidate
        ' The check gets the text length and the box's MaxLength, and the message puts MaxLength
        ' into the localized resource text.
        args.IsValid = WebCambios.NumeroCaracteresEsValido(args.Value.Length, txtDetalle.MaxLength)
        cvDetalle.Text = String.Format(GetGlobalResourceObject("Idioma", "lblMaximoCaracter"), txtDetalle.MaxLength)
    End Sub


    Protected Sub btnAgregar_Click(sender As Object, e As System.EventArgs) Handles btnAgregar.Click
        ' Saving happens only when every validator on the page passes, including the detail length
        ' check.
        If Page.IsValid Then
            AgregarNorma()
        End If

    End Sub

    ''' <summary>
    ''' Agrega las normas
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AgregarNorma()
        Dim oPlaneacionAuditoria As IPlaneacionAuditoria

        Dim dsNorma As DsNorma = New DsNorma()
        dsNorma.TblNorma.AddTblNormaRow(dsNorma.TblNorma.NewTblNormaRow)

        ' With no IdNorma label the row carries id 0; otherwise it carries the id of the norm
        ' being edited.
        If lblIdNorma.Text <> "" Then
            dsNorma.TblNorma(0).idNorma() = lblIdNorma.Text
        Else
            dsNorma.TblNorma(0).idNorma() = 0
        End If
        dsNorma.TblNorma(0).idEmpresa() = lblIdEmpresa.Text
        dsNorma.TblNorma(0).descripcionNorma() = txtDescripcion.Text
        dsNorma.TblNorma(0).detalleNorma() = txtDetalle.Text
        dsNorma.TblNorma(0).idCapitulo() = drpCapitulo.SelectedValue

        oPlaneacionAuditoria = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlaneacionAuditoria)
        Try
            oPlaneacionAuditoria.GuardarNorma(dsNorma)
            lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            lblExito.Visible = True
            btnAgregar.Visible = False
            btnAdicionarOtro.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            btnAgregar.Visible = True
            btnAdicionarOtro.Visible = False
        End Try
    End Sub

    Protected Sub btnAdicionarOtro_Click(sender As Object, e As System.EventArgs) Handles btnAdicionarOtro.Click
        ' IdNorma is left out, so the page opens empty for a new norm under the same company and
        ' option.
        Response.Redirect("EditarNorma.aspx?IdEmpresa=" & idEmpresa & "&Opcion=" & opcion)
    End Sub


    Protected Sub btnCancelar_Click(sender As Object, e As System.EventArgs) Handles btnCancelar.Click
        ' Goes back to the page whose address is stored in the session under paginaVolver.
        Response.Redirect(Session("paginaVolver"))
    End Sub


    Protected Sub btnVolver_Click(sender As Object, e As System.EventArgs) Handles btnVolver.Click
        ' The redirect uses the identifiers that Page_Load restored from the hidden labels.
        Response.Redirect("ListarNormas.aspx?IdEmpresa=" & idEmpresa & "&IdPlanAuditoria=" & idPlanAuditoria & "&Opcion=" & opcion)
    End Sub
#End Region

End Class
