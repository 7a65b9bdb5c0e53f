Namespace Resources
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "9.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class MensajeError
    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.MensajeError", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property errFaltaFrecuenciaOcurrenciaAmenaza() As String
        Get
            Return ResourceManager.GetString("errFaltaFrecuenciaOcurrenciaAmenaza", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property errFaltaImpactoEconomico() As String
        Get
            Return ResourceManager.GetString("errFaltaImpactoEconomico", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property errTipoImpactoNoConfigurado() As String
        Get
            Return ResourceManager.GetString("errTipoImpactoNoConfigurado", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lblDetalleDescripcion() As String
        Get
            Return ResourceManager.GetString("lblDetalleDescripcion", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lblFaltaInformacion() As String
        Get
            Return ResourceManager.GetString("lblFaltaInformacion", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lblSeleccionarRiesgoMenor() As String
        Get
            Return ResourceManager.GetString("lblSeleccionarRiesgoMenor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property REROAreaOrganizacional() As String
        Get
            Return ResourceManager.GetString("REROAreaOrganizacional", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property REROLineaOperativa() As String
        Get
            Return ResourceManager.GetString("REROLineaOperativa", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property REROTipoPerdida() As String
        Get
            Return ResourceManager.GetString("REROTipoPerdida", resourceCulture)
        End Get
    End Property
End Class
End Namespace
