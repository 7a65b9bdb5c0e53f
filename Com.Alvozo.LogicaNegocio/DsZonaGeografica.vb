' Extends the typed dataset's geographic zone table with handlers wired through Handles clauses to
' its row-changing and column-changing events.
Partial Class DsZonaGeografica
    Partial Class TblZonaGeograficaDataTable

        Private Sub TblZonaGeograficaDataTable_TblZonaGeograficaRowChanging(ByVal sender As System.Object, ByVal e As TblZonaGeograficaRowChangeEvent) Handles Me.TblZonaGeograficaRowChanging

        End Sub

        Private Sub TblZonaGeograficaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares by column name, so only edits to the idZona column take this branch.
            If (e.Column.ColumnName = Me.idZonaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
