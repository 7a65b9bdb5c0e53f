Imports Com.Alvozo.LogicaNegocio
Imports LogicaNegocioImpl

Public Class EditarFrecuenciaAmenaza
    Inherits BasePage


    Dim idEmpresa As Integer
    Dim idFrecuencia As Integer
    Dim idMetodo As Integer

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Reset on every request so the success message and error list show only on the postback
        ' that produced them.
        lblExitoFrecuencia.Visible = False
        btnCancelar.Visible = True
        ucErroresLN.Visible = False

        If Not IsPostBack Then

            If Not IsNothing(Request.Params.Item("IdEmpresa")) Then
                ' The company lookup returns the company's method id, which is stored in
                ' lblIdMetodo rather than used directly.
                lblIdMetodo.Text = CStr(CargarNombreEmpresa(CInt(Request("IdEmpresa"))))
                CargarNombreMetodo(CInt(Request("IdEmpresa")))

            End If

            If Not IsNothing(Request.Params.Item("IdFrecuencia")) Then
                CargarFrecuenciaAmenaza(CInt(Request.Params.Item("IdFrecuencia")))
            End If

            ' These copies keep the ids across postbacks; a missing parameter leaves the label
            ' empty.
            lblIdFrecuencia.Text = Request.Params.Item("IdFrecuencia")
            lblIdEmpresa.Text = Request("IdEmpresa")

            Permisos()
        End If

        ' The empty-text checks skip parameters that were absent, since CInt on an empty string
        ' would throw.
        If Not lblIdFrecuencia.Text = "" Then
            idFrecuencia = CInt(lblIdFrecuencia.Text)
        End If

        If Not lblIdEmpresa.Text = "" Then
            idEmpresa = CInt(lblIdEmpresa.Text)
        End If

        If Not lblIdMetodo.Text = "" Then
            idMetodo = CInt(lblIdMetodo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Profile 13 changes nothing; profiles 3 and 6 get both buttons disabled; any other profile
    ''' keeps the defaults.
    ''' </summary>
    Private Sub Permisos()
        Dim sesionActual As ZalsaNex.Sesion
        sesionActual = CType(Session(ZalsaNex.WebCambios.DATOS_SESION), ZalsaNex.Sesion)

        Select Case sesionActual.IdPerfil
            Case 13
            Case 3, 6
                btnAceptar.Enabled = False
                btnCancelar.Enabled = False
        End Select
    End Sub
    Private Function CargarNombreEmpresa(ByVal IdEmpresa As Integer) As Integer
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(
                                                            LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsTemp As DsEmpresa

        dsTemp = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Reads only the first row, so an empty result table throws here.
        lblNombreE.Text = dsTemp.tblEmpresa(0).nombreEmpresa

        Return dsTemp.tblEmpresa(0).idMetodo
    End Function

    Private Sub CargarNombreMetodo(ByVal IdEmpresa As Integer)
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(
                                                            LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsTemp As DsEmpresa

        dsTemp = configuracionEmpresa.ObtenerNombreMetodoPorEmpresa(IdEmpresa)
        lblMetodoE.Text = dsTemp.tblEmpresa(0).nombreMetodo

    End Sub

    Private Sub CargarFrecuenciaAmenaza(ByVal IdFrecuencia As Integer)
        Dim configuracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(
                                                     LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim configuracionEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(
                                                            LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim dsTemp As DsFrecuenciaOcurrencia
        Dim idDescripcion As Integer

        dsTemp = configuracionElementoSGR.CargarFrecuenciaAmenaza(IdFrecuencia)

        ' The description id is kept in a hidden label because the save in btnAceptar_Click must
        ' send it back.
        idDescripcion = dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).idDescripcion
        lblIdDescripcion.Text = CStr(idDescripcion)

        lblMetodoE.Visible = True


        '*******************Probabilidad*****************
        lblProbabilidad.Visible = True
        ' The label shows ":  " followed by the stored probability text.
        lblProbabilidad.Text = ":  " + dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).Probabilidad

        txtNumeroVeces.Text = CStr(dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).numeroVecesAno)
        txtDescripcion.Text = dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).Frecuencia

    End Sub

    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Dim configuracionElementoSGR As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        Dim dsTemp As New DsFrecuenciaOcurrencia

        ' Stops before any conversion when page validators fail, so CDec below only sees input
        ' that passed them.
        If Not Page.IsValid Then
            Return
        End If

        '---------------Alimentar DsFrecuenciaOcurrencia--------

        dsTemp.TblFrecuenciaOcurrenciaEmpresa.AddTblFrecuenciaOcurrenciaEmpresaRow(dsTemp.TblFrecuenciaOcurrenciaEmpresa.NewTblFrecuenciaOcurrenciaEmpresaRow)

        dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).idEmpresa = CInt(lblIdEmpresa.Text)
        dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).idFrecuencia = CInt(lblIdFrecuencia.Text)
        ' The yearly count is a decimal, so text such as "3" becomes 3D and fractional counts are
        ' accepted.
        dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).numeroVecesAno = CDec(txtNumeroVeces.Text)
        dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).idDescripcion = CInt(lblIdDescripcion.Text)
        dsTemp.TblFrecuenciaOcurrenciaEmpresa(0).Frecuencia = txtDescripcion.Text

        '-------------Guardar en BD

        configuracionElementoSGR = CType(LocalizadorServicios.ObtenerServicio(
                                                     LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Try
            ' Only ExceptionLogicaNegocio is caught and shown in ucErroresLN; any other exception
            ' propagates.
            configuracionElementoSGR.GuardarFrecuenciaAmenaza(dsTemp)

            lblExitoFrecuencia.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExitoFrecuencia.Visible = True
            btnVolver.Visible = True
            ' Hiding Accept and Cancel after success leaves Volver as the only way out, which
            ' prevents a second save from the same form.
            btnAceptar.Visible = False
            btnCancelar.Visible = False

        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try


    End Sub

    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Returns to whatever address the session holds under "paginaVolver".
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        ' idEmpresa was set in Page_Load on this same postback, which runs before click handlers;
        ' for company 7 this goes to ListarFrecuenciaAmenaza.aspx?IdEmpresa=7.
        Response.Redirect("ListarFrecuenciaAmenaza.aspx?IdEmpresa=" + CStr(idEmpresa))
    End Sub

End Class
