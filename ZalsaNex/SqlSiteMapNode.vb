''' <summary>
''' A site map node of SqlSiteMapProvider; its Key is the idPagina of the page.
''' </summary>
Public Class SqlSiteMapNode
    Inherits SiteMapNode

    Public Sub New(ByVal provider As SiteMapProvider, ByVal key As String, ByVal url As String, ByVal title As String, ByVal description As String)
        MyBase.New(provider, key, url, title, description)
    End Sub

End Class
