Option Strict On
Option Explicit On

Namespace My.Resources
    
    '''<summary>
    '''A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class EditarRangoPerdida_aspx
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZalsaNex.EditarRangoPerdida.aspx", GetType(EditarRangoPerdida_aspx).Assembly)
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
        '''Looks up a localized string similar to Descripci&#243;n:.
        '''</summary>
        Friend Shared ReadOnly Property lblDescripcion() As String
            Get
                Return ResourceManager.GetString("lblDescripcion", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to &lt;font color=red&gt;(*)&lt;/font&gt;La descripci&#243;n del rango no debe estar vacio..
        '''</summary>
        Friend Shared ReadOnly Property lblDescripcionObligatoria() As String
            Get
                Return ResourceManager.GetString("lblDescripcionObligatoria", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Evento de Riesgo Operativo.
        '''</summary>
        Friend Shared ReadOnly Property lblTipoImpacto() As String
            Get
                Return ResourceManager.GetString("lblTipoImpacto", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to El valor final no es v&#225;lido, verificar formato.
        '''</summary>
        Friend Shared ReadOnly Property lblValFinalNoValido() As String
            Get
                Return ResourceManager.GetString("lblValFinalNoValido", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to &lt;font color=red&gt;(*)&lt;/font&gt;El valor final no debe estar vacio.
        '''</summary>
        Friend Shared ReadOnly Property lblValFinalObligatorio() As String
            Get
                Return ResourceManager.GetString("lblValFinalObligatorio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to El valor inicial no es v&#225;lido, verificar formato.
        '''</summary>
        Friend Shared ReadOnly Property lblValInicialNoValido() As String
            Get
                Return ResourceManager.GetString("lblValInicialNoValido", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to &lt;font color=red&gt;(*)&lt;/font&gt;El valor inicial no debe estar vacio.
        '''</summary>
        Friend Shared ReadOnly Property lblValInicialObligatorio() As String
            Get
                Return ResourceManager.GetString("lblValInicialObligatorio", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Valor Final:.
        '''</summary>
        Friend Shared ReadOnly Property lblValorFinal() As String
            Get
                Return ResourceManager.GetString("lblValorFinal", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''Looks up a localized string similar to Valor Inicial:.
        '''</summary>
        Friend Shared ReadOnly Property lblValorInicial() As String
            Get
                Return ResourceManager.GetString("lblValorInicial", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
