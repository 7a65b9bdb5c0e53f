Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio
Imports CM = Com.Alvozo.Comunes

Namespace GestorConfiguracion
''' <summary>
''' Read-only access to evaluation methods through the DAO. One shared instance per process, created
''' on the first call.
''' </summary>
Public Class GestorMetodoEvaluacion
#Region "Patron Singlenton implementado por las instancias de metodo de evaluación"
    Private Shared instance As GestorMetodoEvaluacion = Nothing
    Private Sub New()
    End Sub
    Public Shared Function getInstance() As GestorMetodoEvaluacion
        If IsNothing(instance) Then
            instance = New GestorMetodoEvaluacion
        End If
        Return instance
    End Function
#End Region

    ''' <summary>
    ''' Consulta el método de evaluación existente
    ''' </summary>
    ''' <returns>Dataset con la información del método de evaluación</returns>
    Public Function ObtenerMetodo() As DsMetodoEvaluacion
        ' Takes no company id and returns whatever the DAO's ObtenerMetodo yields.
        Dim daoMetodo As IDaoMetodoEvaluacion
        daoMetodo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMetodoEvaluacion)
        Return daoMetodo.ObtenerMetodo()
    End Function

    ''' <summary>
    ''' Busca los datos de un método
    ''' </summary>
    ''' <param name="IdMetodo">Identificador del método</param>
    Public Function CargarMetodo(ByVal IdMetodo As Integer) As DsMetodoEvaluacion
        Dim daoMetodo As IDaoMetodoEvaluacion
        daoMetodo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoMetodoEvaluacion)
        Return daoMetodo.ConsultarMetodoEvaluacionPoridMetodo(IdMetodo)
    End Function

End Class
End Namespace
