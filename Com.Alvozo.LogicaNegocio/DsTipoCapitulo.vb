' Attaches handlers to the typed table's row-changing and column-changing events via Handles, but
' neither handler takes any action, so edits pass through unaltered.
Partial Public Class DsTipoCapitulo

    Partial Public Class TblTipoCapituloDataTable

        Private Sub TblTipoCapituloDataTable_TblTipoCapituloRowChanging(ByVal sender As System.Object, ByVal e As TblTipoCapituloRowChangeEvent) Handles Me.TblTipoCapituloRowChanging

        End Sub

        Private Sub TblTipoCapituloDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

            ' Matching by column name singles out only the idTipoCapitulo column's changes.
            If e.Column.ColumnName = Me.idTipoCapituloColumn.ColumnName Then

            End If

        End Sub

    End Class

End Class
