' Extends the dataset's typed table with handlers wired through Handles clauses to its
' row-changing and column-changing events, which ADO.NET raises before a change is applied.
Partial Class DsTipoAreaMonitoreo
    Partial Class TblTipoAreaMonitoreoDataTable

        Private Sub TblTipoAreaMonitoreoDataTable_TblTipoAreaMonitoreoRowChanging(ByVal sender As System.Object, ByVal e As TblTipoAreaMonitoreoRowChangeEvent) Handles Me.TblTipoAreaMonitoreoRowChanging

        End Sub

        Private Sub TblTipoAreaMonitoreoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the changing column by name, not by object reference.
            If (e.Column.ColumnName = Me.idTipoAreaHistoricoBcpColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
