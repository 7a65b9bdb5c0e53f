' Looks up named service objects in the Spring.NET application context, and the shared strings are
' the object names callers pass in. Each lookup asks ContextRegistry for the current context, so
' that context must be configured before the first call.
Imports Spring.Context
Imports Spring.Context.Support

Public Class LocalizadorServicios

    ''' <summary>
    ''' These are shared fields, not constants, so any code can reassign them. Each value must match
    ''' an object name in the Spring configuration.
    ''' </summary>
    Public Shared ConfiguracionEmpresa As String = "ConfiguracionEmpresa"
    Public Shared ConfiguracionElementoSGR As String = "ConfiguracionElementoSGR"
    Public Shared SistemaGestionRiesgosEtapaUno As String = "SistemaGestionRiesgosEtapaUno"
    Public Shared SistemaGestionRiesgosEtapaDos As String = "SistemaGestionRiesgosEtapaDos"
    Public Shared SistemaGestionRiesgosEtapaTres As String = "SistemaGestionRiesgosEtapaTres"
    Public Shared SistemaGestionRiesgosEtapaCuatro As String = "SistemaGestionRiesgosEtapaCuatro"
    Public Shared SistemaGestionRiesgosEtapaCinco As String = "SistemaGestionRiesgosEtapaCinco"
    Public Shared SistemaGestionRiesgosEtapaSeis As String = "SistemaGestionRiesgosEtapaSeis"
    Public Shared SistemaGestionRiesgosEtapaSiete As String = "SistemaGestionRiesgosEtapaSiete"

    Public Shared PistasAuditoria As String = "PistasAuditoria"
    Public Shared AdministracionUsuarios As String = "AdministracionUsuarios"

    'Consolidados de riesgo inherente y residual
    Public Shared ConsolidadoRiesgoResidual As String = "ConsolidadoRiesgoResidual"
    Public Shared ConsolidadoRiesgoInherente As String = "ConsolidadoRiesgoInherente"

    'Envío de Alertas
    Public Shared EnvioAlerta As String = "EnvioAlerta"

    Public Shared Rero As String = "Rero"
    Public Shared PlanContinuidadNegocio As String = "PlanContinuidadNegocio"
    Public Shared MonitoreoBcp As String = "MonitoreoBcp"
    Public Shared AuditoriaSGR As String = "AuditoriaSGR"
    Public Shared PlaneacionAuditoria As String = "PlaneacionAuditoria"

    ''' <summary>
    ''' Returns the object registered under this name, untyped. Whether it is a new or a shared
    ''' instance depends on its definition, and an unknown name makes GetObject throw.
    ''' </summary>
    Public Shared Function ObtenerServicio(ByVal NombreServicio As String) As Object
        Dim appContext As IApplicationContext = ContextRegistry.GetContext()
        Return appContext.GetObject(NombreServicio)
    End Function

    ''' <summary>
    ''' The same lookup, cast to the type the caller names.
    ''' </summary>
    Public Shared Function ObtenerServicio(Of T)(ByVal NombreServicio As String) As T
        ' CType throws InvalidCastException when the registered object is not a T, so the name and
        ' the type argument must agree.
        Return CType(ObtenerServicio(NombreServicio), T)
    End Function

End Class
