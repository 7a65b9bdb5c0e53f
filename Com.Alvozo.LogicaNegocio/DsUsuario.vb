' Hooks the user-study table's ColumnChanging event, which ADO.NET raises before a proposed value
' is stored in a row.
Partial Class DsUsuario
    Partial Class TblUsuarioEstudioDataTable
        
        Private Sub TblUsuarioEstudioDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matching by column name limits this branch to changes of the idUsuarioEstudio
            ' column.
            If (e.Column.ColumnName = Me.idUsuarioEstudioColumn.ColumnName) Then
            End If
        End Sub
        
    End Class
End Class
