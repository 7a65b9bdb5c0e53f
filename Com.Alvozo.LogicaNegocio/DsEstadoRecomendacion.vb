Partial Public Class DsEstadoRecomendacion
End Class
