' Stand-in for Spring.NET (Spring.Core), which no package registry here serves.
' It keeps only what the program calls: ContextRegistry.GetContext() and IApplicationContext.GetObject(name).
' The object definitions are read from the application's own config file:
'   <section name="objects" type="Spring.Context.Support.DefaultSectionHandler, Spring.Core"/> in <sectionGroup name="spring">
'   <spring><objects><object id="Name" type="Namespace.Class, Assembly" singleton="true|false"/></objects></spring>
' Each GetObject creates the named class for real (one shared instance unless singleton="false").
Imports System.Configuration
Imports System.Xml

Namespace Spring.Context

    ''' <summary>The part of Spring's application context the program uses.</summary>
    Public Interface IApplicationContext
        Function GetObject(ByVal name As String) As Object
    End Interface

End Namespace

Namespace Spring.Context.Support

    ''' <summary>Hands the raw &lt;objects&gt; element of the config file to the context.</summary>
    Public Class DefaultSectionHandler
        Implements IConfigurationSectionHandler

        Public Function Create(ByVal parent As Object, ByVal configContext As Object, ByVal section As XmlNode) As Object Implements IConfigurationSectionHandler.Create
            Return section
        End Function
    End Class

    ''' <summary>Context built from the &lt;object&gt; definitions of the config section "spring/objects".</summary>
    Public Class XmlApplicationContext
        Implements Spring.Context.IApplicationContext

        Private ReadOnly definiciones As New Dictionary(Of String, XmlElement)(StringComparer.Ordinal)
        Private ReadOnly instancias As New Dictionary(Of String, Object)(StringComparer.Ordinal)

        Public Sub New(ByVal objetos As XmlNode)
            If objetos Is Nothing Then
                Throw New ConfigurationErrorsException("The config file has no spring/objects section.")
            End If
            For Each nodo As XmlNode In objetos.ChildNodes
                Dim elemento As XmlElement = TryCast(nodo, XmlElement)
                If elemento IsNot Nothing AndAlso elemento.LocalName = "object" Then
                    definiciones(elemento.GetAttribute("id")) = elemento
                End If
            Next
        End Sub

        Public Function GetObject(ByVal name As String) As Object Implements Spring.Context.IApplicationContext.GetObject
            Dim definicion As XmlElement = Nothing
            If name Is Nothing OrElse Not definiciones.TryGetValue(name, definicion) Then
                Throw New ConfigurationErrorsException("No object named '" & name & "' is defined.")
            End If
            Dim tipo As Type = Type.GetType(definicion.GetAttribute("type"), True)
            If definicion.GetAttribute("singleton") = "false" Then
                Return Activator.CreateInstance(tipo)
            End If
            SyncLock instancias
                Dim instancia As Object = Nothing
                If Not instancias.TryGetValue(name, instancia) Then
                    instancia = Activator.CreateInstance(tipo)
                    instancias(name) = instancia
                End If
                Return instancia
            End SyncLock
        End Function
    End Class

    ''' <summary>Holds the root context of the application, built once from its config file.</summary>
    Public NotInheritable Class ContextRegistry
        Private Shared contexto As Spring.Context.IApplicationContext
        Private Shared ReadOnly candado As New Object

        Public Shared Function GetContext() As Spring.Context.IApplicationContext
            SyncLock candado
                If contexto Is Nothing Then
                    contexto = New XmlApplicationContext(CType(ConfigurationManager.GetSection("spring/objects"), XmlNode))
                End If
                Return contexto
            End SyncLock
        End Function
    End Class

End Namespace
