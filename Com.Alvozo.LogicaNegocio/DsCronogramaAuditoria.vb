' Attaches handlers to the audit schedule table's row-changing and column-changing events; neither
' handler changes the row or the proposed value.
Partial Class DsCronogramaAuditoria
    Partial Public Class TblCronogramaAuditoriaDataTable

        Private Sub TblCronogramaAuditoriaDataTable_TblCronogramaAuditoriaRowChanging(ByVal sender As System.Object, ByVal e As TblCronogramaAuditoriaRowChangeEvent) Handles Me.TblCronogramaAuditoriaRowChanging

        End Sub

        Private Sub TblCronogramaAuditoriaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares by column name, so only edits to idCronograma reach this branch.
            If (e.Column.ColumnName = Me.idCronogramaColumn.ColumnName) Then

            End If

        End Sub

    End Class

End Class
