' Attaches handlers to the TblRecordatorioBcp table's row-changing and column-changing events,
' which fire before a change is applied.
Partial Class DsRecordatorioBcp
    Partial Class TblRecordatorioBcpDataTable

        Private Sub TblRecordatorioBcpDataTable_TblRecordatorioBcpRowChanging(ByVal sender As System.Object, ByVal e As TblRecordatorioBcpRowChangeEvent) Handles Me.TblRecordatorioBcpRowChanging

        End Sub

        Private Sub TblRecordatorioBcpDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matched by column name, so only edits to idAlertaBcp reach this branch.
            If (e.Column.ColumnName = Me.idAlertaBcpColumn.ColumnName) Then
            End If

        End Sub

    End Class
End Class
