Namespace ContenedorDatos
    ''' <summary>
    ''' Value taken directly from the spreadsheet cell whose key matches the field alias.
    ''' </summary>
    Public Class CampoValorNormal
        Inherits CampoValor

#Region "Propiedades"

        Private _valor As Object
        Public Property Valor() As Object
            Get
                Return _valor
            End Get
            Set(ByVal value As Object)
                _valor = value
            End Set
        End Property

#End Region

#Region "Métodos Públicos"

        Public Overrides Function GenerarSQLInsert() As String
            Return Me.Campo.Nombre
        End Function

        Public Overrides Function GenerarSQLValue() As Object
            Return Me.Valor
        End Function

        Public Overrides Sub ProcesarValores(campos As System.Collections.Generic.Dictionary(Of String, String))
            Dim campoNormal As Estructura.CampoNormal = Me.Campo

            For Each item As KeyValuePair(Of String, String) In campos
                ' The alias match ignores case. If no key matches, Valor stays Nothing. If several
                ' keys match, the last one read wins.
                If (campoNormal.NombreAlias.Equals(item.Key, StringComparison.CurrentCultureIgnoreCase)) Then
                    If (item.Value = "") Then
                        ' An empty cell is stored as an empty string without parsing, so typed
                        ' columns receive "" rather than Nothing.
                        Valor = ""
                    Else
                        'Se parsea el valor en el caso de que el usuario haya insertado un campo alias
                        'entonces se debe verificar si debe ser tratado como una fecha, entero, decimal, etc.
                        Valor = Me.ParsearValor(item.Value, campoNormal.TipoDato)
                    End If
                End If
            Next
        End Sub

#End Region

    End Class
End Namespace
