' Extends the typed dataset's impact table with handlers that subscribe, through Handles, to its
' row-changing and column-changing events, which fire before a proposed value or row change is
' committed.
Partial Class DsImpacto
    Partial Class TblImpactoDataTable

        Private Sub TblImpactoDataTable_TblImpactoRowChanging(ByVal sender As System.Object, ByVal e As TblImpactoRowChangeEvent) Handles Me.TblImpactoRowChanging

        End Sub

        Private Sub TblImpactoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idImpactoColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
