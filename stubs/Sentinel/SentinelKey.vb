' Stand-in for the SafeNet Sentinel Keys licence API, which reads a hardware licence key (a device) that cannot
' be had here. It keeps only the types and members the program calls (ManejadorLlave, Login.LimiteLicencias).
' There is no key, so it always refuses: every call answers a failure status, never 0 (the success status the
' callers test for), and reads no value. No setting, key or subclass can make it succeed.

''' <summary>The licence data handed to SentinelKey.SFNTGetLicense.</summary>
Public NotInheritable Class SentinelKeysLicense

    ''' <summary>The licence data of the key; empty, as no key is present.</summary>
    Public SOFTWARE_KEY As Byte() = New Byte() {}

    Public Sub Initialize_SOFTWARE_KEY()
        SOFTWARE_KEY = New Byte() {}
    End Sub

End Class

''' <summary>A connection to the hardware key. None can be opened here.</summary>
Public NotInheritable Class SentinelKey

    ''' <summary>The status every call answers: no key was found.</summary>
    Public Const StatusKeyNotFound As Integer = 1

    ''' <summary>Information on a feature of the key; the program only creates it.</summary>
    Public NotInheritable Class FeatureInfo
    End Class

    ''' <summary>Asks the key for a licence. Always fails: there is no key.</summary>
    Public Function SFNTGetLicense(ByVal developerId As UInt32, ByVal softwareKey As Byte(), ByVal licenseId As Integer, ByVal flags As Integer) As Integer
        Return StatusKeyNotFound
    End Function

    ''' <summary>Reads an integer feature of the key. Always fails and leaves value at 0.</summary>
    Public Function SFNTReadInteger(ByVal featureId As Integer, ByRef value As Integer) As Integer
        value = 0
        Return StatusKeyNotFound
    End Function

End Class
