' Extends the typed DataSet's area table with handlers attached to its row-changing and
' column-changing events; both handlers let the change go through unaltered.
Partial Public Class DsEscenarioArea
    Partial Public Class TblEscenarioAreaDataTable

        Private Sub TblEscenarioAreaDataTable_TblEscenarioAreaRowChanging(ByVal sender As System.Object, ByVal e As TblEscenarioAreaRowChangeEvent) Handles Me.TblEscenarioAreaRowChanging

        End Sub

        Private Sub TblEscenarioAreaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The comparison is by column name, so it holds only when the column being changed is
            ' the table's id column.
            If (e.Column.ColumnName = Me.idEscenarioAreaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
