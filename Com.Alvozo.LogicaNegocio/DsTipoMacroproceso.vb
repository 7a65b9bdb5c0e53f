' Subscribes to the typed table's row-changing and column-changing events, singles out edits to
' the IDTIPOMACRO column, and leaves every proposed value unchanged.
Partial Class DsTipoMacroproceso

    Partial Public Class TblTipoMacroprocesoDataTable


        Private Sub TblTipoMacroprocesoDataTable_TblTipoMacroprocesoRowChanging(ByVal sender As System.Object, ByVal e As TblTipoMacroprocesoRowChangeEvent) Handles Me.TblTipoMacroprocesoRowChanging

        End Sub

        Private Sub TblMacroprocesoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the column by its name rather than by the column object; nothing in the
            ' branch changes e.ProposedValue, so the edit goes through as given.
            If (e.Column.ColumnName = Me.IDTIPOMACROColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
