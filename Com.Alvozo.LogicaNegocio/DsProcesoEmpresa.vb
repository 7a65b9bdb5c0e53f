' Hooks the row-changing and column-changing events of the typed TblProcesoEmpresa table within
' the DsProcesoEmpresa dataset; neither handler alters or rejects a change.
Partial Class DsProcesoEmpresa
    Partial Class TblProcesoEmpresaDataTable

        Private Sub TblProcesoEmpresaDataTable_TblProcesoEmpresaRowChanging(ByVal sender As System.Object, ByVal e As TblProcesoEmpresaRowChangeEvent) Handles Me.TblProcesoEmpresaRowChanging

        End Sub

        Private Sub TblProcesoEmpresaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches the id column by comparing column names rather than column object
            ' references.
            If (e.Column.ColumnName = Me.idProcesoEmpresaColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
