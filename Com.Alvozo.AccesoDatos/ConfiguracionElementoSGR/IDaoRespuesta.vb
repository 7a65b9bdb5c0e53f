' Defines reads and updates of a company's responses, which can be found by description,
' abbreviation or response-company id.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoRespuesta
        'Consultar respuestas de una empresa.
        Function ConsultarRespuesta(ByVal idEmpresa As Integer) As DsRespuesta
        ''' <summary>
        ''' The response and its abbreviation are updated by separate members from the same row
        ''' type. Both return Object, having no As clause.
        ''' </summary>
        Function ActualizarRespuesta(ByVal fila As DsRespuesta.TblRespuestaRow, ByVal db As IDataBase)
        Function ActualizarRespuestaAbreviatura(ByVal fila As DsRespuesta.TblRespuestaRow, ByVal db As IDataBase)
        Function ConsultarRespuestaPordescripcionAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsRespuesta
        ''' <summary>
        ''' Searches by abbreviation within a company.
        ''' </summary>
        Function ConsultarRespuestaPorabreviaturaAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcionA As String) As DsRespuesta
        ''' <summary>
        ''' Keyed by a single response-company id, with no separate company parameter.
        ''' </summary>
        Function ConsultarRespuestaPorIdRespuestaEmpresa(ByVal idRespuestaEmpresa As Integer) As DsRespuesta

    End Interface

End Namespace
