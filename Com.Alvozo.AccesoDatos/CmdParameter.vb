''' <summary>
''' Pairs a command parameter name with a value of any type.
''' </summary>
Public Class CmdParameter
    Public Name As String
    Public Value As Object
    Public Sub New(ByVal _Name As String, ByVal _value As Object)
        Name = _Name
        Value = _value
    End Sub
End Class
