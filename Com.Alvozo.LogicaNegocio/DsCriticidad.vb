' Extends the typed dataset's TblCriticidad table with handlers wired through Handles to its
' row-changing and column-changing events, which the table raises before a change is committed.
Partial Class DsCriticidad
    Partial Class TblCriticidadDataTable

        Private Sub TblCriticidadDataTable_TblCriticidadRowChanging(ByVal sender As System.Object, ByVal e As TblCriticidadRowChangeEvent) Handles Me.TblCriticidadRowChanging

        End Sub

        Private Sub TblCriticidadDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The column is matched by name against idCriticidadColumn.
            If (e.Column.ColumnName = Me.idCriticidadColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
