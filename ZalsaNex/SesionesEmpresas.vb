''' <summary>
''' The number of concurrent sessions each company may hold (CurEmpresa.ses), used in rental mode by
''' ListaSesiones. One instance per process, through getInstance; loaded at Application_Start and
''' replaced whenever ConfigurarSesEmpresa saves new values.
''' </summary>
Public Class SesionesEmpresas

    Private Shared instance As SesionesEmpresas = Nothing

    Private sesiones As New Dictionary(Of Integer, Integer)

    Private Sub New()
    End Sub

    Public Shared Function getInstance() As SesionesEmpresas
        If IsNothing(instance) Then
            instance = New SesionesEmpresas
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Replaces every company's value with the rows of TblCurEmpresa (idEmpresa, ses).
    ''' </summary>
    Public Sub ActualizarSesionesEmpresa(ByVal dsSesionEmpresa As Com.Alvozo.LogicaNegocio.DsSesionEmpresa)
        Dim nuevas As New Dictionary(Of Integer, Integer)
        For Each fila As Com.Alvozo.LogicaNegocio.DsSesionEmpresa.TblCurEmpresaRow In dsSesionEmpresa.TblCurEmpresa
            nuevas(fila.idEmpresa) = fila.ses
        Next
        sesiones = nuevas
    End Sub

    ''' <summary>
    ''' The company's session limit; 0 for a company that has none.
    ''' </summary>
    Public Function ObtenerValorEmpresa(ByVal idEmpresa As Integer) As Integer
        Dim valor As Integer = 0
        sesiones.TryGetValue(idEmpresa, valor)
        Return valor
    End Function

End Class
