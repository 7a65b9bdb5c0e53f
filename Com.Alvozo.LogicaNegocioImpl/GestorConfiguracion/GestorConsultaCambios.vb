Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionEmpresa

Namespace GestorConfiguracion
    ''' <summary>
    ''' Entry point for audit-trail queries. Each method hands the parameters to a different DAO and
    ''' returns that DAO's DataSet.
    ''' </summary>
    Public Class GestorConsultaCambios

        Private Shared instance As GestorConsultaCambios = Nothing

        ''' <summary>
        ''' Constructor del GestorConsultaCambios, se pone en private para que nadie pueda instanciarlo
        ''' </summary>
        Private Sub New()

        End Sub

        ''' <summary>
        ''' Permite obtener la única instancia del GestorConsultaCambios
        ''' </summary>
        ''' <returns>El GestorConsultaCambios</returns>
        Public Shared Function getInstance() As GestorConsultaCambios
            ' The instance is created on the first call and the same one is returned afterwards.
            If IsNothing(instance) Then
                instance = New GestorConsultaCambios
            End If
            Return instance
        End Function

        ''' <summary>
        ''' Fabrica abstracta para ConsultarCambiosEnTabla
        ''' </summary>
        ''' <param name="parametrosConsultaCambios"></param>
        ''' <returns>El tipo DataSet resultado de la fabrica abstracta</returns>
        Public Function ConsultarCambiosEnTabla(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet
            Dim dao As IDaoRastrosCambios
            ' The DAO is resolved per call. The parameters reach it without any check in this
            ' class.
            dao = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRastrosCambios), IDaoRastrosCambios)
            Return dao.ConsultarCambiosEnTabla(parametrosConsultaCambios)
        End Function
        ''' <summary>
        '''Fabrica abstracta para ConsultarCambiosEnTablasEstudio
        ''' </summary>
        ''' <param name="parametrosConsultaCambios"></param>
        ''' <returns>El tipo DataSet resultado de la fabrica abstracta</returns>
        Public Function ConsultarCambiosEnTablasEstudio(ByVal parametrosConsultaCambios As DsConsultaCambios) As DataSet
            Dim dao As IDaoRastrosCambiosEGR
            ' Study tables use a separate DAO and method, ConsultarCambiosEnTablaEnEGR, but take
            ' the same DsConsultaCambios parameters.
            dao = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRastrosCambiosEGR), IDaoRastrosCambiosEGR)
            Return dao.ConsultarCambiosEnTablaEnEGR(parametrosConsultaCambios)
        End Function
    End Class
End Namespace
