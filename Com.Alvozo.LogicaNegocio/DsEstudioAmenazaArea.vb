' Attaches handlers to the typed table's own row-changing and column-changing events through
' Handles Me, so they run before each edit is applied.
Partial Public Class DsEstudioAmenazaArea
	Partial Public Class TblEstudioAmenazaAreaDataTable

		Private Sub TblEstudioAmenazaAreaDataTable_TblEstudioAmenazaAreaRowChanging(ByVal sender As System.Object, ByVal e As TblEstudioAmenazaAreaRowChangeEvent) Handles Me.TblEstudioAmenazaAreaRowChanging

		End Sub

		Private Sub TblEstudioAmenazaAreaDataTable_ColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging
			' Identifies the changing column by comparing its name with the id column's name.
			If (e.Column.ColumnName = Me.idEstudioAmenazaAreaColumn.ColumnName) Then
			End If
		End Sub

	End Class
End Class
