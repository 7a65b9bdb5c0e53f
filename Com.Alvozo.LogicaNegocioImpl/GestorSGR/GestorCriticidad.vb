' Looks up criticality data through one lazily created instance. Each method resolves the
' criticality DAO from LocalizadorAccesoDatos on every call, passes its arguments through
' unchanged and returns the DAO's DsCriticidad as is, so the class keeps no state beyond that
' instance.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
    Public Class GestorCriticidad

#Region "8-Criticidad"

#Region "singleton"

        ''' <summary>
        ''' Stays Nothing until the first getInstance call creates it, then is returned by every
        ''' later call; the private constructor leaves getInstance as the only way to get an
        ''' instance.
        ''' </summary>
        Private Shared instance As GestorCriticidad = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorCriticidad
            If IsNothing(instance) Then
                instance = New GestorCriticidad
            End If
            Return instance
        End Function

#End Region
        'end singleton

        Public Function ObtenerColorSemaforoRiesgoInherente(valorProbabilidad As Integer, valorImpacto As Integer, idEmpresa As Integer) _
                As DsCriticidad
            Dim _DaoCriticidad As IDaoCriticidad
            _DaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
            Return _DaoCriticidad.ObtenerColorSemaforoRiesgoInherente(valorProbabilidad, valorImpacto, idEmpresa)
        End Function

        Public Function ConsultarNivelesRiesgo() _
               As DsCriticidad
            Dim _DaoCriticidad As IDaoCriticidad
            _DaoCriticidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCriticidad)
            Return _DaoCriticidad.ConsultarNivelesRiesgo()
        End Function

#End Region


    End Class
End Namespace
