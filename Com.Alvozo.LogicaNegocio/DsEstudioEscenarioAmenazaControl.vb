' Handles the typed data table's row-changing and column-changing events, which run before a
' change is committed; neither handler alters the row or blocks the change.
Partial Public Class DsEstudioEscenarioAmenazaControl
    Partial Class TblEstudioEscenarioAmenazaControlDataTable

        ''' <summary>
        ''' Empty body, so every row change proceeds unchanged.
        ''' </summary>
        Private Sub TblEstudioEscenarioAmenazaControlDataTable_TblEstudioEscenarioAmenazaControlRowChanging(ByVal sender As System.Object, ByVal e As TblEstudioEscenarioAmenazaControlRowChangeEvent) Handles Me.TblEstudioEscenarioAmenazaControlRowChanging

        End Sub

        Private Sub TblEstudioEscenarioAmenazaControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares by column name, so only edits to the idEstudioEscenarioAmenazaControl
            ' column enter this branch.
            If (e.Column.ColumnName = Me.idEstudioEscenarioAmenazaControlColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
