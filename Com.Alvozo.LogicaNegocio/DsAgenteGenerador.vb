Partial Class DsAgenteGenerador
    Partial Class TblAgenteGeneradorDataTable

        ''' <summary>
        ''' Bound through the Handles clause, this runs before a row of this table is changed and
        ''' returns without altering the row.
        ''' </summary>
        Private Sub TblAgenteGeneradorDataTable_TblAgenteGeneradorRowChanging(ByVal sender As System.Object, ByVal e As TblAgenteGeneradorRowChangeEvent) Handles Me.TblAgenteGeneradorRowChanging

        End Sub

        ''' <summary>
        ''' Raised before a proposed column value is stored; the test below singles out edits to the
        ''' idAgente column by comparing column names.
        ''' </summary>
        Private Sub TblAgenteGeneradorDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAgenteColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
