#Region "Imports"

Imports System.Collections.Generic
Imports System.Collections.Specialized
Imports System.Configuration.Provider
Imports System.Data
Imports System.Data.Common
Imports System.Web
Imports System.Web.Caching
Imports System.Web.Configuration
Imports System.Web.Hosting
Imports System.Web.Security
Imports Microsoft.VisualBasic.ApplicationServices
Imports Com.Alvozo.Core.Seguridad.Dao

#End Region

Public Class SqlSiteMapProvider
    Inherits StaticSiteMapProvider

#Region "Error Messages"

    Private Const _errmsg1 As String = "Missing node ID"
    Private Const _errmsg2 As String = "Duplicate node ID"
    Private Const _errmsg3 As String = "Missing parent ID"
    Private Const _errmsg4 As String = "Invalid parent ID"
    Private Const _errmsg5 As String = "Empty or missing connectionStringName"
    Private Const _errmsg6 As String = "Missing connection "
    Private Const _errmsg7 As String = "Empty connection "
    Private Const _errmsg8 As String = "Invalid sqlCacheDependency"

#End Region

    Private Const _cacheDependencyName As String = "__SiteMapCacheDependency"

    Private _indexID As Integer
    Private _indexTitle As Integer
    Private _indexUrl As Integer

    Private _nodes As New Dictionary(Of Integer, SiteMapNode)(16)
    Private ReadOnly _lock As New Object()
    Private _root As SiteMapNode

    Public Overrides Sub Initialize(ByVal name As String, ByVal config As NameValueCollection)

        ' Verify that config isn't null
        If IsNothing(config) Then Throw New ArgumentNullException("config")

        ' Assign the provider a default name if it doesn't have one
        If String.IsNullOrEmpty(name) Then name = "SqlSiteMapProvider"

        ' Add a default "description" attribute to config if the
        ' attribute doesn't exist or is empty
        If String.IsNullOrEmpty(config("description")) Then
            config.Remove("description")
            config.Add("description", "SQL site map provider")
        End If

        ' Call the base class's Initialize method
        MyBase.Initialize(name, config)
        ' Mono's base class reads securityTrimmingEnabled but leaves it in config.
        config.Remove("securityTrimmingEnabled")

        ' Throw an exception if unrecognized attributes remain
        If config.Count > 0 Then
            Dim attr As String = config.GetKey(0)
            If Not (String.IsNullOrEmpty(attr)) Then _
                Throw New ProviderException("Unrecognized attribute: " & attr)
        End If
    End Sub

    Public Overrides Function BuildSiteMap() As SiteMapNode

        ' Return immediately if this method has been called before
        SyncLock _lock

            If Not IsNothing(_root) Then Return _root

            ' Query the database for site map nodes
            Dim sitemapDao As SiteMapDao = SiteMapDao.ObtenerInstancia
            Dim ds As DataSet = sitemapDao.ObtenerPaginas
            Dim siteMapNode As SiteMapNode
            Dim row As DataRow

            ' Create the root SiteMapNode and add it to the site map
            _root = New SqlSiteMapNode(Me, CStr(0), "URL", "TITLE", "DESCRIPTION")
            AddNode(_root, Nothing)

            ' Create a SiteMapNode for each row of the pages table
            For Each row In ds.Tables(0).Rows
                siteMapNode = CreateSiteMapNodeFromDataRow(row)
                AddNode(siteMapNode, _root)
            Next
            Return _root
        End SyncLock
    End Function

    Protected Overrides Function GetRootNodeCore() As SiteMapNode
        SyncLock _lock
            BuildSiteMap()
            Return _root
        End SyncLock
    End Function

    Private Function CreateSiteMapNodeFromDataRow(ByVal dr As DataRow) As SiteMapNode

        Dim id As Integer = CInt(dr("idPagina"))

        ' Make sure the node ID is unique
        If _nodes.ContainsKey(id) Then Throw New ProviderException(_errmsg2)


        Dim title As String = CStr(dr("nombre"))
        Dim url As String = CStr(dr("rutaCompleta"))
        Dim description As String = ""
        ' Create a SiteMapNode
        Dim node As SiteMapNode = New SqlSiteMapNode(Me, id.ToString, url, title, description)

        ' Record the node in the _nodes dictionary
        _nodes.Add(id, node)
        Return node
    End Function

    Public Sub OnSiteMapChanged(ByVal key As String, ByVal item As Object, ByVal reason As CacheItemRemovedReason)

        SyncLock _lock
            ' As long as the item removed from the cache was the site map
            ' dependency object, flush the site map
            If key = _cacheDependencyName And reason = CacheItemRemovedReason.DependencyChanged Then
                Clear()
                _nodes.Clear()
                _root = Nothing
            End If
        End SyncLock
    End Sub

    Public Overrides Function IsAccessibleToUser(ByVal context As HttpContext, ByVal node As SiteMapNode) As Boolean

        ' Get the current SqlSiteMapNode
        Dim sqlNode As SqlSiteMapNode = DirectCast(node, SqlSiteMapNode)

        Dim sesionActual As Sesion = DirectCast(context.Session(WebCambios.DATOS_SESION), Sesion)

        If node.Url.Contains("Logout.aspx") Then
            Return True
        End If
        If sesionActual.Paginas.ContainsKey(Convert.ToInt32(sqlNode.Key)) Then
            Return True
        End If
        Return False

    End Function

End Class
