Imports System.Web.UI.WebControls
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio

Public Class ListarRelacionesAmenazaControl
    Inherits BasePage

    Private idEstudioCategoria As Integer

    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            lblIdEstudio.Text = Request("IdEstudio")
            If Not IsNothing(Request("IdAmenaza")) Then
                LlenarDatosAmenazaControl(Request("IdAmenaza"))
                CargarNombreAmenaza(Request("IdAmenaza"))
            End If
            If Not IsNothing(Request("IdAmenaza")) Then
                LlenarDatosAmenazaControl(Request("IdAmenaza"))
                CargarNombreAmenaza(Request("IdAmenaza"))
                lblIdEstudioCategria.Text = Request("IdEstudioCategoria")
            End If
            Permisos()
        End If
        If Not lblIdEstudioCategria.Text = "" Then
            idEstudioCategoria = CInt(lblIdEstudioCategria.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fecha: 22 de Julio de 2011
    ''' Métodos que se encargan de controlar los Permisos
    ''' </summary>
    Protected Sub Permisos()
        Dim sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
        Select Case sesion.IdPerfil
            Case 6
                'Lector
                btnEstablecerRelacion.Enabled = False
            Case 3
                'Control de Cambios
                btnEstablecerRelacion.Enabled = Not (lblIdEstudio.Text = "")
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Fecha:21 de Octubre del 2010
    ''' Descripción: Función que se llama desde el LoadPage para llenar los datos del control.
    ''' </summary>
    ''' <param name="idAmenaza">IdAmenaza (int) Identificador de amenaza, llave primaria.</param>
    ''' <remarks>Lee los datos del DataSet y los establece al formulario.</remarks>
    Private Sub LlenarDatosAmenazaControl(ByVal idAmenaza As Integer)
        Dim configuracionElementoSGR As IConfiguracionElementoSGR = _
            CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim dsListaRelacionesAmenazaControl As DsAmenazaControl
        dsListaRelacionesAmenazaControl = configuracionElementoSGR.ConsultarRelacionAmenazaControl(idAmenaza)
        If dsListaRelacionesAmenazaControl.Tables(0).Rows.Count > 0 Then
            gvListaRelAmenazaControl.DataSource = dsListaRelacionesAmenazaControl
            gvListaRelAmenazaControl.DataBind()
            gvListaRelAmenazaControl.Visible = True
            lblNoRelacion.Visible = False
        Else
            gvListaRelAmenazaControl.Visible = False
            lblNoRelacion.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblNoExisteControl")))
            lblNoRelacion.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' Fecha:27 de Octubre del 2010
    ''' Descripción: Función que se encarga de cargar la  
    ''' descripción de la amenaza en base a su id
    ''' </summary>
    ''' <param name="IdAmenaza">Id de la amenaza a consultar</param>
    Private Sub CargarNombreAmenaza(ByVal IdAmenaza As Integer)
        Dim eConfiguracionElementoSGR As Configuracion.IConfiguracionElementoSGR
        eConfiguracionElementoSGR = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim dsAmenaza As DsAmenaza
        dsAmenaza = eConfiguracionElementoSGR.CargarAmenaza(IdAmenaza)
        Me.lblDescripcionAmenaza.Text = ":  " & dsAmenaza.TblAmenaza(0).descripcionAmenaza
        CargarNombreEmpresa(dsAmenaza.TblAmenaza(0).idEmpresa)

    End Sub

    ''' <summary>
    ''' Fecha:27 de Octubre del 2010
    ''' Descripción: Función que se encarga de cargar el nombre de la empresa en base a su id
    ''' </summary>
    ''' <param name="idEmpresa">Id de la empresa a la que se le va a cargar el nombre</param>
    Private Sub CargarNombreEmpresa(ByVal idEmpresa As Integer)
        Dim econfiguracionEmpresa As Configuracion.IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa
        econfiguracionEmpresa = CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        dsEmpresa = econfiguracionEmpresa.CargarEmpresa(idEmpresa)
        Me.lblNombreEmpresa.Text = dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Sub

    ''' <summary>
    ''' Fecha:27 de Octubre del 2010
    ''' Descripción: 
    ''' Evento generado por el grid que se encarga de borrar la relación amenaza control 
    ''' seleccionada
    ''' </summary>
    Protected Sub gvListaRelAmenazaControl_RowCommand(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewCommandEventArgs) Handles gvListaRelAmenazaControl.RowCommand
        Dim IdAmenaza As Integer = Request("IdAmenaza")
        Dim idRelAmenConrtrol As Integer
        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        Try
            If e.CommandName = "ELIMINAR" Then

                idRelAmenConrtrol = CInt(e.CommandArgument)

                configuracionElementoSGR = _
                            CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
                configuracionElementoSGR.EliminarRelacionAmenazaControl(idRelAmenConrtrol)
                If Not lblIdEstudioCategria.Text = "" Then
                    Response.Redirect("ListarRelacionesAmenazaControl.aspx?IdAmenaza=" & CStr(IdAmenaza) & "&IdEmpresa=" & Request("IdEmpresa") & "&IdEstudioCategoria=" & CStr(idEstudioCategoria))
                Else
                    Response.Redirect("ListarRelacionesAmenazaControl.aspx?IdAmenaza=" & CStr(IdAmenaza) & "&IdEmpresa=" & Request("IdEmpresa"))
                End If

            End If
        Catch ex As ExceptionLogicaNegocio
            Me.ucErroresLN.Visible = True
            Me.ucErroresLN.llenarErrores(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fecha:27 de Octubre del 2010
    ''' Descripción: Cambia de página
    ''' </summary>
    Protected Sub gvListaRelAmenazaControl_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles gvListaRelAmenazaControl.PageIndexChanging
        Dim IdAmenaza As Integer = Request("IdAmenaza")
        Dim configuracionElementoSGR As IConfiguracionElementoSGR
        configuracionElementoSGR = _
                    CType(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ObtenerServicio(Com.Alvozo.LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR), Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionElementoSGR)
        Dim dsListaRelacionesAmenazaControl As DsAmenazaControl
        dsListaRelacionesAmenazaControl = configuracionElementoSGR.ConsultarRelacionAmenazaControl(IdAmenaza)
        gvListaRelAmenazaControl.PageIndex = e.NewPageIndex
        gvListaRelAmenazaControl.DataSource = dsListaRelacionesAmenazaControl
        gvListaRelAmenazaControl.DataBind()
    End Sub

    ''' <summary>
    ''' Fecha:27 de Octubre del 2010
    ''' Descripción: Manda a la siguiente página para poder seleccionar el control a relacionar con la amenaza
    ''' </summary>
    Protected Sub btnEstablecerRelacion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEstablecerRelacion.Click
        Dim IdAmenaza As Integer = Request("IdAmenaza")
        If lblIdEstudioCategria.Text <> "" Then
            Response.Redirect("EstablecerRelAmenazaControl.aspx?IdAmenaza=" & CStr(IdAmenaza) & "&IdEmpresa=" & Request("IdEmpresa") & "&IdEstudioCategoria=" & CStr(idEstudioCategoria) & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("EstablecerRelAmenazaControl.aspx?IdAmenaza=" & CStr(IdAmenaza) & "&IdEmpresa=" & Request("IdEmpresa") & "&IdEstudio=" & lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fecha: 27 de Octubre del 2010
    ''' Descripción: Regresa a la pantalla de amenazas.
    ''' </summary>
    Protected Sub btnVolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVolver.Click
        Dim intIdEmpresa As Integer
        Dim IdAmenaza As Integer
        intIdEmpresa = Request("IdEmpresa")
        IdAmenaza = Request("IdAmenaza")
        If lblIdEstudioCategria.Text <> "" Then
            Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & CStr(intIdEmpresa) & "&IdEstudioCategoria=" & CStr(idEstudioCategoria) & "&IdEstudio=" & lblIdEstudio.Text)
        Else
            Response.Redirect("ListarAmenazas.aspx?IdEmpresa=" & CStr(intIdEmpresa) & "&IdEstudio=" & lblIdEstudio.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fecha: 26 de Julio de 2011
    ''' Métodos que se encarga de controlar el acceso a las actividades que se pueden realizar 
    ''' en la pantalla de Listar Relaciones de Amenaza con Control
    ''' </summary>
    Private Sub gvListaRelAmenazaControl_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvListaRelAmenazaControl.RowDataBound
        If e.Row.RowType = DataControlRowType.DataRow Then
            Dim sesion As Sesion = CType(Session.Item(WebCambios.DATOS_SESION), Sesion)
            Select Case sesion.IdPerfil
                Case 3, 6 'Control de Cambios, Lector
                    Dim lkbEliminarRelacion As LinkButton = CType(e.Row.FindControl("lnkEliminarRelacion"), LinkButton)
                    lkbEliminarRelacion.Enabled = False
            End Select
        End If
    End Sub

End Class
