' Gives read-only business access to control-effectiveness data: one method fetches a single
' record by its id, and the other fetches the records for a company. Both resolve
' IDaoEfectividadControl from LocalizadorAccesoDatos on each call and return its dataset
' unchanged, with no validation or transaction.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorConfiguracion


    Public Class GestorEfectividadControl

        Private Shared instance As GestorEfectividadControl = Nothing


        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the single shared instance on the first call and returns it afterwards; the
        ''' private constructor leaves this as the only entry point.
        ''' </summary>
        Public Shared Function getInstance() As GestorEfectividadControl

            If IsNothing(instance) Then
                instance = New GestorEfectividadControl
            End If
            Return instance

        End Function

        Public Function ConsultarEfectividadControlPoridEfectividadControl(ByVal idEfectividadControl As Integer) As DsEfectividadControl

            Dim daoEfectividadControl As IDaoEfectividadControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEfectividadControl)

            Return daoEfectividadControl.ConsultarEfectividadControlPoridEfectividadControl(idEfectividadControl)

        End Function


        Public Function ConsultarEfectividadControl(ByVal idEmpresa As Integer) As DsEfectividadControl

            Dim daoEfectividadControl As IDaoEfectividadControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEfectividadControl)

            Return daoEfectividadControl.ConsultarEfectividadControl(idEmpresa)

        End Function

    End Class

End Namespace
