Namespace ConfiguracionEmpresa
    Public Class DaoDescripcion
        ''' <summary>
        ''' Private, so only code inside this class can call it.
        ''' </summary>
        Private Function ActualizarDescripcion(ByVal idDescripcion As Integer) As Object
            Dim sql As String = "UPDATE DescripcionModificada SET texto = 'Leve'" & _
"where idDescripcion = 11"
            ' Nothing is returned on every call, whatever the argument.
            Return Nothing
        End Function
    End Class

End Namespace
