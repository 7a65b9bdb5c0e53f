Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Web.UI.WebControls

Partial Public Class EditarZona
    Inherits BasePage

    ''' <summary>
    ''' Runs on every request: hides the business-error control, then on first load only fills the
    ''' form, so that user edits survive postbacks. With no IdZona in the request the form stays
    ''' blank and works as an add form.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ucErroresLN.Visible = False
        If Not IsPostBack Then
            If Not IsNothing(Request.Params("IdZona")) Then
                'carga la zona que desea editar
                CargarZona(CInt(Request.Params("IdZona")))
            End If
            If Not IsNothing(Request("IdEmpresa")) Then
                'carga el nombre de la empresa
                CargarNombreEmpresa(CInt(Request("IdEmpresa")))
            End If
            Permisos()
        End If
    End Sub

    Private Sub Permisos()
        Dim datosSesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)


        ' Profiles 3 and 6 may still open and view the page, but both add buttons are disabled for
        ' them.
        Select Case datosSesion.IdPerfil
            Case 3, 6 'No es tanta información cambia poco se puede ingresar desde la versión web
                'Deshabilita la funcionalidad de adicionar y adicionar otra zona
                btnAgregarZona.Enabled = False
                btnAdicionarOtraZona.Enabled = False
        End Select


    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads row 0 of the returned dataset, so the service must return the company's row for
        ' this id.
        lblNombreEmpresa.Text = empresa.tblEmpresa.Item(0).nombreEmpresa
    End Sub

    Private Sub CargarZona(ByVal IdZona As Integer)

        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        
        Dim zona As DsZonaGeografica

        zona = servicio.CargarZona(IdZona)

        txtNombreZona.Text = zona.TblZonaGeografica.Item(0).nombreZona
        ' The code column can be null, and in that case the textbox keeps its markup value instead
        ' of being set.
        If Not zona.TblZonaGeografica.Item(0).IscodigoNull Then
            txtCodigo.Text = zona.TblZonaGeografica.Item(0).codigo
        End If

    End Sub
  
    'agrega o guarda la informacion de la zona
    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregarZona.Click

        Dim servicio As IConfiguracionEmpresa
        Dim zona As New DsZonaGeografica

        ' A single empty row is added first, so index 0 is valid for every assignment below.
        zona.TblZonaGeografica.AddTblZonaGeograficaRow(zona.TblZonaGeografica.NewTblZonaGeograficaRow)


        lblIdZona.Text = Request.Params("IdZona")

        ' When the request has an IdZona, that id is sent with the save; otherwise 0 is sent.
        If lblIdZona.Text <> "" Then
            zona.TblZonaGeografica(0).idZona = CInt(lblIdZona.Text)
            zona.TblZonaGeografica(0).nombreZona = lblNombreZona.Text
        Else
            zona.TblZonaGeografica(0).idZona = 0
        End If
        lblIdEmpresa.Text = Request("IdEmpresa")
        ' A missing or non-numeric IdEmpresa makes CInt throw here, before any save is attempted.
        zona.TblZonaGeografica(0).idEmpresa = CInt(lblIdEmpresa.Text)
        zona.TblZonaGeografica(0).nombreZona = txtNombreZona.Text


        zona.TblZonaGeografica(0).codigo = txtCodigo.Text

        servicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Only ExceptionLogicaNegocio is caught and shown in the error control; any other
        ' exception propagates out of the handler.
        Try
            servicio.GuardarZona(zona)
            lblExito.Text = String.Format(CStr(GetGlobalResourceObject("Idioma", "lblExito")))
            lblExito.Visible = True
            'oculta los controles para que se puedan editar los cambios realizdos y no se agregue un nuevo registro
            btnAgregarZona.Visible = False
            ' After a successful save, the add button is replaced by add-another, and cancel is
            ' replaced by back.
            btnAdicionarOtraZona.Visible = True
            btnCancelar.Visible = False
            btnVolver.Visible = True
        Catch ex As ExceptionLogicaNegocio
            ucErroresLN.Visible = True
            ucErroresLN.llenarErrores(ex)
            ' On failure, the add button stays available so the user can correct the input and
            ' retry.
            btnAgregarZona.Visible = True
            btnAdicionarOtraZona.Visible = False
        End Try


    End Sub

    'al hacer click en cancelar se redirecciona a la pagina guardada en sesion para volver
    Protected Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Response.Redirect(CStr(Session("paginaVolver")))
    End Sub
  
    Protected Sub btnAdicionarOtraZona_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAdicionarOtraZona.Click

        Dim idEmpresa As Integer
        idEmpresa = CInt(Request("IdEmpresa"))
        ' The redirect carries only IdEmpresa, so the page reopens blank in add mode for the same
        ' company.
        Response.Redirect("EditarZona.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click

        Dim idEmpresa As Integer
        idEmpresa = CInt(Request("IdEmpresa"))
        ' Returns to the zone list filtered by the same company.
        Response.Redirect("ListarZonas.aspx?IdEmpresa=" & idEmpresa)
    End Sub


End Class
