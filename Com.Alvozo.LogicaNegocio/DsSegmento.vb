Partial Class DsSegmento
End Class
