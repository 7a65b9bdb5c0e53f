' Hooks the amenaza-control table's row-changing and column-changing events, which fire before a
' row or column value is committed.
#Region "Partial Contenedor"

Partial Class DsAmenazaControl

    Partial Class TblAmenazaControlDataTable

        Private Sub TblAmenazaControlDataTable_TblAmenazaControlRowChanging(ByVal sender As System.Object, ByVal e As TblAmenazaControlRowChangeEvent) Handles Me.TblAmenazaControlRowChanging

        End Sub

        Private Sub TblAmenazaControlDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches by column name, singling out changes to the id column.
            If (e.Column.ColumnName = Me.idAmenazaControlColumn.ColumnName) Then
            End If
        End Sub

    End Class

End Class

#End Region
