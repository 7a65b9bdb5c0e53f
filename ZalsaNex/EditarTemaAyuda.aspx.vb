' Edits or creates a help topic. On first load it fills the parent-topic list with all topics and
' the page list with .aspx files from fixed application folders. It then copies the fields of the
' topic named by idTema into the form. Saving builds a one-row DsAyuda from the form and passes it
' to SistemaAyuda. The topic id is carried in lblIdTema between postbacks and rewritten after each
' save, so the next save sends that id.
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.Ayuda
Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Página de edición de tema de ayuda
''' </summary>
Partial Public Class EditarTemaAyuda
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of every request so a message shown on an earlier postback does not
        ' stay visible through view state.
        lblExito.Visible = False
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            ' Must run before CargarTema, which selects values in these lists.
            LlenarCombos()
            If Request("idTema") <> "" Then
                CargarTema(CInt(Request("idTema")))
            End If
        End If
    End Sub

    Private Sub LlenarCombos()
        Dim dtsAyuda As DsAyuda
        Dim sistemaAyuda As New SistemaAyuda
        dtsAyuda = sistemaAyuda.ConsultarTemasAyuda()
        drpIdPadre.DataTextField = dtsAyuda.TemaAyuda.tituloColumn.ColumnName
        drpIdPadre.DataValueField = dtsAyuda.TemaAyuda.idTemaColumn.ColumnName
        drpIdPadre.DataSource = dtsAyuda.TemaAyuda
        drpIdPadre.DataBind()
        WebCambios.adicionaVacioADropDown(drpIdPadre)
        'Llenar páginas
        BuscarPagina("Configuracion")
        BuscarPagina("SistemaGestionRiesgos")
        BuscarPagina("ConsolidadoRiesgo")
        BuscarPagina("RERO")
        BuscarPagina("BCP")
        BuscarPagina("Reportes/ConfiguracionEmpresa")
        BuscarPagina("Reportes/Etapa1")
        BuscarPagina("Reportes/Etapa2")
        BuscarPagina("Reportes/Etapa3")
        BuscarPagina("Reportes/Etapa4")
        BuscarPagina("Reportes/Etapa5")
        BuscarPagina("Reportes/Etapa6")
        BuscarPagina("Reportes/Etapa7")
        BuscarPagina("Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoInherente")
        BuscarPagina("Reportes/ConsolidadoRiesgo/ConsolidadoRiesgoResidual")
        BuscarPagina("Reportes/RERO")
        BuscarPagina("Reportes/BCP")

        ' Page entries appear in call order; each folder is read relative to the physical
        ' application path.
        WebCambios.adicionaVacioADropDown(drpPagina)
    End Sub

    Private Sub CargarTema(ByVal idTema As Integer)
        Dim dtsAyuda As DsAyuda
        Dim sistemaAyuda As New SistemaAyuda
        dtsAyuda = sistemaAyuda.ConsultarTemaAyudaPoridTema(idTema)
        txtTitulo.Text = dtsAyuda.TemaAyuda(0).titulo
        ' An idPadre of 0 or less marks a top-level topic, matching the roots chosen in
        ' ListarTemasAyuda, so no parent is selected.
        If dtsAyuda.TemaAyuda(0).idPadre > 0 Then
            Try
                ' Setting SelectedValue to a value not in the list throws; the catch keeps the
                ' default selection.
                drpIdPadre.SelectedValue = CStr(dtsAyuda.TemaAyuda(0).idPadre)
            Catch ex As Exception
                'No recibió un valor válido
            End Try
        End If
        If dtsAyuda.TemaAyuda(0).pagina <> "" Then
            Try
                drpPagina.SelectedValue = dtsAyuda.TemaAyuda(0).pagina
            Catch ex As Exception
                'No hay un valor cargado
            End Try
        End If
        lblIdTema.Text = CStr(idTema)
        txtPaginaHTMLAyuda.Text = dtsAyuda.TemaAyuda(0).PaginaHTMLAyuda
        txtParametro.Text = dtsAyuda.TemaAyuda(0).parametro
        If dtsAyuda.TemaAyuda(0).Orden <> 0 Then
            txtOrden.Text = CStr(dtsAyuda.TemaAyuda(0).Orden)
        Else
            ' A single space leaves the box looking empty. If it reaches guardarTemaAyuda, CInt
            ' fails and Orden is stored as 1.
            txtOrden.Text = " "
        End If

    End Sub

    Private Sub BuscarPagina(ByVal carpeta As String)
        Dim direccion As String = Request.PhysicalApplicationPath & carpeta
        Dim di As New System.IO.DirectoryInfo(direccion)
        ' Buscar todos los archivos aspx
        Dim fi As System.IO.FileInfo() = di.GetFiles("*.aspx")

        Dim f As System.IO.FileInfo
        For Each f In fi
            ' A ListItem built from text alone uses that text as its value too. Folder BCP with
            ' file X.aspx gives "BCP/X.aspx", which is the pagina value saved and later matched.
            drpPagina.Items.Add(New ListItem(carpeta + "/" + f.Name))
        Next f
    End Sub


    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Page.IsValid = True Then
            guardarTemaAyuda()
        End If
    End Sub

    Protected Sub guardarTemaAyuda()
        Dim dtsAyuda As New DsAyuda
        ' The new row is added first so TemaAyuda(0) refers to it. idTema is set only when
        ' lblIdTema holds an id.
        dtsAyuda.TemaAyuda.AddTemaAyudaRow(dtsAyuda.TemaAyuda.NewTemaAyudaRow)
        dtsAyuda.TemaAyuda(0).titulo = txtTitulo.Text
        If drpIdPadre.SelectedValue <> "" Then
            dtsAyuda.TemaAyuda(0).idPadre = CInt(drpIdPadre.SelectedValue)
        End If
        If drpPagina.SelectedValue <> "" Then
            dtsAyuda.TemaAyuda(0).pagina = drpPagina.SelectedValue
        End If
        If lblIdTema.Text <> "" Then
            dtsAyuda.TemaAyuda(0).idTema = CInt(lblIdTema.Text)
        End If

        ' An empty ContenidoAyuda row is added beside the topic row; none of its fields are filled
        ' here.
        dtsAyuda.ContenidoAyuda.AddContenidoAyudaRow(dtsAyuda.ContenidoAyuda.NewContenidoAyudaRow)
        dtsAyuda.TemaAyuda(0).PaginaHTMLAyuda = txtPaginaHTMLAyuda.Text
        dtsAyuda.TemaAyuda(0).parametro = txtParametro.Text
        Try
            ' Empty or non-numeric input falls back to an order of 1.
            dtsAyuda.TemaAyuda(0).Orden = CInt(txtOrden.Text)
        Catch ex As Exception
            dtsAyuda.TemaAyuda(0).Orden = 1
        End Try


        Try
            Dim sistemaAyuda As New SistemaAyuda
            sistemaAyuda.GuardarTemaAyuda(dtsAyuda)
            ' Reads the id back from the row after GuardarTemaAyuda, so later saves from this page
            ' send that id.
            lblIdTema.Text = CStr(dtsAyuda.TemaAyuda(0).idTema)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect("ListarTemasAyuda.aspx")
    End Sub


    Protected Sub cvNumeroOrden_ServerValidate(ByVal source As Object, ByVal args As System.Web.UI.WebControls.ServerValidateEventArgs) Handles cvNumeroOrden.ServerValidate
        Dim n1 As Integer
        ' Validity depends only on whether txtOrden parses as an integer. A failure marks the page
        ' invalid, so btnAceptar_Click skips the save.
        If Integer.TryParse(txtOrden.Text, n1) Then
            n1 = CInt(args.Value)
            Dim r As Double
            r = n1 / 2
        Else
            cvNumeroOrden.ErrorMessage = "Debe ingresar un valor entero"
            args.IsValid = False
        End If
    End Sub
End Class
