' Adds handlers, wired by Handles clauses, to the typed objetivo control table's row-changing and
' column-changing events; neither changes the row or the proposed value.
Partial Class DsObjetivoControl
    Partial Class TblObjetivoControlDataTable

        Private Sub TblObjetivoControlDataTable_TblObjetivoControlRowChanging(ByVal sender As System.Object, ByVal e As TblObjetivoControlRowChangeEvent) Handles Me.TblObjetivoControlRowChanging

        End Sub

        Private Sub TblObjetivoControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The column is matched by name against idObjetivo, but the branch is empty, so every
            ' proposed value passes through unchanged.
            If (e.Column.ColumnName = Me.idObjetivoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
