' Extends the typed dataset's study table with a row-changing event handler whose empty body
' leaves changes untouched.
Partial Class DsEstudio
    Partial Class TblEstudioDataTable
        Private Sub TblEstudioDataTable_TblEscenarioRowChanging(ByVal sender As Object, ByVal e As TblEstudioRowChangeEvent) Handles Me.TblEstudioRowChanging

        End Sub

    End Class

End Class
