' Hooks the row-changing and column-changing events of the typed dataset's TblEstudioControl
' table; as written, neither handler alters or rejects a change.
Partial Class DsEstudioControl
    Partial Class TblEstudioControlDataTable

        Private Sub TblEstudioControlDataTable_TblEstudioControlRowChanging(ByVal sender As System.Object, ByVal e As TblEstudioControlRowChangeEvent) Handles Me.TblEstudioControlRowChanging

        End Sub

        Private Sub TblEstudioControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Detects edits to idEstudioControl by comparing column names, not column objects.
            If (e.Column.ColumnName = Me.idEstudioControlColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
