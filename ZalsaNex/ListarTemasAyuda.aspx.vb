' Shows all help topics as a tree whose nodes link to the edit page. Topics with idPadre 0 become
' roots. LlenarRama then recursively adds each topic's direct children under its node, sorting
' each level by orden and using a single DsAyuda fetched per call.
Imports Com.Alvozo.Core.Ayuda
Imports Com.Alvozo.Core
Imports Com.Alvozo.LogicaNegocio
''' <summary>
''' Página para el listado de los temas de ayuda
''' </summary>
Partial Public Class ListarTemasAyuda
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LlenarTemas()
    End Sub

    Private Sub LlenarTemas()
        Dim dtsAyuda As DsAyuda
        Dim sistemaAyuda As New SistemaAyuda
        dtsAyuda = sistemaAyuda.ConsultarTemasAyuda()
        ' Primero, seleccionamos los tema principales (los que no tienen padre)
        Dim drTemasPadre() As DataRow
        ' A topic is shown only if its chain of idPadre values leads to a root with idPadre 0.
        drTemasPadre = dtsAyuda.TemaAyuda.Select("idPadre = " & 0, "orden")
        Dim tvnNodo As TreeNode
        For Each rowTemaPadre As DataRow In drTemasPadre
            ' Arguments are text, value, image URL, navigate URL and target: the title, the id, no
            ' image, and a link to the edit page.
            tvnNodo = New TreeNode(CStr(rowTemaPadre("titulo")), CStr(rowTemaPadre("idTema")), "", CStr(DireccionEdicion(CInt(rowTemaPadre("idTema")))), "")
            tvAyuda.Nodes.Add(tvnNodo)
            LlenarRama(CInt(rowTemaPadre("idTema")), tvnNodo, dtsAyuda)
        Next
    End Sub

    Private Sub LlenarRama(ByVal idPadre As Integer, ByVal nodoPadre As TreeNode, ByVal ayuda As DsAyuda)
        ' Seleccionamos los hijos directos del padre pasado como parámetro
        Dim drHijos() As DataRow
        drHijos = ayuda.TemaAyuda.Select("idPadre = " & idPadre, "orden")
        Dim tvnNodo As TreeNode
        For Each rowHijo As DataRow In drHijos
            tvnNodo = New TreeNode(CStr(rowHijo("titulo")), CStr(rowHijo("idTema")), "", CStr(DireccionEdicion(CInt(rowHijo("idTema")))), "")
            nodoPadre.ChildNodes.Add(tvnNodo)
            LlenarRama(CInt(rowHijo("idTema")), tvnNodo, ayuda)
        Next
    End Sub

    Private Function DireccionEdicion(ByVal idTema As Integer) As Object
        ' For example, idTema 7 gives "EditarTemaAyuda.aspx?idTema=7", which EditarTemaAyuda reads
        ' on its first load.
        Return "EditarTemaAyuda.aspx?idTema=" & idTema
    End Function

    Protected Sub btnAgregar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAgregar.Click
        ' No idTema is passed, so the edit page opens empty for a new topic.
        Response.Redirect("EditarTemaAyuda.aspx")
    End Sub
End Class
