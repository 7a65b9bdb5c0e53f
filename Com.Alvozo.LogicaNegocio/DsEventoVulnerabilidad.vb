' Extends the typed event-vulnerability DataTable with handlers that Handles clauses attach to its
' own row-changing and column-changing events, which fire before a proposed change is committed.
Imports System.Data.SqlClient
Imports System.EventArgs
Imports System
Imports System.Data
Partial Public Class DsEventoVulnerabilidad
    Partial Class TblEventoVulnerabilidadDataTable

        Private Sub TblEventoVulnerabilidadDataTable_TblEventoVulnerabilidadRowChanging(ByVal sender As System.Object, ByVal e As TblEventoVulnerabilidadRowChangeEvent) Handles Me.TblEventoVulnerabilidadRowChanging

        End Sub

        Private Sub TblEventoVulnerabilidadDataTable_ColumnChanging(ByVal sender As System.Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
            ' Matches only when the changing column has the same name as the
            ' idEventoVulnerabilidad column.
            If (e.Column.ColumnName = Me.idEventoVulnerabilidadColumn.ColumnName) Then
            End If
        End Sub

    End Class
End Class
