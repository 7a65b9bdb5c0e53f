' Hooks the typed table's row-changing and column-changing events; the column handler tests, by
' column name, whether the value being changed belongs to the id column.
Partial Class DsEstudioAmenazaControl
    Partial Class TblEstudioAmenazaControlDataTable

        Private Sub TblEstudioAmenazaControlDataTable_TblEstudioAmenazaControlRowChanging(ByVal sender As System.Object, ByVal e As TblEstudioAmenazaControlRowChangeEvent) Handles Me.TblEstudioAmenazaControlRowChanging

        End Sub

        ''' <summary>
        ''' The Handles clause wires this in, so it runs before each proposed value is stored in any
        ''' column of this table.
        ''' </summary>
        Private Sub TblEstudioAmenazaControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEstudioAmenazaControlColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
