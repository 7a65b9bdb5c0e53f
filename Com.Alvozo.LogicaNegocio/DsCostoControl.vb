' Hooks handlers onto the typed table's RowChanging and ColumnChanging events, which the DataTable
' raises before a row or column value change is committed.
Imports System.Data.OleDb
Partial Class DsCostoControl
    Partial Class TblCostoControlDataTable

        Private Sub TblCostoControlDataTable_TblCostoControlRowChanging(ByVal sender As System.Object, ByVal e As TblCostoControlRowChangeEvent) Handles Me.TblCostoControlRowChanging

        End Sub

        Private Sub TblCostoControlDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names, so only edits to the idFactorCostoControl column enter this
            ' branch.
            If (e.Column.ColumnName = Me.idFactorCostoControlColumn.ColumnName) Then

            End If

        End Sub

    End Class

End Class
