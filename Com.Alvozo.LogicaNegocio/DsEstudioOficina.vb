' Attaches handlers to the row-changing and column-changing events of the dataset's typed table.
' These handlers run before each proposed change is applied, and neither one alters the row or the
' value.
Option Strict Off
Option Explicit On

Partial Public Class DsEstudioOficina
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TblEstudioOficinaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private Sub TblEstudioOficinaDataTable_TblEstudioOficinaRowChanging(ByVal sender As Object, ByVal e As TblEstudioOficinaRowChangeEvent) Handles Me.TblEstudioOficinaRowChanging
        End Sub
        
        Private Sub TblEstudioOficinaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' The test compares column names rather than column objects, so it matches only edits
            ' to the idEstudioOficina column.
            If (e.Column.ColumnName = Me.idEstudioOficinaColumn.ColumnName) Then
            End If
        End Sub
        
    End Class
    
End Class
