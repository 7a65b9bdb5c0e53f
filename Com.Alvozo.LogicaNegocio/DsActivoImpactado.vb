' Extends the typed dataset's table class with handlers for its row-changing and column-changing
' events, which run before a change is applied; neither handler alters the row.
Partial Class DsActivoImpactado
    Partial Class TblActivoImpactadoDataTable

        Private Sub TblActivoImpactadoDataTable_TblActivoImpactadoRowChanging(ByVal sender As System.Object, ByVal e As TblActivoImpactadoRowChangeEvent) Handles Me.TblActivoImpactadoRowChanging

        End Sub

        ''' <summary>
        ''' Matches the changed column to idActivo by column name, but the matching branch does
        ''' nothing.
        ''' </summary>
        Private Sub TblActivoImpactadoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idActivoColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
