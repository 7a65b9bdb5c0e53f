' Adds handlers to the typed dataset's alert table for its row-changing and column-changing
' events, which fire before each change is applied.
Partial Class DsAlerta

    Partial Class TblAlertaDataTable

        Private Sub TblAlertaDataTable_TblAlertaRowChanging(ByVal sender As System.Object, ByVal e As TblAlertaRowChangeEvent) Handles Me.TblAlertaRowChanging

        End Sub

        Private Sub TblAlertaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares by column name to pick out changes to idAlerta.
            If (e.Column.ColumnName = Me.idAlertaColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
