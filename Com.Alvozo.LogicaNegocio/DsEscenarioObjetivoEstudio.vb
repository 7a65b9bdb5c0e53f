' Hooks the typed table's row-changing and column-changing events; neither handler changes or
' rejects any edit.
Partial Class DsEscenarioObjetivoEstudio

    Partial Class TblEscenarioObjetivoEstudioDataTable

        ''' <summary>
        ''' The empty body lets every row change go ahead.
        ''' </summary>
        Private Sub TblEscenarioObjetivoEstudioDataTable_TblEscenarioObjetivoEstudioRowChanging(ByVal sender As System.Object, ByVal e As TblEscenarioObjetivoEstudioRowChangeEvent) Handles Me.TblEscenarioObjetivoEstudioRowChanging

        End Sub

        ''' <summary>
        ''' Matches the id column by name, but even on a match the proposed value stands.
        ''' </summary>
        Private Sub TblEscenarioObjetivoEstudioDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idEscenarioObjetivoEstudioColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class
