' Extends the typed DataSet's category table through a partial class, using Handles to receive the
' row-changing and column-changing events the table raises before a change is committed.
Partial Public Class DsRequerimientoCategoria
    Partial Class TblRequerimientoCategoriaDataTable

        Private Sub TblRequerimientoCategoriaDataTable_TblRequerimientoCategoriaRowChanging(ByVal sender As System.Object, ByVal e As TblRequerimientoCategoriaRowChangeEvent) Handles Me.TblRequerimientoCategoriaRowChanging

        End Sub

        Private Sub TblRequerimientoCategoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The check compares column names, not column objects, so any changing column whose
            ' name equals the id column's name matches.
            If (e.Column.ColumnName = Me.idRequerimientoCategoriaColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
