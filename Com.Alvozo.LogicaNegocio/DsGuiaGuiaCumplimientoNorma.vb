' Extends the generated typed dataset table with handlers, wired through Handles, for its
' row-changing and column-changing events, which fire before a proposed change reaches the row.
Partial Class DsGuiaGuiaCumplimientoNorma
    Partial Public Class TblGuiaGuiaCumplimientoNormaDataTable

        ''' <summary>
        ''' Raised before a row is added, changed or deleted; e.Action tells which.
        ''' </summary>
        Private Sub TblGuiaGuiaCumplimientoNormaDataTable_TblGuiaGuiaCumplimientoNormaRowChanging(ByVal sender As System.Object, ByVal e As TblGuiaGuiaCumplimientoNormaRowChangeEvent) Handles Me.TblGuiaGuiaCumplimientoNormaRowChanging

        End Sub

        Private Sub TblGuiaGuiaCumplimientoNormaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the changing column by its name string, which is case-sensitive under the
            ' default Option Compare Binary.
            If (e.Column.ColumnName = Me.idGuiaCumplimientoNormaColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
