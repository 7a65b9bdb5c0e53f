Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Public Class EditarTipoMacro
    Inherits BasePage

    ''' <summary>
    ''' Ordinary page fields do not survive postbacks, so Page_Load rebuilds both ids on every
    ''' request from the labels, which keep their text in view state. Click handlers run after
    ''' Page_Load and read these fields.
    ''' </summary>
    Dim idEmpresa As Integer
    Dim idTipoProceso As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ucErroresLN.Visible = False


        ' Query parameters are read only on the first request. For example, ?IdEmpresa=7 puts "7"
        ' in lblIdEmpresa, and every later postback restores idEmpresa = 7 from that label.
        If Not IsPostBack Then
            If Not IsNothing(Request.Params.Item("IdTipoProceso")) Then
                Me.CargarTipoProceso(CInt(Request.Params.Item("IdTipoProceso")))
            End If
            ' The label is assigned even when the parameter is absent. In that case Text reads as
            ' empty, idTipoProceso stays 0, and the save sends IDTIPOMACRO = 0.
            Me.lblIdTipoProceso.Text = Request.Params.Item("IdTipoProceso")

            If Not IsNothing(Request.Item("IdEmpresa")) Then
                idEmpresa = CType(Request.Item("IdEmpresa"), Integer)
                Me.CargarNombreEmpresa(idEmpresa)
            End If
            Me.lblIdEmpresa.Text = Request.Item("IdEmpresa")
        End If

        If Not Me.lblIdEmpresa.Text = "" Then
            idEmpresa = CType(Me.lblIdEmpresa.Text, Integer)
        End If

        If Not Me.lblIdTipoProceso.Text = "" Then
            idTipoProceso = CType(Me.lblIdTipoProceso.Text, Integer)
        End If

        ' Permisos runs on every load, after the ids are restored, so the restriction holds on
        ' postbacks too.
        Permisos()

    End Sub

    Private Sub Permisos()
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)



        ' Profiles 3, 6 and 13 have both save buttons disabled. Other profiles leave the buttons
        ' as the markup and earlier handlers set them.
        Select Case datosSesion.IdPerfil
            Case 3, 6, 13
                Me.btnAdicionarOtroTipo.Enabled = False
                Me.btnAgregarTipo.Enabled = False
        End Select

    End Sub

    ''' <summary>
    ''' Reads only the first returned row, so an id that yields no rows makes the indexer throw
    ''' before the name is shown.
    ''' </summary>
    Private Sub CargarTipoProceso(ByVal idTipo As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsTipoMacroproceso

        ds = configuracionEmpresa.CargarTipoMacroproceso(idTipo)

        Me.txtNombreTipo.Text = ds.TblTipoMacroproceso(0).NOMBRETIPO

    End Sub


    ''' <summary>
    ''' The company id written into the row comes from the field that Page_Load restored from
    ''' lblIdEmpresa, not from the query string.
    ''' </summary>
    Protected Sub btnAgregarTipo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAgregarTipo.Click
        Dim tipoProceso As New DsTipoMacroproceso
        tipoProceso.TblTipoMacroproceso.AddTblTipoMacroprocesoRow(tipoProceso.TblTipoMacroproceso.NewTblTipoMacroprocesoRow)


        If Not Me.lblIdTipoProceso.Text = "" Then
            tipoProceso.TblTipoMacroproceso.Item(0).IDTIPOMACRO = CInt(Me.lblIdTipoProceso.Text)
        Else
            tipoProceso.TblTipoMacroproceso.Item(0).IDTIPOMACRO = 0
        End If
        tipoProceso.TblTipoMacroproceso.Item(0).NOMBRETIPO = Me.txtNombreTipo.Text
        tipoProceso.TblTipoMacroproceso.Item(0).idEmpresa = idEmpresa


        Dim configuracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Try

            configuracion.GuardarTipoMacroproceso(tipoProceso)
            Me.lblExito.Text = String.Format(CType(GetGlobalResourceObject("Idioma", "lblExito"), String))
            Me.lblExito.Visible = True
            ' On success, the page switches to its done state: save and cancel are hidden, and
            ' add-another and return are offered.
            Me.btnAgregarTipo.Visible = False
            Me.btnAdicionarOtroTipo.Visible = True
            Me.btnCancelar.Visible = False
            Me.btnVolver.Visible = True

        Catch ex As ExceptionLogicaNegocio
            ' On business errors, the save button is shown again for a retry, and add-another is
            ' hidden because nothing was saved.
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
            Me.btnAgregarTipo.Visible = True
            Me.btnAdicionarOtroTipo.Visible = False

        End Try
    End Sub

    Protected Sub btnAdicionarOtroTipo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtroTipo.Click
        ' Only IdEmpresa is passed, so the reloaded page has an empty type id and the next save
        ' starts a new record with IDTIPOMACRO 0.
        Response.Redirect("EditarTipoMacro.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Response.Redirect(CType(Session("paginaVolver"), String))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Returns to the list filtered by the same company id that was restored in Page_Load.
        Response.Redirect("ListarTiposProceso.aspx?IdEmpresa=" & CStr(idEmpresa))
    End Sub

    ''' <summary>
    ''' The parameter shadows the field of the same name, so this method reads only the value passed
    ''' by Page_Load.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim configuracion As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa

        ds = configuracion.CargarEmpresa(idEmpresa)

        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub
End Class
