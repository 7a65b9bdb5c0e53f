' Hooks the subcategory table's row-changing and column-changing events in this generated typed
' DataSet; neither handler changes the proposed row or value.
Partial Class DsEventoSubcategoria
    Partial Class TblEventoSubcategoriaDataTable

        Private Sub TblEventoSubcategoriaDataTable_TblEventoSubcategoriaRowChanging(ByVal sender As System.Object, ByVal e As TblEventoSubcategoriaRowChangeEvent) Handles Me.TblEventoSubcategoriaRowChanging

        End Sub

        ''' <summary>
        ''' ColumnChanging fires before the new value is stored, while it is still in
        ''' e.ProposedValue.
        ''' </summary>
        Private Sub TblEventoSubcategoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEventoSubcategoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
