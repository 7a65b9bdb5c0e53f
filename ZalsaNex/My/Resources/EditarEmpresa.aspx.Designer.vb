Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class EditarEmpresa_aspx
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZalsaNex.EditarEmpresa.aspx", GetType(EditarEmpresa_aspx).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        
        Friend Shared ReadOnly Property btnAdicionarTE() As String
            Get
                Return ResourceManager.GetString("btnAdicionarTE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property btnVerSE() As String
            Get
                Return ResourceManager.GetString("btnVerSE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CambiarLogo() As String
            Get
                Return ResourceManager.GetString("CambiarLogo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Extension() As String
            Get
                Return ResourceManager.GetString("Extension", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDireccion() As String
            Get
                Return ResourceManager.GetString("lblDireccion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFechaC() As String
            Get
                Return ResourceManager.GetString("lblFechaC", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFormatoFechaNoValido() As String
            Get
                Return ResourceManager.GetString("lblFormatoFechaNoValido", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblMensaje() As String
            Get
                Return ResourceManager.GetString("lblMensaje", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblSectorE() As String
            Get
                Return ResourceManager.GetString("lblSectorE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTelefono() As String
            Get
                Return ResourceManager.GetString("lblTelefono", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTipoE() As String
            Get
                Return ResourceManager.GetString("lblTipoE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValidacionMetodo() As String
            Get
                Return ResourceManager.GetString("lblValidacionMetodo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValidacionSE() As String
            Get
                Return ResourceManager.GetString("lblValidacionSE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblValidacionTE() As String
            Get
                Return ResourceManager.GetString("lblValidacionTE", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Tamano() As String
            Get
                Return ResourceManager.GetString("Tamano", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
