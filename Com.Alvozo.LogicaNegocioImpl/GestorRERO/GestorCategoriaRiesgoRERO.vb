Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO

Namespace GestorRERO
''' <summary>
''' Read-only business access to risk categories, shared as a single instance through getInstance.
''' </summary>
Public Class GestorCategoriaRiesgoRERO
    Private Shared instance As GestorCategoriaRiesgoRERO = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorCategoriaRiesgoRERO
        If IsNothing(instance) Then
            instance = New GestorCategoriaRiesgoRERO()
        End If

        Return instance
    End Function

    ''' <summary>
    ''' retorna todas las categorias asociadas a los eventos de la empresa,
    ''' es decir las perdidas de las empresas
    ''' </summary>
    ''' <param name="idEmpresa">identificador de la empresa</param>
    ''' <returns>Dataset con la informacion de las categorias</returns>
    ''' <remarks></remarks>
    Public Function ConsultarCategoriasAsociadasAEventosDeEmpresa(ByVal idEmpresa As Integer) As DsCategoriaRiesgo
        ' Returns the categories tied to the company's operational events, that is, its losses.
        Dim daoCategoriaRiesgo As IDaoCategoriaRiesgoRERO
        daoCategoriaRiesgo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaRiesgoRERO)
        Return daoCategoriaRiesgo.ConsultarCategoriasAsociadasAEventosDeEmpresa(idEmpresa)
    End Function
End Class
End Namespace
