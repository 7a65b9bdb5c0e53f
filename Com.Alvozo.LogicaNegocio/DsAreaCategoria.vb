' Hooks the area-category table's row-changing and column-changing events through Handles clauses,
' and neither handler alters the row or the proposed value.
Partial Class DsAreaCategoria
    Partial Class TblAreaCategoriaDataTable

        Private Sub TblAreaCategoriaDataTable_TblAreaCategoriaRowChanging(ByVal sender As System.Object, ByVal e As TblAreaCategoriaRowChangeEvent) Handles Me.TblAreaCategoriaRowChanging

        End Sub

        Private Sub TblAreaCategoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the changing column to the idAreaCategoria column by name.
            If (e.Column.ColumnName = Me.idAreaCategoriaColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
