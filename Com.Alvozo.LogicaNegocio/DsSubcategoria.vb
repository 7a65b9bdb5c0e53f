' Attaches handlers to the subcategory-risk table's row-changing and column-changing events, which
' the table raises during edits; neither handler alters the row or proposed value.
Partial Class DsSubcategoria
    Partial Class TblSubcategoriaRiesgoDataTable

        Private Sub TblSubcategoriaRiesgoDataTable_TblSubcategoriaRiesgoRowChanging(ByVal sender As System.Object, ByVal e As TblSubcategoriaRiesgoRowChangeEvent) Handles Me.TblSubcategoriaRiesgoRowChanging

        End Sub

        Private Sub TblSubcategoriaRiesgoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names, so only edits to the idSubcategoriaRiesgo column enter this
            ' branch.
            If (e.Column.ColumnName = Me.idSubcategoriaRiesgoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
