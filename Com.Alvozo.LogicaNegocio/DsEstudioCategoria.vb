' Hooks the typed table's row-changing and column-changing events, which fire before a proposed
' value is committed, and leaves every change as proposed.
Partial Class DsEstudioCategoria
    Partial Class TblEstudioCategoriaDataTable
        Private Sub TblEstudioCategoriaDataTable_TblEstudioCategoriaRowChanging(ByVal sender As System.Object, ByVal e As Com.Alvozo.LogicaNegocio.DsEstudioCategoria.TblEstudioCategoriaRowChangeEvent) Handles Me.TblEstudioCategoriaRowChanging

        End Sub

        Private Sub TblEstudioCategoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matching is by column name, so only edits to the idEstudioCategoria column enter
            ' this branch.
            If (e.Column.ColumnName = Me.idEstudioCategoriaColumn.ColumnName) Then
            End If
        End Sub
    End Class
End Class
