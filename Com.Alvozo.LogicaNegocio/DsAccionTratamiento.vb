' Hooks the TblAccionTratamiento table's row-changing and column-changing events inside the typed
' dataset's partial class; the column handler only compares the changing column's name with
' idAccionTratamiento's, changing no values.
Partial Class DsAccionTratamiento
    Partial Class TblAccionTratamientoDataTable

        Private Sub TblAccionTratamientoDataTable_TblAccionTratamientoRowChanging(ByVal sender As System.Object, ByVal e As TblAccionTratamientoRowChangeEvent) Handles Me.TblAccionTratamientoRowChanging

        End Sub

        Private Sub TblAccionTratamientoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAccionTratamientoColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
