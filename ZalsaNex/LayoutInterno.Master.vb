''' <summary>
''' The master page of the internal pages (MenuSGR is nested in it).
''' </summary>
Public Class LayoutInterno
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' The help topic parameter of the page shown (TemaAyuda.parametro), set by the pages.
    ''' </summary>
    Public Property ParametroAyuda As String

    Protected WithEvents mnuPrincipal As Global.System.Web.UI.WebControls.Menu

    ''' <summary>
    ''' Keeps the page the user came from in Session("paginaVolver"), where the pages' cancel and
    ''' back buttons return.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack AndAlso Request.UrlReferrer IsNot Nothing AndAlso Request.UrlReferrer.AbsolutePath <> Request.Url.AbsolutePath Then
            Session("paginaVolver") = Request.UrlReferrer.PathAndQuery
        End If
    End Sub

    ''' <summary>
    ''' Each menu entry opens its page for the signed-in user's company, as the start pages after login do
    ''' (the pages read their company from IdEmpresa).
    ''' </summary>
    Private Sub mnuPrincipal_MenuItemDataBound(ByVal sender As Object, ByVal e As MenuEventArgs) Handles mnuPrincipal.MenuItemDataBound
        Dim sesion As Sesion = CType(Session(WebCambios.DATOS_SESION), Sesion)
        e.Item.NavigateUrl &= "?IdEmpresa=" & sesion.IdEmpresa
    End Sub

End Class
