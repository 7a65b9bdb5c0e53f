' Hooks the typed table's row-changing and column-changing events; neither handler alters values
' or rejects a change, so edits pass through unaltered.
Option Strict On
Option Explicit On

Partial Public Class DsHallazgoCumplimientoNorma
    Partial Class TblHallazgoCumplimientoNormaDataTable

        ''' <summary>
        ''' Raised before a row in this table changes; with an empty body the change proceeds as
        ''' submitted.
        ''' </summary>
        Private Sub TblHallazgoCumplimientoNormaDataTable_TblHallazgoCumplimientoNormaRowChanging(ByVal sender As System.Object, ByVal e As TblHallazgoCumplimientoNormaRowChangeEvent) Handles Me.TblHallazgoCumplimientoNormaRowChanging

        End Sub

        Private Sub TblHallazgoCumplimientoNormaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares by column name, so this is true only for edits to the id column; nothing is
            ' done in that case.
            If (e.Column.ColumnName = Me.idHallazgoCumplimientoNormaColumn.ColumnName) Then
            End If
        End Sub

    End Class


End Class
