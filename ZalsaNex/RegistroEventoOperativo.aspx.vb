#Region "Imports"
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
#End Region

Public Class RegistroEventoOperativo
    Inherits System.Web.UI.Page

#Region "Constante y Atributos"
    Private idEmpresa As Integer
    Private idEventoOperativo As Integer
#End Region

#Region "Metodos"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not IsPostBack Then

            'Validar Empresa
            If Not IsNothing(Request("IdEmpresa")) Then
                ' The request value converts implicitly to Integer; a non-numeric value throws
                ' here.
                idEmpresa = Request("IdEmpresa")
                'Se busca el nombre de la empresa dado el Id pasado en el Query String
                CargarNombreEmpresa(idEmpresa)
            End If
            'Se asigna el id de la empresa a un label oculto
            Me.lblIdEmpresa.Text = idEmpresa

            'Validar EventosOperativos
            If Not IsNothing(Request("IdEventoOperativo")) Then
                idEventoOperativo = Request("IdEventoOperativo")
            End If

            'Se asigna el id del evento operativo a un label oculto
            Me.lblIdEventoOperativo.Text = If(IsNothing(Request("IdEventoOperativo")), "", idEventoOperativo.ToString())

        End If

        ' Runs on every request because the fields start at zero each time; the ids survive
        ' postbacks only through the label text kept in view state.
        If Me.lblIdEmpresa.Text <> "" Then

            'Se recupera el Id de la empresa
            idEmpresa = CInt(Me.lblIdEmpresa.Text)
            'Se configura la URL de la imagen y el texto del enlace
            Me.imgInformacionGeneral.PostBackUrl = "InformacionGeneral.aspx?IdEmpresa=" & idEmpresa
            Me.imgLinea_Area_Categoria.PostBackUrl = "Linea_Area_Categoria.aspx?IdEmpresa=" & idEmpresa
            Me.imgPUC_Productos.PostBackUrl = "PUC_Productos.aspx?IdEmpresa=" & idEmpresa

            'Se deshabilitan los enlaces
            Me.imgLinea_Area_Categoria.Enabled = False
            Me.imgPUC_Productos.Enabled = False

            'Se deshabilitan los enlaces
            Me.lnkLinea_Area_Categoria.Enabled = False
            Me.lnkPUC_Productos.Enabled = False

        End If

        ' Must follow the company block: it reuses idEmpresa set there, overrides the three URLs
        ' and re-enables the steps once an event id exists.
        If Me.lblIdEventoOperativo.Text <> "" Then

            'Se recupera el Id del evento operativo
            idEventoOperativo = CInt(Me.lblIdEventoOperativo.Text)
            'Se configura la URL de la imagen y el texto del enlace
            Me.imgInformacionGeneral.PostBackUrl = "InformacionGeneral.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo
            Me.imgLinea_Area_Categoria.PostBackUrl = "Linea_Area_Categoria.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo
            Me.imgPUC_Productos.PostBackUrl = "PUC_Productos.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo

            'Se habilitan los enlaces
            Me.imgLinea_Area_Categoria.Enabled = True
            Me.imgPUC_Productos.Enabled = True

            'Se habilitan los enlaces
            Me.lnkLinea_Area_Categoria.Enabled = True
            Me.lnkPUC_Productos.Enabled = True

        End If

    End Sub

    Private Sub CargarNombreEmpresa(ByVal IdEmpresa As Integer)
        Dim _configuracionEmpresa As IConfiguracionEmpresa
        Dim ds As DsEmpresa
        _configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ds = _configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row; an id with no matching company leaves no row 0 and throws.
        Me.lblNombreEmpresa.Text = ds.tblEmpresa(0).nombreEmpresa
    End Sub

    Protected Sub lnkInformacionGeneral_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkInformacionGeneral.Click
        ' A nonzero id counts as True, so zero means no event yet. Response.Redirect ends the
        ' response, so the line after the If runs only when there is no event.
        If idEventoOperativo Then
            Response.Redirect("InformacionGeneral.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
        Response.Redirect("InformacionGeneral.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkLinea_Area_Categoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkLinea_Area_Categoria.Click
        If idEventoOperativo Then
            Response.Redirect("Linea_Area_Categoria.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
        Response.Redirect("Linea_Area_Categoria.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub lnkPUC_Productos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkPUC_Productos.Click
        If idEventoOperativo Then
            Response.Redirect("PUC_Productos.aspx?IdEmpresa=" & idEmpresa & "&IdEventoOperativo=" & idEventoOperativo)
        End If
        Response.Redirect("PUC_Productos.aspx?IdEmpresa=" & idEmpresa)
    End Sub

    Protected Sub btnVolver_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnVolver.Click
        ' Click handlers run after Page_Load, so idEmpresa has already been restored from the
        ' label.
        Response.Redirect("ListarEventosRiesgoOperativo.aspx?IdEmpresa=" & idEmpresa)
    End Sub

#End Region

End Class
