' Adds handlers to the typed table's row-changing and column-changing events; neither handler
' changes rows or proposed values, so edits pass through unchanged.
Partial Class DsRiesgoAmenazaEstudio
    Partial Class TblRiesgoAmenazaEstudioDataTable

        Private Sub TblRiesgoAmenazaEstudioDataTable_TblRiesgoAmenazaEstudioRowChanging(ByVal sender As System.Object, ByVal e As Com.Alvozo.LogicaNegocio.DsRiesgoAmenazaEstudio.TblRiesgoAmenazaEstudioRowChangeEvent) Handles Me.TblRiesgoAmenazaEstudioRowChanging

        End Sub

        ''' <summary>
        ''' DataTable raises ColumnChanging before each proposed value is stored.
        ''' </summary>
        Private Sub TblRiesgoAmenazaEstudioDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The match is by column name text, not by column object.
            If (e.Column.ColumnName = Me.idRiesgoAmenazaEstudioColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
