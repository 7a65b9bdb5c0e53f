' Stand-in for Enterprise Library Logging (Microsoft.Practices.EnterpriseLibrary.Logging), which no registry here serves.
' It keeps only what the program calls: New LogEntry(...) and Logger.Write(entry).
' Entries are appended to the text file named in the application's config:
'   <section name="loggingConfiguration" type="Microsoft.Practices.EnterpriseLibrary.Logging.LoggingSettings, Microsoft.Practices.EnterpriseLibrary.Logging"/>
'   <loggingConfiguration fileName="~/App_Data/log.txt"><category name="Errores"/>...</loggingConfiguration>
' An entry whose category is not listed is dropped, as an unrouted category is.
Imports System.Configuration
Imports System.Diagnostics
Imports System.IO
Imports System.Xml

Namespace Microsoft.Practices.EnterpriseLibrary.Logging

    ''' <summary>One log message with its category, priority and extra properties.</summary>
    Public Class LogEntry
        Public Property Message As String
        Public Property Categories As ICollection(Of String)
        Public Property Priority As Integer
        Public Property EventId As Integer
        Public Property Severity As TraceEventType
        Public Property Title As String
        Public Property ExtendedProperties As IDictionary(Of String, Object)
        ''' <summary>
        ''' This stub stamps local time with DateTime.Now, whereas Enterprise Library's LogEntry
        ''' stamps DateTime.UtcNow.
        ''' </summary>
        Public Property TimeStamp As DateTime = DateTime.Now

        Public Sub New(ByVal message As Object, ByVal category As String, ByVal priority As Integer, ByVal eventId As Integer,
                       ByVal severity As TraceEventType, ByVal title As String, ByVal properties As IDictionary(Of String, Object))
            Me.Message = If(message Is Nothing, "", message.ToString())
            Me.Categories = New List(Of String) From {category}
            Me.Priority = priority
            Me.EventId = eventId
            Me.Severity = severity
            Me.Title = title
            Me.ExtendedProperties = If(properties, New Dictionary(Of String, Object))
        End Sub
    End Class

    ''' <summary>The config section: the log file and the categories that are written.</summary>
    Public Class LoggingSettings
        Implements IConfigurationSectionHandler

        Public Property FileName As String
        Public ReadOnly Property Categories As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Function Create(ByVal parent As Object, ByVal configContext As Object, ByVal section As XmlNode) As Object Implements IConfigurationSectionHandler.Create
            Dim settings As New LoggingSettings
            settings.FileName = CType(section, XmlElement).GetAttribute("fileName")
            For Each nodo As XmlNode In section.SelectNodes("category")
                settings.Categories.Add(CType(nodo, XmlElement).GetAttribute("name"))
            Next
            Return settings
        End Function
    End Class

    ''' <summary>Writes entries to the configured file.</summary>
    Public NotInheritable Class Logger
        Private Shared ReadOnly candado As New Object

        Public Shared Sub Write(ByVal log As LogEntry)
            Dim settings As LoggingSettings = TryCast(ConfigurationManager.GetSection("loggingConfiguration"), LoggingSettings)
            If settings Is Nothing OrElse String.IsNullOrEmpty(settings.FileName) Then Return
            Dim categorias As New List(Of String)
            For Each categoria As String In log.Categories
                If settings.Categories.Contains(categoria) Then categorias.Add(categoria)
            Next
            If categorias.Count = 0 Then Return
            Dim texto As New System.Text.StringBuilder
            ' This stub writes a fixed one-line layout. Enterprise Library formats each entry
            ' through the formatters and trace listeners configured for its category, and this
            ' stub has neither.
            texto.Append(log.TimeStamp.ToString("yyyy-MM-dd HH:mm:ss")).Append(" [").Append(String.Join(",", categorias)).Append("] ")
            texto.Append("priority=").Append(log.Priority).Append(" severity=").Append(log.Severity)
            If Not String.IsNullOrEmpty(log.Title) Then texto.Append(" title=").Append(log.Title)
            texto.Append(" message=").Append(log.Message)
            For Each propiedad As KeyValuePair(Of String, Object) In log.ExtendedProperties
                texto.Append(" ").Append(propiedad.Key).Append("=").Append(propiedad.Value)
            Next
            SyncLock candado
                Dim ruta As String = RutaArchivo(settings.FileName)
                Directory.CreateDirectory(Path.GetDirectoryName(ruta))
                File.AppendAllText(ruta, texto.ToString() & Environment.NewLine)
            End SyncLock
        End Sub

        Private Shared Function RutaArchivo(ByVal nombre As String) As String
            If nombre.StartsWith("~/") Then nombre = nombre.Substring(2)
            If Path.IsPathRooted(nombre) Then Return nombre
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nombre)
        End Function
    End Class

End Namespace
