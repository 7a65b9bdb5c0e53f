' Hooks the effectiveness table's own row-changing and column-changing events through Handles, so
' both handlers run before each proposed change is applied.
Partial Class DsEfectividadTratamiento
    Partial Class TblEfectividadTratamientoDataTable

        Private Sub TblEfectividadTratamientoDataTable_TblEfectividadTratamientoRowChanging(ByVal sender As System.Object, ByVal e As TblEfectividadTratamientoRowChangeEvent) Handles Me.TblEfectividadTratamientoRowChanging

        End Sub

        Private Sub TblEfectividadTratamientoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names, so only proposed changes to idEfectividad enter this branch.
            If (e.Column.ColumnName = Me.idEfectividadColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
