Partial Class DsPlanAuditoria

    Partial Class TblPlanAuditoriaDataTable

        ''' <summary>
        ''' Bound through Handles to the table's typed RowChanging event, which fires before a row
        ''' in this table is changed, added or deleted.
        ''' </summary>
        Private Sub TblPlanAuditoriaDataTable_TblPlanAuditoriaRowChanging(ByVal sender As System.Object, ByVal e As TblPlanAuditoriaRowChangeEvent) Handles Me.TblPlanAuditoriaRowChanging

        End Sub

        ''' <summary>
        ''' Fires before a column value in any row of this table is set; e.Column gives the column
        ''' being changed.
        ''' </summary>
        Private Sub TblPlanAuditoriaDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Compares column names rather than DataColumn references.
            If (e.Column.ColumnName = Me.idPlanAuditoriaColumn.ColumnName) Then
            End If
        End Sub

    End Class

#Region "Funciones Públicas"



#End Region

#Region "Métodos Públicos Propios"


#End Region

#Region "Métodos Privados Propios"

#End Region

End Class
