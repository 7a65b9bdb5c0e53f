' Adds handlers to the typed dataset's TblAmenaza table for its row-changing and column-changing
' events, which fire before a proposed change is stored in the table.
Partial Class DsAmenaza
    Partial Class TblAmenazaDataTable

        Private Sub TblAmenazaDataTable_TblAmenazaRowChanging(ByVal sender As System.Object, ByVal e As TblAmenazaRowChangeEvent) Handles Me.TblAmenazaRowChanging

        End Sub

        Private Sub TblAmenazaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names, so only a change proposed for idAmenaza enters this branch.
            If (e.Column.ColumnName = Me.idAmenazaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
