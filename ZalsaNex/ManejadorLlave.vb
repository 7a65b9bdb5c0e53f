' Checks the software licence key through the SentinelKey API and publishes the licensed count to
' the web application. The shared SentinelKey, SentinelKeysLicense and FeatureInfo objects are
' created only by the private constructor, so getInstance must run before they are used; Licenciar
' does this and then calls EstaLicenciado.
Imports Com.Alvozo.Comunes

Public Class ManejadorLlave

    Public Shared oSentinelKey As SentinelKey
    Public Shared oSentinelKeysLicense As SentinelKeysLicense
    Public Shared oFeatureInfo As SentinelKey.FeatureInfo

    Private Shared instance As ManejadorLlave = Nothing

    Private Sub New()
        oSentinelKey = New SentinelKey()
        oSentinelKeysLicense = New SentinelKeysLicense()
        oFeatureInfo = New SentinelKey.FeatureInfo()
    End Sub

    Public Shared Function getInstance() As ManejadorLlave
        If IsNothing(instance) Then
            instance = New ManejadorLlave
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Returns 0 on success and -1 when the text is not hexadecimal; on failure OutData keeps its
    ''' previous value.
    ''' </summary>
    Public Shared Function ConvHexData(ByRef thisString As String, ByRef OutData As UInt32) As Int16
        ConvHexData = 0
        Try
            OutData = UInt32.Parse(thisString, System.Globalization.NumberStyles.HexNumber)
        Catch
            ConvHexData = -1
        End Try
    End Function

    Public Function EstaLicenciado(ByRef num As Integer) As Boolean
        Dim FeatId As UInt32
        Dim FeatIdStr As String = "E43E29D4".Trim()

        If (ConvHexData(FeatIdStr, FeatId) = -1) Then
            Throw New Exception("Could not convert")
        End If

        oSentinelKeysLicense.Initialize_SOFTWARE_KEY()

        '--GET LICENSE
        Dim retVal As Integer = oSentinelKey.SFNTGetLicense(FeatId, oSentinelKeysLicense.SOFTWARE_KEY, 20254, 32)
        ' Any nonzero code from SFNTGetLicense means no licence: num is forced to 0 and the method
        ' returns False.
        If retVal <> 0 Then
            SysLogger.LogDebug("Key.SP_SUCCESS = " & retVal, SysLogger.Prioridad.Alta)
            num = 0
            Return False
        End If

        retVal = oSentinelKey.SFNTReadInteger(88, num)
        If retVal <> 0 Then
            SysLogger.LogDebug("Key.NUM = " & retVal, SysLogger.Prioridad.Alta)
        End If
        ' A failed read is only logged; the result stays True once the licence was obtained.
        Return True
    End Function


    Public Shared Function Licenciar() As Boolean
        Dim manejador As ManejadorLlave = ManejadorLlave.getInstance()
        Dim num As Integer = 0
        Dim estaLic As Boolean = manejador.EstaLicenciado(num)

        Dim _httpContext As System.Web.HttpContext = System.Web.HttpContext.Current
        ' Stored even when unlicensed, so a failed check sets the session limit that ListaSesiones
        ' reads to 0.
        _httpContext.Application.Item("numLics") = num

        Return estaLic
    End Function
End Class
