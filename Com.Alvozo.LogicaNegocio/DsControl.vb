' Hooks the control table's row-changing and column-changing events, with the column handler
' picking out edits to the idControl column by comparing column names.
Partial Public Class DsControl
    Partial Class TblControlDataTable

        Private Sub TblControlDataTable_TblControlRowChanging(ByVal sender As Object, ByVal e As TblControlRowChangeEvent) Handles Me.TblControlRowChanging

        End Sub

        Private Sub TblControlDataTable_ColumnChanging(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idControlColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
