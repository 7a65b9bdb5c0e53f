' Hooks handlers onto the row-changing and column-changing events of the typed
' TblAreaOrganizacional table, which ADO.NET raises before a proposed change is committed.
Partial Public Class DsAreaOrganizacional
    Partial Public Class TblAreaOrganizacionalDataTable

        Private Sub TblAreaOrganizacionalDataTable_TblAreaOrganizacionalRowChanging(ByVal sender As System.Object, ByVal e As TblAreaOrganizacionalRowChangeEvent) Handles Me.TblAreaOrganizacionalRowChanging

        End Sub

        Private Sub TblAreaOranizacionalDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The columns are matched by name, so the branch runs only when the column being
            ' changed is this table's idArea column.
            If (e.Column.ColumnName = Me.idAreaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
