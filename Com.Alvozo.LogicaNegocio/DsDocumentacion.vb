' Attaches handlers to the documentation table's row-changing and column-changing events, which
' the table raises before a proposed change is committed.
Partial Class DsDocumentacion
    Partial Class TblDocumentacionDataTable

        Private Sub TblDocumentacionDataTable_TblDocumentacionRowChanging(ByVal sender As Object, ByVal e As TblDocumentacionRowChangeEvent) Handles Me.TblDocumentacionRowChanging

        End Sub

        Private Sub TblDocumentacionDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches on the column's name string, not the column object itself.
            If (e.Column.ColumnName = Me.idDocumentacionColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
