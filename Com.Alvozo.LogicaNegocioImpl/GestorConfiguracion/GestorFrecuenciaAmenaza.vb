' Threat-frequency management is handled by a single shared manager that forwards queries to a
' data-access object from the service locator. Saving first rejects a description already used by
' another frequency in the same company, before any transaction opens. It then runs two
' data-access writes on one connection inside a single transaction, so both persist together or
' neither does.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion

    Public Class GestorFrecuenciaAmenaza

#Region "Atributos"
        ''' <summary>
        ''' Instancia de la clase.
        ''' </summary>
        Private Shared instance As GestorFrecuenciaAmenaza = Nothing

#End Region

#Region "Constructores"

        ''' <summary>
        ''' Constructor privado
        ''' </summary>
        Private Sub New()

        End Sub

#End Region

#Region "Metodos"

        ''' <summary>
        ''' Retorna la unica instancia de la clase <see cref="GestorFrecuenciaAmenaza"></see>
        ''' </summary>
        ''' <returns>Instancia de la clase.</returns>
        Public Shared Function getInstance() As GestorFrecuenciaAmenaza
            If IsNothing(instance) Then
                instance = New GestorFrecuenciaAmenaza()
            End If
            Return instance
        End Function


        Public Function ConsultarFrecuenciaAmenaza(ByVal idEmpresa As Integer) As DataSet
            Dim daoFrecuenciaAmenaza As IDaoFrecuenciaAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFrecuenciaAmenaza)
            Return daoFrecuenciaAmenaza.ConsultarFrecuenciaAmenaza(idEmpresa)

        End Function

        Public Function CargarFrecuenciaAmenaza(ByVal IdFrecuencia As Integer) As DsFrecuenciaOcurrencia
            Dim daoFrecuenciaAmenaza As IDaoFrecuenciaAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFrecuenciaAmenaza)
            ' Unlike ConsultarFrecuenciaAmenaza, which returns an untyped DataSet, this returns
            ' the typed DsFrecuenciaOcurrencia for a single frequency id.
            Return daoFrecuenciaAmenaza.ConsultarFrecuenciaAmenazaPoridFrecuencia(IdFrecuencia)
        End Function

        Public Sub GuardarFrecuenciaAmenaza(ByVal frecuenciaA As DsFrecuenciaOcurrencia)
            Dim daoFrecuenciaAmenaza As IDaoFrecuenciaAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFrecuenciaAmenaza)

            '--verifica que no exista la frecuencia con la misma descripcion
            Dim dsFrecuenciaAmenaza As DsFrecuenciaOcurrencia

            ' The check reads only row 0 of TblFrecuenciaOcurrenciaEmpresa, so at least one row
            ' must be present.
            dsFrecuenciaAmenaza = daoFrecuenciaAmenaza.ConsultarFrecuenciaOcurrenciaPordescripcionFrecuencia(frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idEmpresa, frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).Frecuencia)

            ' A match with the same idFrecuencia is treated as an update and passes. For example,
            ' incoming id 3 matching stored id 3 is allowed, while incoming 3 matching stored 7
            ' throws.
            If ((dsFrecuenciaAmenaza.TblFrecuenciaOcurrenciaEmpresa.Count > 0) AndAlso (dsFrecuenciaAmenaza.TblFrecuenciaOcurrenciaEmpresa(0).idFrecuencia <> frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).idFrecuencia)) Then
                Dim expLogicaNegocio As New ExceptionLogicaNegocio
                Dim errorLogicaNegocio As New ErrorLogicaNegocio()
                errorLogicaNegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorFrecuenciaRepetida, frecuenciaA.TblFrecuenciaOcurrenciaEmpresa(0).Frecuencia)
                expLogicaNegocio.agregarError(errorLogicaNegocio)
                Throw (expLogicaNegocio)
            End If

            Dim dbc As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Try
                dbc.BeginTran()

                Dim idFactorI As Long

                idFactorI = daoFrecuenciaAmenaza.GuardarFrecuenciaAmenaza(frecuenciaA, dbc)
                ' The description update uses the same dbc as the save, so a failure here also
                ' undoes the save when rolled back.
                daoFrecuenciaAmenaza.ActualizarDescripcionFrecuencia(frecuenciaA, dbc)

                dbc.CommitTran()

            Catch ex As Exception
                ' Both writes are rolled back before the original exception is rethrown.
                dbc.RollbackTran()

                Throw (ex)
            Finally
                dbc.Close()
            End Try

        End Sub

        ''' <summary>
        ''' This is the same lookup the save method uses for its duplicate check, so callers can
        ''' test a description beforehand.
        ''' </summary>
        Public Function ConsultarFrecuenciaOcurrenciaPordescripcionFrecuencia(ByVal idEmpresa As Integer, ByVal descripcionFrecuencia As String) As DsFrecuenciaOcurrencia
            Dim daoFrecuenciaAmenaza As IDaoFrecuenciaAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoFrecuenciaAmenaza)
            Return daoFrecuenciaAmenaza.ConsultarFrecuenciaOcurrenciaPordescripcionFrecuencia(idEmpresa, descripcionFrecuencia)
        End Function


#End Region

    End Class

End Namespace
