' Adds two private handlers to the typed dataset's table class, wired by Handles to the table's
' row-changing and column-changing events, which fire before a change is accepted.
Partial Public Class DsEventoCargo
    Partial Public Class TblEventoCargoDataTable

        Private Sub TblEventoCargoDataTable_TblEventoCargoRowChanging(ByVal sender As System.Object, ByVal e As TblEventoCargoRowChangeEvent) Handles Me.TblEventoCargoRowChanging

        End Sub

        Private Sub TblEventoCargoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names rather than column objects.
            If (e.Column.ColumnName = Me.idEventoCargoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
