' Attaches handlers to the typed dataset's TblProtExistenteRiesgoResidual table through Handles
' clauses, so they run each time a column value or row in that table is about to change.
Option Strict Off
Option Explicit On

Partial Public Class DsProteccionRiesgo
    Inherits Global.System.Data.DataSet
    
    Partial Public Class TblProtExistenteRiesgoResidualDataTable
        Inherits Global.System.Data.DataTable
        
        Private Sub TblProtExistenteRiesgoResidualDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names, so this branch applies only when the value being changed
            ' belongs to the descripcionPE column.
            If (e.Column.ColumnName = Me.descripcionPEColumn.ColumnName) Then
            End If
            
        End Sub
        
        Private Sub TblProtExistenteRiesgoResidualDataTable_TblProtExistenteRiesgoResidualRowChanging(ByVal sender As System.Object, ByVal e As TblProtExistenteRiesgoResidualRowChangeEvent) Handles Me.TblProtExistenteRiesgoResidualRowChanging
            
        End Sub
        
    End Class
    
End Class
