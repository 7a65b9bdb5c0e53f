' Defines reads and updates for a company's impact levels. It also saves, reads and deletes the
' impact ranges tied to a study.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoImpacto
        'Consulta impacto de una empresa.
        Function ConsultarImpacto(ByVal idEmpresa As Integer) As DsImpacto

        ''' <summary>
        ''' Same company filter as ConsultarImpacto, returned in descending order.
        ''' </summary>
        Function ConsultarImpactoDescendiente(ByVal idEmpresa As Integer) As DsImpacto

        ''' <summary>
        ''' Declared without an As clause, so it returns Object.
        ''' </summary>
        Function ActualizarImpacto(ByVal fila As DsImpacto.TblImpactoRow, ByVal db As IDataBase)

        Function ConsultarImpactoPordescripcionImpactoAndidEmpresa(ByVal idEmpresa As Integer, ByVal texto As String) As DsImpacto

        Function consultarImpactoCategoria() As DsImpacto

        ''' <summary>
        ''' Saves one range row and returns an Integer.
        ''' </summary>
        Function guardarRangoImpacto(ByVal rango As DsRangoImpacto.TblRangoImpactoRow, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' The range read and the delete take the caller's IDataBase. ConsultaRangosDeEvaluacion
        ''' reads the same study's ranges without one.
        ''' </summary>
        Function ConsultarRangosImpactoPorIdEstudio(ByVal idEstudio As Integer, ByVal db As IDataBase) As DsRangoImpacto

        Sub EliminarRangosImpacto(ByVal idEstudio As Integer, ByVal db As IDataBase)

        Function ConsultaRangosDeEvaluacion(ByVal idEstudio As Integer) As DsRangoImpacto

    End Interface

End Namespace
