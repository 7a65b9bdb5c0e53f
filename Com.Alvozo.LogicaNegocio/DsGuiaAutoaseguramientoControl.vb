' Extends the typed dataset's table class with handlers bound by Handles to its own row-changing
' and column-changing events, which fire before a change is committed; neither handler alters the
' row or cancels the change.
Partial Class DsGuiaAutoaseguramientoControl
    Partial Class TblGuiaAutoaseguramientoControlDataTable

        Private Sub TblGuiaAutoaseguramientoControlDataTable_TblGuiaAutoaseguramientoControlRowChanging(ByVal sender As System.Object, ByVal e As TblGuiaAutoaseguramientoControlRowChangeEvent) Handles Me.TblGuiaAutoaseguramientoControlRowChanging

        End Sub

        Private Sub TblGuiaAutoaseguramientoControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the column by name, so only edits to the identifier column reach this
            ' branch.
            If (e.Column.ColumnName = Me.idGuiaAutoaseguramientoControlColumn.ColumnName) Then
            End If

        End Sub

    End Class
End Class
