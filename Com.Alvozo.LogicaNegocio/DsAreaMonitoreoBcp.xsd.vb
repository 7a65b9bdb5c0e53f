Partial Class DsAreaMonitoreoBcp
End Class
