''' <summary>
''' The master page of the internal pages (MenuSGR is nested in it).
''' </summary>
Public Class LayoutInterno
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' The help topic parameter of the page shown (TemaAyuda.parametro), set by the pages.
    ''' </summary>
    Public Property ParametroAyuda As String

    ''' <summary>
    ''' Keeps the page the user came from in Session("paginaVolver"), where the pages' cancel and
    ''' back buttons return.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack AndAlso Request.UrlReferrer IsNot Nothing AndAlso Request.UrlReferrer.AbsolutePath <> Request.Url.AbsolutePath Then
            Session("paginaVolver") = Request.UrlReferrer.PathAndQuery
        End If
    End Sub

End Class
