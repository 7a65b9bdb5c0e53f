' Attaches handlers to the typed model table's row-changing and column-changing events, which fire
' before a proposed value is committed.
Option Strict Off
Option Explicit On

Partial Class DsModelo
    Partial Class TblModeloDataTable

        Private Sub TblModeloDataTable_TblModeloRowChanging(ByVal sender As System.Object, ByVal e As TblModeloRowChangeEvent) Handles Me.TblModeloRowChanging

        End Sub

        Private Sub TblModeloDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, so only proposed changes to idModelo reach this branch.
            If (e.Column.ColumnName = Me.idModeloColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
