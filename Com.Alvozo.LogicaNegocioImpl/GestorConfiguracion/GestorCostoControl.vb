' Applies business rules to cost-control ranges, each a valorInicial to valorFinal band belonging
' to a company, and stores them. Reads pass straight to the IDaoCostoControl, which is resolved
' from LocalizadorAccesoDatos on every call, so the manager holds no state beyond its shared
' instance. GuardarCostoControl runs three checks in order (bounds, exact duplicate, overlap with
' the company's other ranges) and opens a transaction only after all of them pass. Every method
' reads only the first row of the passed dataset's TblCostoControl.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR

Namespace GestorConfiguracion

    Public Class GestorCostoControl

        Private Shared instance As GestorCostoControl = Nothing

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Creates the instance on the first call and returns that same object on every later call;
        ''' the private constructor leaves this as the only way to obtain one.
        ''' </summary>
        Public Shared Function getInstance() As GestorCostoControl

            If IsNothing(instance) Then
                instance = New GestorCostoControl
            End If
            Return instance
        End Function

        Public Function ConsultarCostoControles() As DsCostoControl

            Dim daoCosto As IDaoCostoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCostoControl)

            Return daoCosto.ConsultarCostoControles()

        End Function


        Public Function ConsultarDatosCostoControl(ByVal idFactorCostoControl As Integer) As DsCostoControl

            Dim daoCosto As IDaoCostoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCostoControl)

            Return daoCosto.ConsultarDatosCostoControl(idFactorCostoControl)


        End Function

        ''' <summary>
        ''' Returns False when the DAO finds a range for the same company with exactly the same
        ''' valorInicial and valorFinal under a different idFactorCostoControl. Returns True when no
        ''' such row exists or when the match is the record being saved itself, as in an edit. Only
        ''' the first returned row is compared.
        ''' </summary>
        Private Function ObtenerRangoCosto(ByVal costo As DsCostoControl, ByVal idFactorCostoControl As Integer) As Boolean

            Dim daoCostoControl As IDaoCostoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCostoControl)

            Dim costoC As DsCostoControl = daoCostoControl.ConsultarRangoCostoControlPoridEmpresaAndValorInicialAndValorFinal(costo.TblCostoControl(0).idEmpresa, costo.TblCostoControl(0).valorInicial, costo.TblCostoControl(0).valorFinal)

            If costoC.TblCostoControl.Count > 0 Then
                If costoC.TblCostoControl(0).idFactorCostoControl <> costo.TblCostoControl(0).idFactorCostoControl Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If

        End Function

        Public Function ConsultarRangos(ByVal idEmpresa As Integer) As DsCostoControl

            Dim daoCosto As IDaoCostoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCostoControl)

            Dim rangos As DsCostoControl = daoCosto.ConsultarRangoCostoControlPoridEmpresa(idEmpresa)

            Return rangos

        End Function

        ''' <summary>
        ''' Two closed ranges overlap when each one starts no later than the other ends. Example:
        ''' existing 10–20 and new 15–30 give 10 &lt;= 30 and 20 &gt;= 15, so the result is False.
        ''' New 20–30 also fails because the shared endpoint 20 counts as overlap, while 21–30
        ''' passes. Rows with the same idFactorCostoControl are skipped so that an edited range is
        ''' not compared with its stored self.
        ''' </summary>
        Private Function validarRango(ByVal costo As DsCostoControl) As Boolean
            Dim rangos As DsCostoControl
            Dim rango As DsCostoControl.TblCostoControlRow

            rangos = ConsultarRangos(costo.TblCostoControl(0).idEmpresa)

            For Each rango In rangos.TblCostoControl

                If rango.idFactorCostoControl <> costo.TblCostoControl(0).idFactorCostoControl AndAlso rango.valorInicial <= costo.TblCostoControl(0).valorFinal AndAlso rango.valorFinal >= costo.TblCostoControl(0).valorInicial Then
                    Return False
                End If

            Next

            Return True

        End Function


        Public Sub GuardarCostoControl(ByVal costo As DsCostoControl)

            Dim daoCostoControl As IDaoCostoControl
            Dim dataBase As IDataBase

            Dim valorInicial As Integer
            Dim valorFinal As Integer

            valorInicial = Convert.ToInt32(costo.TblCostoControl(0).valorInicial)
            valorFinal = Convert.ToInt32(costo.TblCostoControl(0).valorFinal)

            ' Rejects empty and inverted ranges: 5–5 and 8–3 both throw, while 5–6 passes. The
            ' comparison uses the Int32-converted values, but the messages and later checks read
            ' the row values directly.
            If valorInicial > valorFinal Or valorInicial = valorFinal Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorValInicialMayorqValFinal, valorInicial, valorFinal)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            ' Runs before the overlap test, so an exact duplicate, which would also overlap, gets
            ' the more specific repeated-range message.
            If ObtenerRangoCosto(costo, costo.TblCostoControl(0).idFactorCostoControl) = False Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRangoRepetido, costo.TblCostoControl(0).valorInicial, costo.TblCostoControl(0).valorFinal)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            If validarRango(costo) = False Then
                Dim expL As New ExceptionLogicaNegocio
                Dim errorLogicanegocio As New ErrorLogicaNegocio
                errorLogicanegocio.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRangoNoValido, costo.TblCostoControl(0).valorInicial, costo.TblCostoControl(0).valorFinal)
                expL.agregarError(errorLogicanegocio)
                Throw expL
            End If

            ' Validation finishes before a connection is requested, so rejected input never starts
            ' a transaction.
            dataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

            daoCostoControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCostoControl)

            Try

                dataBase.BeginTran()
                daoCostoControl.GuardarRangoCostoControl(costo, dataBase)
                dataBase.CommitTran()

            Catch ex As Exception
                ' Any failure during the save undoes the transaction and is rethrown. The Finally
                ' block closes the connection on both the success and the failure path.
                dataBase.RollbackTran()
                Throw ex
            Finally
                dataBase.Close()
            End Try

        End Sub

    End Class

End Namespace
