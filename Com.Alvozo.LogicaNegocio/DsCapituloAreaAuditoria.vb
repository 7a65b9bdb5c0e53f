' Attaches handlers to the typed audit-area chapter table's row-changing and column-changing
' events, which fire before a change is stored; neither handler alters the row or the proposed
' value.
Partial Public Class DsCapituloAreaAuditoria

    Partial Public Class TblCapituloAreaAuditoriaDataTable

        Private Sub TblCapituloAreaAuditoriaDataTable_TblCapituloAreaAuditoriaRowChanging(ByVal sender As System.Object, ByVal e As TblCapituloAreaAuditoriaRowChangeEvent) Handles Me.TblCapituloAreaAuditoriaRowChanging

        End Sub

        ''' <summary>
        ''' Runs before each proposed column value is stored; the test compares names, so it matches
        ''' only edits to the id column.
        ''' </summary>
        Private Sub TblCapituloAreaAuditoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idCapituloAreaAuditoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
