' Reads control efficiency data through one lazily created instance: costs, benefits, the
' benefit-cost relation for a chosen benefit and cost, and the cost and benefit identifiers behind
' one efficiency record. Every method resolves the efficiency DAO from LocalizadorAccesoDatos on
' its own call, forwards its arguments unchanged and returns the DAO's result, so no data or
' connection is kept between calls.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace GestorSGR
    Public Class GestorEficiencia

#Region "9-Eficiencia"

#Region "singleton"

        ''' <summary>
        ''' Holds the single instance that getInstance hands out; it stays Nothing until the first
        ''' call creates it.
        ''' </summary>
        Private Shared instance As GestorEficiencia = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorEficiencia
            If IsNothing(instance) Then
                instance = New GestorEficiencia
            End If
            Return instance
        End Function

#End Region
        'end singleton

        Public Function ConsultarCostoControles() As DsEficiencia.TblCostoDataTable
            Dim _DaoEficiencia As IDaoEficiencia
            _DaoEficiencia = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEficiencia)
            Return _DaoEficiencia.ConsultarCostoControles()
        End Function

        ''' <summary>
        ''' Like ConsultarCostoControles, this returns one typed table instead of the whole
        ''' DsEficiencia; the two relation queries below return the full dataset.
        ''' </summary>
        Public Function ConsultarBeneficioControles() As DsEficiencia.TblBeneficioDataTable
            Dim _DaoEficiencia As IDaoEficiencia
            _DaoEficiencia = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEficiencia)
            Return _DaoEficiencia.ConsultarBeneficioControles()
        End Function

        Public Function ConsultarRelacionBeneficioCosto(idBeneficio As Integer, idCosto As Integer) As DsEficiencia
            Dim _DaoEficiencia As IDaoEficiencia
            _DaoEficiencia = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEficiencia)
            Return _DaoEficiencia.ConsultarRelacionBeneficioCosto(idBeneficio, idCosto)
        End Function

        Public Function ConsultarIdentificadoresDeCostoBeneficio(idEficiencia As Integer) As DsEficiencia
            Dim _DaoEficiencia As IDaoEficiencia
            _DaoEficiencia = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEficiencia)
            Return _DaoEficiencia.ConsultarIdentificadoresDeCostoBeneficio(idEficiencia)
        End Function

#End Region


    End Class
End Namespace
