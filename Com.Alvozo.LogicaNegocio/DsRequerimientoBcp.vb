' Hooks the typed requirement table's row-changing and column-changing events, with handlers that
' leave rows and their proposed values unchanged.
Partial Class DsRequerimientoBcp
    Partial Class TblRequerimientoBcpDataTable

        Private Sub TblRequerimientoBcpDataTable_TblRequerimientoBcpRowChanging(ByVal sender As System.Object, ByVal e As TblRequerimientoBcpRowChangeEvent) Handles Me.TblRequerimientoBcpRowChanging

        End Sub

        ''' <summary>
        ''' Raised before a new value is stored in any column; the branch below matches only the id
        ''' column, by name.
        ''' </summary>
        Private Sub TblRequerimientoBcpDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idRequerimientoBcpColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
