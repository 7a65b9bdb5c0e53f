Partial Class DescripcionErrores

End Class
