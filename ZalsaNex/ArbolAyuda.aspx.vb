' Builds the help topic tree from every topic row and opens the branch for a requested topic. Rows
' with idPadre 0 become root nodes, and LlenarRama adds their children recursively, each level
' ordered by orden. Each node carries its topic id as Value and links to ContenidoAyuda.aspx in
' the "CONTENIDO" target. After the whole tree is built, it is collapsed, and BuscarNodo finds the
' node for the IdTema in the query string so that node and its path can be expanded.
Imports System.Web.UI.WebControls
Imports Com.Alvozo.Core
Imports Com.Alvozo.Core.Ayuda


Public Class ArbolAyuda
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Stays 0 when IdTema is absent or empty, which skips the selection step.
        Dim IdTema As Integer = 0

        If (Request("IdTema") <> "") Then
            IdTema = CInt(Request("IdTema"))
        End If

        LlenarTemas(IdTema)
    End Sub


#Region "Metodos Privados"

    Private Sub LlenarTemas(ByVal IdTema)

        Dim sistemaAyuda As New SistemaAyuda
        Dim dsAyuda As DsAyuda = sistemaAyuda.ConsultarTemasAyuda()
        Dim resultados As DataRow()
        ' Only topics with idPadre 0 are roots; the second argument sorts them by orden.
        resultados = dsAyuda.TemaAyuda.Select("idPadre = " & 0, "orden")

        For Each temaPadre As DataRow In resultados
            ' The constructor arguments are text, value, image URL, navigate URL and target, so
            ' clicking opens the topic's content in the CONTENIDO target.
            Dim nodoPadre As New TreeNode(temaPadre("titulo"), temaPadre("idTema"), "", DireccionEdicion(temaPadre("idTema")), "CONTENIDO")
            tvAyuda.Nodes.Add(nodoPadre)
            LlenarRama(temaPadre("idTema"), nodoPadre, dsAyuda)
        Next

        ' Collapsing first means only the requested topic's path ends up open.
        tvAyuda.CollapseAll()

        If (IdTema > 0) Then
            'solo si seleciona un tema del menu de ayuda
            resultados = dsAyuda.TemaAyuda.Select("IdTema=" & IdTema)

            If (resultados.Length > 0) Then
                Dim nodo As TreeNode = Nothing
                ' Searches each root's subtree in order and stops at the first match.
                For Each n As TreeNode In Me.tvAyuda.Nodes
                    nodo = BuscarNodo(n, IdTema)
                    If (Not IsNothing(nodo)) Then Exit For
                Next

                If (Not IsNothing(nodo)) Then
                    ' This opens the whole subtree below the topic. Every ancestor up to the
                    ' root is expanded as well.
                    nodo.ExpandAll()
                    nodo.Expand()

                    Dim padre As TreeNode = nodo.Parent
                    While (Not IsNothing(padre))
                        padre.Expand()
                        padre = padre.Parent
                    End While
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' llena arbol de ayuda
    ''' </summary>
    Private Sub LlenarRama(ByVal idPadre As Integer, ByVal nodoPadre As TreeNode, ByVal ayuda As DsAyuda)

        Dim resultados As DataRow()
        ' Runs one query per topic, recursing depth-first so each node gets its subtree before its
        ' next sibling.
        resultados = ayuda.TemaAyuda.Select("idPadre = " & idPadre, "orden")

        For Each tema As DataRow In resultados
            Dim nodo As New TreeNode(tema("titulo"), tema("idTema"), "", DireccionEdicion(tema("idTema")), "CONTENIDO")
            nodoPadre.ChildNodes.Add(nodo)
            LlenarRama(tema("idTema"), nodo, ayuda)
        Next
    End Sub

    ''' <summary>
    ''' For idTema 12 this gives "ContenidoAyuda.aspx?IdTema=12".
    ''' </summary>
    Private Function DireccionEdicion(ByVal idTema As Integer)
        Return ("ContenidoAyuda.aspx?IdTema=" & idTema)
    End Function

    ''' <summary>
    ''' Depth-first search that checks the node itself before its children, returning the first node
    ''' whose Value equals IdTema, or Nothing.
    ''' </summary>
    Private Function BuscarNodo(ByVal nodo As TreeNode, ByVal IdTema As Integer) As TreeNode
        'Valida si este es el tema buscado
        If (CDbl(nodo.Value) = IdTema) Then Return nodo

        Dim encontrado As TreeNode = Nothing

        'busca dentro de los hijos del tema recibido
        If (nodo.ChildNodes.Count > 0) Then
            For Each n As TreeNode In nodo.ChildNodes
                encontrado = BuscarNodo(n, IdTema)
                If (Not IsNothing(encontrado)) Then Return encontrado
            Next
        End If

        Return Nothing
    End Function

#End Region

End Class
