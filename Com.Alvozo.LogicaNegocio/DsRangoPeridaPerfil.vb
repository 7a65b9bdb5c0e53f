' Hooks the typed range table's row-changing and column-changing events; the column handler tests
' whether the changing column is idRango, and neither handler alters the row, the value or the
' change.
Partial Class DsRangoPeridaPerfil
    Partial Class TblRangoPerdidaPerfilDataTable

        Private Sub TblRangoPerdidaPerfilDataTable_TblRangoPerdidaPerfilRowChanging(ByVal sender As System.Object, ByVal e As TblRangoPerdidaPerfilRowChangeEvent) Handles Me.TblRangoPerdidaPerfilRowChanging

        End Sub

        Private Sub TblRangoPerdidaPerfilDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idRangoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
