' Extends the typed TblCuentaPucDataTable inside DsCuentaPuc by attaching handlers, through
' Handles clauses, to the table's row-changing and column-changing events.
Partial Class DsCuentaPuc
    Partial Class TblCuentaPucDataTable

        Private Sub TblCuentaPucDataTable_TblCuentaPucRowChanging(ByVal sender As System.Object, ByVal e As TblCuentaPucRowChangeEvent) Handles Me.TblCuentaPucRowChanging

        End Sub

        Private Sub TblCuentaPucDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' ColumnChanging fires before the proposed value is stored; comparing ColumnName
            ' separates idCuentaPuc edits from changes to every other column.
            If (e.Column.ColumnName = Me.idCuentaPucColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
