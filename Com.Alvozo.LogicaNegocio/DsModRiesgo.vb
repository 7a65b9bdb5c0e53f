Partial Class DsModRiesgo
    Partial Class TblModRiesgoDataTable

    End Class

End Class
