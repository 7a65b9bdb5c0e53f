' Adds handlers for the TblTipoPerdida data table's row-changing and column-changing events, which
' the table raises before an edit is applied.
Partial Class DsTipoPerdida
    Partial Class TblTipoPerdidaDataTable

        Private Sub TblTipoPerdidaDataTable_TblTipoPerdidaRowChanging(ByVal sender As System.Object, ByVal e As TblTipoPerdidaRowChangeEvent) Handles Me.TblTipoPerdidaRowChanging

        End Sub

        Private Sub TblTipoPerdidaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches only edits to the idTipoPerdida column, compared by column name.
            If (e.Column.ColumnName = Me.idTipoPerdidaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
