Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' Page that searches the vulnerabilities of one operational event by identifier or by description,
''' lists them with check boxes marking those already linked, and saves the selection through the
''' Rero service.
''' </summary>
Public Class SeleccionVulnerabilidadesAsociadasAEvento
	Inherits BasePage

    ''' <summary>
    ''' Rebuilt from the labels on every load, since a new page instance serves each request. The
    ''' labels keep their values in view state.
    ''' </summary>
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Hidden at the start of each request so errors from an earlier postback disappear. The
        ' handlers show it again when needed.
        ucErroresLN.Visible = False

        If Not IsPostBack Then
            ' The request is read only on the first load; later requests use the label values.
            If Not IsNothing(Request.Params("IdEmpresa")) Then
                Me.lblIdEmpresa.Text = Request.Params("IdEmpresa")
                CargarNombreEmpresa(CInt(Me.lblIdEmpresa.Text))
            End If

            If Not IsNothing(Request.Params("IdEventoOperativo")) Then
                Me.lblIdEventoOperativo.Text = Request.Params("IdEventoOperativo")
            End If
        End If

        ' An empty label leaves the field at 0. A non-numeric value makes CInt throw.
        If Me.lblIdEventoOperativo.Text <> "" Then
            idEventoOperativo = CInt(Me.lblIdEventoOperativo.Text)
        End If

        If Me.lblIdEmpresa.Text <> "" Then
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
        End If

    End Sub

    ''' <summary>
    ''' Takes the name from the first row of tblEmpresa, so an id with no row throws.
    ''' </summary>
    Private Sub CargarNombreEmpresa(ByVal codigoEmpresa As Integer)
        Dim SERVICIOEMPRESA As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa = SERVICIOEMPRESA.CargarEmpresa(codigoEmpresa)
        Me.lblNombreEmpresa.Text = dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Pre-checks rows that already have a relation with the event. Header and footer rows are
    ''' skipped.
    ''' </summary>
    Protected Sub gvListaVulnerabilidades_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles gvListaVulnerabilidades.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim chk As CheckBox = CType(e.Row.FindControl("chkVulnerabilidad"), CheckBox)
            Dim lblIdEventoVulnerabilidad As Label = CType(e.Row.FindControl("lblIdEventoVulnerabilidad"), Label)

            ' Example: "0" leaves the box unchecked; "15" checks it.
            If lblIdEventoVulnerabilidad.Text <> "0" Then
                chk.Checked = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the grid and the invalid-code message first, so a failed search never shows the
    ''' previous results. A criterion other than the two below leaves the grid hidden.
    ''' </summary>
    Protected Sub btnBuscar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        gvListaVulnerabilidades.Visible = False
        Me.lblCodigoNoValido.Visible = False
        Dim SERVICIO As Rero.IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        Dim dsVulnerabilidad As DsEventoVulnerabilidad
        If Me.rblCriterio.SelectedValue = "identificador" Then

            Try

                ' An empty criterion builds an ExceptionLogicaNegocio, loads it into ucErroresLN
                ' and throws it. The Catch just below receives it, shows the control and leaves
                ' the handler.
                If txtCriterio.Text = "" Then
                    Dim eleNegocio As ErrorLogicaNegocio
                    Dim exceptionLN As New ExceptionLogicaNegocio
                    eleNegocio = New ErrorLogicaNegocio
                    eleNegocio.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCriterio"))
                    exceptionLN.agregarError(eleNegocio)
                    ucErroresLN.llenarErrores(exceptionLN)
                    Throw exceptionLN
                End If

            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try

            Dim idBuscar As Integer

            ' Example: "12" searches identifier 12; "12a" fails TryParse and shows
            ' lblCodigoNoValido. The CInt that follows yields the same number TryParse produced.
            If Integer.TryParse(txtCriterio.Text, idBuscar) Then
                idBuscar = CInt(txtCriterio.Text)
                ' The argument order here is event, identifier, company. The description search
                ' below takes event, company, text.
                dsVulnerabilidad = SERVICIO.BuscarDatosVulnerabilidadPorIdentificadorParaRero(idEventoOperativo, idBuscar, idEmpresa)
                ' No rows means no match, so the not-found message replaces the grid.
                If dsVulnerabilidad.Tables(0).Rows.Count <= 0 Then
                    Me.gvListaVulnerabilidades.Visible = False
                    Me.lblNoAmenazaVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                    Me.lblNoAmenazaVulnerabilidad.Visible = True
                Else
                    Me.gvListaVulnerabilidades.DataSource = dsVulnerabilidad
                    Me.gvListaVulnerabilidades.DataBind()
                    Me.gvListaVulnerabilidades.Visible = True
                    Me.lblNoAmenazaVulnerabilidad.Visible = False
                End If
            Else
                Me.lblCodigoNoValido.Text = String.Format(GetGlobalResourceObject("Idioma", "lblValCodigoNoValido"))
                Me.lblCodigoNoValido.Visible = True
                Me.gvListaVulnerabilidades.Visible = False
            End If

        ElseIf Me.rblCriterio.SelectedValue = "descripcion" Then
            ' Same empty-text check as the identifier branch, again caught locally.
            Try
                If txtCriterio.Text = "" Then
                    Dim eleNegocio As ErrorLogicaNegocio
                    Dim exceptionLN As New ExceptionLogicaNegocio
                    eleNegocio = New ErrorLogicaNegocio
                    eleNegocio.Descripcion = String.Format(GetGlobalResourceObject("Idioma", "lblCriterio"))
                    exceptionLN.agregarError(eleNegocio)
                    ucErroresLN.llenarErrores(exceptionLN)
                    Throw exceptionLN
                End If
            Catch ex As Exception
                ucErroresLN.Visible = True
                Exit Sub
            End Try

            ' The text goes to the service as typed, with no format check.
            Dim descripcionBuscar As String
            descripcionBuscar = txtCriterio.Text

            dsVulnerabilidad = SERVICIO.BuscarDatosVulnerabilidadPorDescripcionParaRero(idEventoOperativo, idEmpresa, descripcionBuscar)
            If dsVulnerabilidad.Tables(0).Rows.Count <= 0 Then
                Me.gvListaVulnerabilidades.Visible = False
                Me.lblNoAmenazaVulnerabilidad.Text = String.Format(GetGlobalResourceObject("Idioma", "lblNoExiste"))
                Me.lblNoAmenazaVulnerabilidad.Visible = True
            Else
                Me.gvListaVulnerabilidades.DataSource = dsVulnerabilidad
                Me.gvListaVulnerabilidades.DataBind()
                Me.gvListaVulnerabilidades.Visible = True
                Me.lblNoAmenazaVulnerabilidad.Visible = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends one relation row for each grid row that is checked or already linked. The row's check
    ''' state becomes seleccionVulnerabilidad, so unchecking a linked row sends it as False. Rows
    ''' neither checked nor linked are left out.
    ''' </summary>
    Protected Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        ' Example: A linked and unchecked, B new and checked, C new and unchecked yield two rows:
        ' A False and B True.
        Dim dsRelacion As New DsEventoVulnerabilidad
        For Each fila As GridViewRow In gvListaVulnerabilidades.Rows
            If fila.RowType = DataControlRowType.DataRow Then
                Dim chk As CheckBox = CType(fila.FindControl("chkVulnerabilidad"), CheckBox)
                Dim lblIdVulnerabilidad As Label = CType(fila.FindControl("lblIdVulnerabilidad"), Label)
                Dim lblIdEventoVulnerabilidad As Label = CType(fila.FindControl("lblIdEventoVulnerabilidad"), Label)
                ' In VB, a Dim without an initializer inside a loop keeps its value between
                ' iterations. indice therefore counts the rows added so far and points at the row
                ' just added.
                Dim indice As Integer

                ' The grid rows come from the last search bound in view state, so only the rows on
                ' screen are sent.
                If chk.Checked Or lblIdEventoVulnerabilidad.Text <> "0" Then

                    dsRelacion.TblEventoVulnerabilidad.AddTblEventoVulnerabilidadRow(dsRelacion.TblEventoVulnerabilidad.NewTblEventoVulnerabilidadRow)
                    dsRelacion.TblEventoVulnerabilidad(indice).idEventoOperativo = CInt(Me.lblIdEventoOperativo.Text)
                    dsRelacion.TblEventoVulnerabilidad(indice).idVulnerabilidad = CInt(lblIdVulnerabilidad.Text)
                    dsRelacion.TblEventoVulnerabilidad(indice).seleccionVulnerabilidad = chk.Checked

                    ' Advanced only after a row is added, keeping indice equal to the next row's
                    ' position.
                    indice = indice + 1
                End If
            End If
        Next

        Dim servicioRero As Rero.IRero = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.Rero)
        ' On success the Aceptar button is hidden and Volver shown, so this view cannot send the
        ' set a second time.
        Try
            servicioRero.GuardarRelacionVulnerabilidadesEvento(dsRelacion)
            Me.lblExito.Text = String.Format(GetGlobalResourceObject("Idioma", "lblExito"))
            Me.lblExito.Visible = True
            Me.btnVolver.Visible = True
            Me.btnAceptar.Visible = False
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    Protected Sub btnMantenimientoVulnerabilidad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMantenimientoVulnerabilidad.Click
        ' idEventoOperativo comes from the label restored in Page_Load.
        Response.Redirect("EditarVulnerabilidadRERO.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & Me.lblIdEmpresa.Text)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Response.Redirect("AnalisisEventoOperativo.aspx?IdEventoOperativo= " & idEventoOperativo & "&IdEmpresa=" & Me.lblIdEmpresa.Text)
    End Sub
End Class
