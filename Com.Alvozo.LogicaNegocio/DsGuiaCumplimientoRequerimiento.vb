' Hooks handlers into the typed table's own row-changing and column-changing events through
' Handles Me; neither handler alters the row or the proposed value.
Partial Class DsGuiaCumplimientoRequerimiento
    Partial Public Class TblGuiaCumplimientoRequerimientoDataTable

        Private Sub TblGuiaCumplimientoRequerimientoDataTable_TblGuiaCumplimientoRequerimientoRowChanging(ByVal sender As Object, ByVal e As TblGuiaCumplimientoRequerimientoRowChangeEvent) Handles Me.TblGuiaCumplimientoRequerimientoRowChanging

        End Sub

        Private Sub TblGuiaCumplimientoRequerimientoDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to the idGuiaCumplimientoRequerimiento column
            ' reach this branch.
            If (e.Column.ColumnName = Me.idGuiaCumplimientoRequerimientoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
