' Fills a column from a database sequence instead of the sheet. Each GenerarSQLValue call runs the
' sequence's NEXTVAL through the load context's database, so every call consumes a new number.
Namespace ContenedorDatos
    Public Class CampoValorSecuencia
        Inherits CampoValor

#Region "Métodos Públicos"

        Public Overrides Function GenerarSQLInsert() As String
            Return Me.Campo.Nombre
        End Function

        Public Overrides Function GenerarSQLValue() As Object
            Dim db As AccesoDatos.IDataBase = Campo.Tabla.Ctx.ObtenerDB()
            Dim val As Object

            Dim campoSecuencia As Estructura.CampoSecuencia = Me.Campo
            val = db.ExecuteScalar(campoSecuencia.NombreSecuencia & ".NEXTVAL", CommandType.Text)

            Return val
        End Function

        Public Overrides Sub ProcesarValores(campos As System.Collections.Generic.Dictionary(Of String, String))
            'No hay nada que hacer, las secuencias no pueden ser sobre escritas por el usuario.
        End Sub

#End Region

    End Class
End Namespace
