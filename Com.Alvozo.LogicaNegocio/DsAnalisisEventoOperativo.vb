' Hooks the typed dataset's analysis table into its row-changing and column-changing events; both
' handlers leave rows and values unchanged.
Partial Public Class DsAnalisisEventoOperativo
    Partial Public Class TblAnalisisEventoOperativoDataTable

        ''' <summary>
        ''' The typed table raises this before a row change is applied; returning without touching e
        ''' lets the change go ahead.
        ''' </summary>
        Private Sub TblAnalisisEventoOperativoDataTable_TblAnalisisEventoOperativoRowChanging(ByVal sender As System.Object, ByVal e As TblAnalisisEventoOperativoRowChangeEvent) Handles Me.TblAnalisisEventoOperativoRowChanging

        End Sub

        Private Sub TblAnalisisEventoOperativoDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles MyBase.ColumnChanging
            ' Matching by column name means only edits to the idEventoOperativo column enter this
            ' block.
            If (e.Column.ColumnName = Me.idEventoOperativoColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
