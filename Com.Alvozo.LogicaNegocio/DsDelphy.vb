Partial Class DsDelphy

    Partial Class TblDelphyDataTable

    End Class

End Class
