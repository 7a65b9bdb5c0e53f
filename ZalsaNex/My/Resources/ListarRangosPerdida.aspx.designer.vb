Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class ListarRangosPerdida_aspx
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZalsaNex.ListarRangosPerdida.aspx", GetType(ListarRangosPerdida_aspx).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''Overrides the current thread's CurrentUICulture property for all
        '''resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Agregar Rango.
        '''</summary>
        Friend Shared ReadOnly Property btnAgregarRango() As String
            Get
                Return ResourceManager.GetString("btnAgregarRango", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Configurar.
        '''</summary>
        Friend Shared ReadOnly Property btnConfigurar() As String
            Get
                Return ResourceManager.GetString("btnConfigurar", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Listar Rangos.
        '''</summary>
        Friend Shared ReadOnly Property btnListarRangos() As String
            Get
                Return ResourceManager.GetString("btnListarRangos", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to DESCRIPCION.
        '''</summary>
        Friend Shared ReadOnly Property lblDescripcion() As String
            Get
                Return ResourceManager.GetString("lblDescripcion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to &lt;font color=red&gt;(*) Con Cifras en Millones de Pesos&lt;/font&gt;.
        '''</summary>
        Friend Shared ReadOnly Property lblMillones() As String
            Get
                Return ResourceManager.GetString("lblMillones", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Punto Medio.
        '''</summary>
        Friend Shared ReadOnly Property lblPuntoMedio() As String
            Get
                Return ResourceManager.GetString("lblPuntoMedio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to TIPO DE IMPACTO.
        '''</summary>
        Friend Shared ReadOnly Property lblTipoImpacto() As String
            Get
                Return ResourceManager.GetString("lblTipoImpacto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to VALOR FINAL.
        '''</summary>
        Friend Shared ReadOnly Property lblValorFinal() As String
            Get
                Return ResourceManager.GetString("lblValorFinal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to VALOR INICIAL.
        '''</summary>
        Friend Shared ReadOnly Property lblValorInicial() As String
            Get
                Return ResourceManager.GetString("lblValorInicial", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
