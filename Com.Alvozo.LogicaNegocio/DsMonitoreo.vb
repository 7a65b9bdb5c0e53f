' Hooks, through Handles, into this dataset table's row-changing and column-changing events, which
' fire before a row or column value is committed, so a change can be checked first.
Partial Class DsMonitoreo
    Partial Class TblMonitoreoDataTable

        Private Sub TblMonitoreoDataTable_TblMonitoreoRowChanging(ByVal sender As System.Object, ByVal e As TblMonitoreoRowChangeEvent) Handles Me.TblMonitoreoRowChanging

        End Sub

        Private Sub TblMonitoreoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the changing column by name against the idMonitoreo column.
            If (e.Column.ColumnName = Me.idMonitoreoColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
