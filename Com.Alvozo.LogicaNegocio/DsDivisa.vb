' Extends the typed DsDivisa dataset by handling TblDivisa row-change and column-change events;
' both handlers have empty bodies, so edits proceed unchanged.
Partial Class DsDivisa

    Partial Class TblDivisaDataTable

        Private Sub TblDivisaDataTable_TblDivisaRowChanging(ByVal sender As System.Object, ByVal e As TblDivisaRowChangeEvent) Handles Me.TblDivisaRowChanging

        End Sub

        Private Sub TblDivisaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the changing column to idDivisa by name, not by column reference.
            If (e.Column.ColumnName = Me.idDivisaColumn.ColumnName) Then

            End If

        End Sub

    End Class

End Class
