' Extends the typed dataset's TblEventoActivoDataTable partial class with handlers wired by
' Handles to its row-changing and column-changing events, which fire before a change is committed,
' comparing the changing column against idEventoActivo.
Partial Class DsEventoActivo
    Partial Class TblEventoActivoDataTable

        Private Sub TblEventoActivoDataTable_TblEventoActivoRowChanging(ByVal sender As System.Object, ByVal e As TblEventoActivoRowChangeEvent) Handles Me.TblEventoActivoRowChanging

        End Sub

        Private Sub TblEventoActivoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEventoActivoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
