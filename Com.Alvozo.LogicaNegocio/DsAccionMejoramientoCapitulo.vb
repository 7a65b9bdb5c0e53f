' Extends the typed DataSet's nested table with handlers for its row-changing and column-changing
' events, singling out edits to the idAccionMejoramientoAuditoria column.
Partial Class DsAccionMejoramientoCapitulo
    Partial Class TblAccionMejoramientoCapituloDataTable

        Private Sub TblAccionMejoramientoCapituloDataTable_TblAccionMejoramientoCapituloRowChanging(ByVal sender As System.Object, ByVal e As TblAccionMejoramientoCapituloRowChangeEvent) Handles Me.TblAccionMejoramientoCapituloRowChanging

        End Sub

        ''' <summary>
        ''' Raised before a column value is stored, so e.ProposedValue holds the incoming value
        ''' while the row still has the old one.
        ''' </summary>
        Private Sub TblAccionMejoramientoCapituloDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idAccionMejoramientoAuditoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
