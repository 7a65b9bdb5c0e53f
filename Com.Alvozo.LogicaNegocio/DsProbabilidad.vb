Partial Class DsProbabilidad
    Partial Class tblProbabilidadDataTable

        Private Sub tblProbabilidadDataTable_tblProbabilidadRowChanging(ByVal sender As System.Object, ByVal e As tblProbabilidadRowChangeEvent) Handles Me.tblProbabilidadRowChanging

        End Sub

        Private Sub tblProbabilidadDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Comparing column names singles out edits to the idProbabilidad column among every
            ' column change raised for this table.
            If (e.Column.ColumnName = Me.idProbabilidadColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
