' Extends the typed dataset's table with handlers for its row-changing and column-changing events,
' which fire before a change is applied; neither handler currently alters the row or the proposed
' value.
Partial Public Class DsEstudioAmenazaAgente
    Partial Public Class TblEstudioAmenazaAgenteDataTable

        Private Sub TblEstudioAmenazaAgenteDataTable_TblEstudioAmenazaAgenteRowChanging(ByVal sender As System.Object, ByVal e As TblEstudioAmenazaAgenteRowChangeEvent) Handles Me.TblEstudioAmenazaAgenteRowChanging

        End Sub

        Private Sub TblEstudioAmenazaAgenteDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matching is by column name, so only edits to the idEstudioAmenazaAgente column enter
            ' this branch, and the branch takes no action.
            If (e.Column.ColumnName = Me.idEstudioAmenazaAgenteColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
