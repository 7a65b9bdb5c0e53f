Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports CM = Com.Alvozo.Comunes

Namespace GestorConfiguracion
''' <summary>
''' Read-only access to a company's impacts. One shared instance per process, created on the first
''' call to getInstance.
''' </summary>
Public Class GestorImpacto
#Region "Patron Singlenton implementado por las instancias de Impacto"
    ''' <summary>
    ''' Holds the one shared instance; it stays Nothing until the first call to getInstance creates
    ''' it.
    ''' </summary>
    Private Shared instance As GestorImpacto = Nothing
    ''' <summary>
    ''' The constructor is private, so callers must get the object through getInstance.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Shared Function getInstance() As GestorImpacto
        If IsNothing(instance) Then
            instance = New GestorImpacto
        End If
        Return instance
    End Function
#End Region

    ''' <summary>
    ''' Fetches the impact DAO from the locator on every call and returns its dataset for the
    ''' company unchanged; no rule is applied here.
    ''' </summary>
    Public Function ConsultarImpacto(ByVal idEmpresa As Integer) As DsImpacto
        Dim daoImpacto As IDaoImpacto
        daoImpacto = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto)
        Return daoImpacto.ConsultarImpacto(idEmpresa)
    End Function

    ''' <summary>
    ''' Works like ConsultarImpacto and differs only in the DAO query it calls.
    ''' </summary>
    Public Function ConsultarImpactoDescendiente(ByVal idEmpresa As Integer) As DsImpacto
        Dim daoImpacto As IDaoImpacto
        daoImpacto = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto)
        Return daoImpacto.ConsultarImpactoDescendiente(idEmpresa)
    End Function
End Class
End Namespace
