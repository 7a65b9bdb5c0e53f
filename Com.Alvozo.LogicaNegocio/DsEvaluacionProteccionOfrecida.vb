' Hooks the typed table's row-changing and column-changing events, which fire before an edit is
' accepted, so proposed values can be checked there.
Partial Class DsEvaluacionProteccionOfrecida
    Partial Class TblEvaluacionProteccionOfrecidaDataTable

        Private Sub TblEvaluacionProteccionOfrecidaDataTable_TblEvaluacionProteccionOfrecidaRowChanging(ByVal sender As System.Object, ByVal e As TblEvaluacionProteccionOfrecidaRowChangeEvent) Handles Me.TblEvaluacionProteccionOfrecidaRowChanging

        End Sub

        Private Sub TblEvaluacionProteccionOfrecidaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matching by column name limits this branch to proposed changes of the
            ' idEstudioAmenaza column.
            If (e.Column.ColumnName = Me.idEstudioAmenazaColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
