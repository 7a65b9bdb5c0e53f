' Hooks the nested table's row-changing and column-changing events, which fire before an edit is
' committed. The column handler only checks whether the identifier column is being changed, and
' neither handler alters or cancels anything, so every edit passes through unchanged.
Partial Class DsHallazgoCumplimientoControl

    Partial Class TblHallazgoCumplimientoControlDataTable

        Private Sub TblHallazgoCumplimientoControlDataTable_TblHallazgoCumplimientoControlRowChanging(ByVal sender As System.Object, ByVal e As TblHallazgoCumplimientoControlRowChangeEvent) Handles Me.TblHallazgoCumplimientoControlRowChanging

        End Sub

        Private Sub TblHallazgoCumplimientoControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            If (e.Column.ColumnName = Me.idHallazgoCumplimientoControlColumn.ColumnName) Then
            End If

        End Sub

    End Class

End Class
