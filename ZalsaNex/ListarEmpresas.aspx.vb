Imports System.Web.UI.WebControls
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports System.Drawing
Imports Com.Alvozo.Comunes

Partial Public Class ListarEmpresas
    Inherits BasePage

    ''' <summary>
    ''' opcion general para guardar el id de la empresa
    ''' la cual fue seleccionada.
    ''' </summary>
    Public Shared idEmpresa As Integer = -1

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Se agrega btnAgregar La nueva función establecer la empresa (Se pasa la palomita a hacer administrador)
            btnAgregar.Visible = False
            EstablecerTipoEmpresa()
            ValidarParametrosDeAdministrador()

            If Not IsNothing(Request("IdEmpresa")) Then
                idEmpresa = Request("IdEmpresa")
                lblIdEmpresa.Text = idEmpresa

                For Each filaActual As GridViewRow In gvEmpresa.Rows
                    If (filaActual.Cells.Item(1).Text = idEmpresa) Then
                        gvEmpresa.SelectedIndex = filaActual.RowIndex
                        Exit For
                    End If
                Next

            End If

            activarEnlaces()
            If gvEmpresa.SelectedIndex = -1 Then
                gvEmpresa.SelectedIndex = 0
                lblIdEmpresa.Text = gvEmpresa.SelectedValue
            End If

        End If


    End Sub

    ' Se agrega metodo para establecer el tipo de empresa
    ' DECIDIMOS QUE YA NO SE PUEDAN AGREGAR MAS EMPRESAS (MARZ-13-2012)
    Private Sub EstablecerTipoEmpresa()

    End Sub

    Private Sub ValidarParametrosDeAdministrador()
        LlenarDatosEmpresas()

    End Sub


    ''' <summary>
    ''' Llena los datos referente a 
    ''' las empresas en el gridview
    ''' </summary>
    Private Sub LlenarDatosEmpresas()
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)

        Dim empresas As DataSet
        Dim oDaoEmpresa As Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        oDaoEmpresa = New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        empresas = oDaoEmpresa.EmpresaPorUsuario(sesion.IdUsuario)

        gvEmpresa.DataSource = empresas
        gvEmpresa.DataBind()


        btnReporte.Enabled = empresas.Tables(0).Rows.Count > 0

    End Sub

    ''' <summary>
    ''' Acitva o desactiva los encalces de los modulos
    ''' dependiendo del tipo de usuario
    ''' </summary>
    Protected Sub activarEnlaces()
        Dim sesion As Sesion = Session(WebCambios.DATOS_SESION)

        lnkUrlModuloBCP.Enabled = False
        lnkUrlModuloConfiguracion.Enabled = False
        lnkUrlModuloConsolidado.Enabled = False
        lnkUrlModuloRERO.Enabled = False
        lnkUrlModuloSGR.Enabled = False
        lnkUrlModuloAuditoria.Enabled = False

        btnAgregar.Visible = False

        Select Case sesion.IdPerfil
            Case Enumerados.Perfil.Contralor
                lnkUrlModuloSGR.Enabled = True
            Case Enumerados.Perfil.UsuarioRegistroEstudio, Enumerados.Perfil.UsuarioServicioAlCliente
                lnkUrlModuloRERO.Enabled = True
            Case Enumerados.Perfil.UsuarioConfiguracionBCP, Enumerados.Perfil.UsuarioEjecucionBCP
                lnkUrlModuloBCP.Enabled = True
            Case Enumerados.Perfil.UsuarioAnalistaAuditoria, Enumerados.Perfil.UsuarioJefeAuditoria
                lnkUrlModuloAuditoria.Enabled = True
            Case Else
                lnkUrlModuloBCP.Enabled = True
                lnkUrlModuloConfiguracion.Enabled = True
                lnkUrlModuloConsolidado.Enabled = True
                lnkUrlModuloRERO.Enabled = True
                lnkUrlModuloSGR.Enabled = True
                lnkUrlModuloAuditoria.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' atiende a la acción ocacionada al presionar el boton:
    ''' btnAgregar, para crear una nueva empresa
    ''' </summary>
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        Response.Redirect("EditarEmpresa.aspx")
    End Sub

    ''' <summary>
    ''' atiende a la acción ocacionada al presionar el boton:
    ''' btnReporte, para generar un reporte de empresas
    ''' </summary>
    Protected Sub btnReporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReporte.Click
        Response.Redirect("../Reportes/ConfiguracionEmpresa/ReporteEmpresas.aspx")
    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloConfiguracion
    ''' redirige al modulo de Configuración
    ''' </summary>
    Protected Sub lnkUrlModuloConfiguracion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloConfiguracion.Click
        If lblIdEmpresa.Text = "" Then
        Else
            Response.Redirect("ElementosConfiguracionSistema.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloAdmonUsuarios
    ''' redirige al modulo de Administración de Usuarios
    ''' </summary>
    Protected Sub lnkUrlModuloAdmonUsuarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloAdmonUsuarios.Click
        Response.Redirect("PaginaSeguridad.aspx?IdEmpresa=" & lblIdEmpresa.Text)

    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloSGR
    ''' redirige al modulo de SGR
    ''' </summary>
    Protected Sub lnkUrlModuloSGR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloSGR.Click
        If lblIdEmpresa.Text = "" Then
        Else
            Response.Redirect("ListarEstudios.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloConsolidado
    ''' redirige al modulo de Consolidado de Riesgo
    ''' </summary>
    Protected Sub lnkUrlModuloConsolidado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloConsolidado.Click

        If lblIdEmpresa.Text = "" Then
        Else
            Response.Redirect("../ConsolidadoRiesgo/SeleccionVistaConsolidadoRiesgo.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If

    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloAuditoria
    ''' redirige al modulo de Auditoría
    ''' </summary>
    Protected Sub lnkUrlModuloAuditoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloAuditoria.Click
        If lblIdEmpresa.Text = "" Then
        Else
            Response.Redirect("../PlaneacionAuditoria/PaginaPrincipalAuditoria.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloRERO
    ''' redirige al modulo de RERO
    ''' </summary>
    Protected Sub lnkUrlModuloRERO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloRERO.Click
        If lblIdEmpresa.Text = "" Then
        Else
            Response.Redirect("../RERO/PaginaRERO.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Atiende a la acción ocacionada al presionar en 
    ''' el enlace de: lnkUrlModuloBCP
    ''' redirige al modulo de BCP
    ''' </summary>
    Protected Sub lnkUrlModuloBCP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUrlModuloBCP.Click
        If lblIdEmpresa.Text = "" Then
        Else
            Response.Redirect("../BCP/PaginaPrincipalBCP.aspx?IdEmpresa=" & lblIdEmpresa.Text)
        End If
    End Sub

    ''' <summary>
    ''' Atiende a la acción en que se vincula los datos
    ''' Al GridView gvEmpresa
    ''' </summary>
    ''' <param name="sender">Incluye el GridView</param>
    ''' <param name="e">Incluye la fila actual</param>
    ''' <history>
    ''' 17/01/2012      Internacionalización del texto de relación.
    ''' </history>
    Private Sub gvEmpresa_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles gvEmpresa.RowDataBound

        If (e.Row.RowType = DataControlRowType.DataRow) Then
            Dim valorRelacion As Object

            valorRelacion = e.Row.DataItem("Relacion")

            If (valorRelacion = "P") Then
                e.Row.ForeColor = Color.DarkGreen
                e.Row.Cells(3).Text = Me.GetLocalResourceObject("Principal")
            ElseIf (valorRelacion = "S") Then
                e.Row.ForeColor = Color.GreenYellow
                e.Row.Cells(3).Text = Me.GetLocalResourceObject("Subordinada")
            ElseIf (valorRelacion = "E") Then
                e.Row.ForeColor = Color.Gray
                e.Row.Cells(3).Text = Me.GetLocalResourceObject("Ejemplo")
            End If

        End If

    End Sub

    ''' <summary>
    ''' atiende a la acción ocacionada al seleccionar 
    ''' un  nuevo item del gvEmpresa
    ''' </summary>
    Private Sub gvEmpresa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvEmpresa.SelectedIndexChanged
        Dim varSesion As Sesion


        varSesion = Session(WebCambios.DATOS_SESION)

        If IsNothing(varSesion) Then
            lblIdEmpresa.Text = ""
        Else
            If varSesion.IdEmpresa = 0 Then
                lblIdEmpresa.Text = ""
            Else
                lblIdEmpresa.Text = varSesion.IdEmpresa
            End If
        End If

        If gvEmpresa.SelectedIndex <> -1 Then
            lblIdEmpresa.Text = gvEmpresa.SelectedValue
        End If

        activarEnlaces()
    End Sub

    ''' <summary>
    ''' atiende a la acción ocacionada al seleccionar 
    ''' un nuevo item del gvEmpresa
    ''' </summary>    
    Private Sub gvEmpresa_SelectedIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewSelectEventArgs) Handles gvEmpresa.SelectedIndexChanging
        lblIdEmpresa.Text = gvEmpresa.Rows(e.NewSelectedIndex).Cells(1).Text
    End Sub

End Class
