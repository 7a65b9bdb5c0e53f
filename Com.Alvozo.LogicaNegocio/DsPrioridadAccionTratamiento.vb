' Extends the typed data table with handlers that run before a row or column value is committed,
' so code placed here can inspect or reject an edit before it is stored.
Partial Class DsPrioridadAccionTratamiento
    Partial Class TBLPrioridadAccionTratamientoDataTable

        Private Sub TBLPrioridadAccionTratamientoDataTable_TBLPrioridadAccionTratamientoRowChanging(ByVal sender As System.Object, ByVal e As TBLPrioridadAccionTratamientoRowChangeEvent) Handles Me.TBLPrioridadAccionTratamientoRowChanging

        End Sub

        ''' <summary>
        ''' ColumnChanging fires for each single field edit, before the value is stored; the value
        ''' being set is in e.ProposedValue.
        ''' </summary>
        Private Sub TBLPrioridadAccionTratamientoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to idPrioridad enter this branch.
            If (e.Column.ColumnName = Me.idPrioridadColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
