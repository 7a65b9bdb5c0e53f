' Extends the typed dataset's table with row-changing and column-changing handlers, which leave
' every proposed change as it is.
Partial Class DsCategoriaBcp
    Partial Class TblCategoriaBcpDataTable

        Private Sub TblCategoriaBcpDataTable_TblCategoriaBcpRowChanging(ByVal sender As Object, ByVal e As TblCategoriaBcpRowChangeEvent) Handles Me.TblCategoriaBcpRowChanging

        End Sub

        Private Sub TblCategoriaBcpDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The match is by name, so only changes to the idCategoriaBcp column pass this test.
            If (e.Column.ColumnName = Me.idCategoriaBcpColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
