' Extends the typed vulnerability table with handlers bound by Handles to its row-changing and
' column-changing events, neither of which alters the incoming values.
Partial Class DsVulnerabilidad
    Partial Class TblVulnerabilidadDataTable

        Private Sub TblVulnerabilidadDataTable_TblVulnerabilidadRowChanging(ByVal sender As Object, ByVal e As TblVulnerabilidadRowChangeEvent) Handles Me.TblVulnerabilidadRowChanging

        End Sub

        Private Sub TblVulnerabilidadDataTable_ColumnChanging(ByVal sender As Object, ByVal e As Global.System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matching is by column name, so only edits to the idVulnerabilidad column enter this
            ' branch.
            If (e.Column.ColumnName = Me.idVulnerabilidadColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
