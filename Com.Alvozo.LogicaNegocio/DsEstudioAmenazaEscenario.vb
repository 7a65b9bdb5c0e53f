' Extends the typed dataset's table with handlers that the table raises before a row or a single
' column value changes; as shown, neither handler alters the change.
Partial Public Class DsEstudioAmenazaEscenario
    Partial Public Class TblEstudioAmenazaEscenarioDataTable

        ''' <summary>
        ''' Raised before each row change is applied; the empty body lets it proceed unchanged.
        ''' </summary>
        Private Sub TblEstudioAmenazaEscenarioDataTable_TblEstudioAmenazaEscenarioRowChanging(ByVal sender As System.Object, ByVal e As TblEstudioAmenazaEscenarioRowChangeEvent) Handles Me.TblEstudioAmenazaEscenarioRowChanging

        End Sub

        Private Sub TblEstudioAmenazaEscenarioDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only edits to the id column enter this branch.
            If (e.Column.ColumnName = Me.idEstudioAmenazaEscenarioColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
