' Defines saving, lookup, name search and deletion of segments, which are grouped by agent rather
' than by company.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR
    Public Interface IDaoSegmento
        Function GuardarSegmento(ByVal segmento As DsSegmento, ByVal db As IDataBase) As Integer
        Function ConsultarSegmentoPoridSegmento(ByVal idSegmento As Integer) As DsSegmento
        Function ConsultarSegmentoPoridAgente(ByVal idAgente As Integer) As DsSegmento
        ''' <summary>
        ''' Finds a segment by name within one agent.
        ''' </summary>
        Function ConsultarSegmentoPoridAgenteAndnombreSegmento(ByVal idAgente As Integer, ByVal nombreSegmento As String) As DsSegmento
        Sub EliminarSegmento(ByVal id As Integer, ByVal db As IDataBase)
    End Interface
End Namespace
