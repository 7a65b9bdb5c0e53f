Namespace ContenedorDatos
    ''' <summary>
    ''' Autonumeric column: it adds no column name and no value to the insert, and reads nothing
    ''' from the row.
    ''' </summary>
    Public Class CampoValorAutonumerico
        Inherits CampoValor

#Region "Métodos Públicos"

        Public Overrides Function GenerarSQLInsert() As String
            Return ""
        End Function

        Public Overrides Function GenerarSQLValue() As Object
            Return ""
        End Function

        Public Overrides Sub ProcesarValores(campos As System.Collections.Generic.Dictionary(Of String, String))
            'No hay nada que hacer. El Campo Autonumérico no está presente en la tabla.
        End Sub

#End Region

    End Class
End Namespace
