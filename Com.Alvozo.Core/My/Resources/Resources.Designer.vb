Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Com.Alvozo.Core.Resources", GetType(Resources).Assembly)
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
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
    End Module
End Namespace

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class Mensajes

        Friend Sub New()
            MyBase.New()
        End Sub

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Com.Alvozo.Core.Mensajes", GetType(Mensajes).Assembly)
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

        '''<summary>
        '''  Looks up a localized string similar to El archivo XML está mal formateado..
        '''</summary>
        Friend Shared ReadOnly Property ArchivoXMLMalFormateado() As String
            Get
                Return ResourceManager.GetString("ArchivoXMLMalFormateado", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Booleano.
        '''</summary>
        Friend Shared ReadOnly Property Bool() As String
            Get
                Return ResourceManager.GetString("Bool", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to El valor del campo {0} es obligatorio..
        '''</summary>
        Friend Shared ReadOnly Property CampoObligatorioVacio() As String
            Get
                Return ResourceManager.GetString("CampoObligatorioVacio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to El valor del campo {0} debería ser {1}..
        '''</summary>
        Friend Shared ReadOnly Property CampoTipoDatoErroneo() As String
            Get
                Return ResourceManager.GetString("CampoTipoDatoErroneo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Caracter.
        '''</summary>
        Friend Shared ReadOnly Property Caracter() As String
            Get
                Return ResourceManager.GetString("Caracter", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No se encontró el valor {0} para el campo {1}..
        '''</summary>
        Friend Shared ReadOnly Property DatoReferenciaNoEncontrado() As String
            Get
                Return ResourceManager.GetString("DatoReferenciaNoEncontrado", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Fecha.
        '''</summary>
        Friend Shared ReadOnly Property Fecha() As String
            Get
                Return ResourceManager.GetString("Fecha", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No se puede abrir el archivo..
        '''</summary>
        Friend Shared ReadOnly Property NoSePuedeAbrirArchivo() As String
            Get
                Return ResourceManager.GetString("NoSePuedeAbrirArchivo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to Numerico.
        '''</summary>
        Friend Shared ReadOnly Property Numerico() As String
            Get
                Return ResourceManager.GetString("Numerico", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized string similar to No se encuentra la tabla {0}..
        '''</summary>
        Friend Shared ReadOnly Property TablaNoEncontrada() As String
            Get
                Return ResourceManager.GetString("TablaNoEncontrada", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
