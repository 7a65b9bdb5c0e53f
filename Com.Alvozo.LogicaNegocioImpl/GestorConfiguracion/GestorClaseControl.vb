' Loads and saves control class and control effectiveness settings through DAOs obtained from
' LocalizadorAccesoDatos, behind a single shared instance. GuardarParametrizacionControles first
' runs ValidadcionesClaseControl and ValidadcionesEfectividadControl. It then writes every row of
' both DataSets inside one database transaction. Each validation checks that a row's value (and,
' for effectiveness, its text) is not already stored for the same company under another id. It
' also checks that the values of the first four rows are strictly descending. Any failed check
' throws ExceptionLogicaNegocio before the transaction is opened, so nothing is written.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio

Namespace GestorConfiguracion

    ''' <summary>
    '''  GestorClaseControl
    ''' </summary>
    Public Class GestorClaseControl

#Region "Atributos"

        ''' <summary>
        ''' Shared instance created lazily by getInstance. The class keeps no other state, so every
        ''' caller uses the same stateless object.
        ''' </summary>
        Private Shared instance As GestorClaseControl = Nothing

#End Region


#Region "Constructor"

        ''' <summary>
        ''' Constructor del GestorClaseControl, se pone en private para que nadie pueda instanciarlo
        ''' </summary>
        Private Sub New()

        End Sub

#End Region


#Region "Metodos"

        ''' <summary>
        ''' Permite obtener la única instancia del GestorClaseControl
        ''' </summary>
        ''' <returns>El GestorClaseControl</returns>
        Public Shared Function getInstance() As GestorClaseControl
            ' The first call creates the instance and later calls return that same object.
            If IsNothing(instance) Then
                instance = New GestorClaseControl
            End If
            Return instance
        End Function

        ''' <summary>
        '''   Permite consultar Datos de la clasecontrol
        ''' </summary>
        ''' <returns>Datos clase control</returns>
        Public Function ConsultarClaseControl(ByVal idEmpresa As Integer) As DsClaseControl

            ' The DAO is fetched from the service locator on every call rather than kept in a
            ' field.
            Dim dao As IDaoClaseControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoClaseControl), IDaoClaseControl)

            Return dao.ConsultarClaseControl(idEmpresa)

        End Function

        ''' <summary>
        '''   Permite consultar Datos de la clase control por el valor de la clase
        ''' </summary>
        ''' <returns>Datos clase control</returns>
        Public Function ConsultarClaseControlPoridClase(ByVal idClase As Integer) As DsClaseControl

            Dim dao As IDaoClaseControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoClaseControl), IDaoClaseControl)

            Return dao.ConsultarClaseControlPoridClase(idClase)

        End Function

        ''' <summary>
        '''   Permite guardar la modificación de la clase control
        ''' </summary>
        Public Sub GuardarParametrizacionControles(ByVal dsClase As DsClaseControl, ByVal dsEfectividad As DsEfectividadControl)

            'Se obtiene el DaoClaseControl
            Dim dao As IDaoClaseControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoClaseControl), AccesoDatos.ConfiguracionElementoSGR.IDaoClaseControl)

            'Se obtiene el DaoEfectividadControl
            Dim daoEfectividadControl As IDaoEfectividadControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEfectividadControl), AccesoDatos.ConfiguracionElementoSGR.IDaoEfectividadControl)

            ' Both validations run before the database object is obtained and before BeginTran. A
            ' validation exception therefore leaves the store untouched and never reaches the
            ' rollback below.
            ValidadcionesClaseControl(dsClase)
            ValidadcionesEfectividadControl(dsEfectividad)

            ' This single database object is passed to every DAO update, so the class rows and the
            ' effectiveness rows all belong to the same transaction.
            Dim dataBase As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            Dim dr As DataRow
            Try

                dataBase.BeginTran() ' Se inicia la transacción
                ' Only the first table of each DataSet is written, one DAO call per row.
                For Each dr In dsClase.Tables(0).Rows
                    'Se actualiza la clase control
                    dao.ActualizarClaseControl(dr, dataBase)

                Next
                For Each dr In dsEfectividad.Tables(0).Rows
                    'Se actualiza la efectividad del control
                    daoEfectividadControl.ActualizarValorEfectividadControl(dr, dataBase)
                    ' Each effectiveness row is written twice, value first and then text, both
                    ' with the same row and database object.
                    daoEfectividadControl.ActualizarTextoEfectividadControl(dr, dataBase)
                Next
                dataBase.CommitTran() ' Se confirma la transccion

            Catch ex As Exception
                ' A failure in any update, in either loop, undoes all updates made so far in both
                ' loops. The exception is then passed on to the caller.
                dataBase.RollbackTran() 'Se cancela la transacción
                Throw ex 'Se lanza la Exception
            Finally
                ' Runs on both success and failure, so the connection is closed after a commit or
                ' a rollback.
                dataBase.Close()
            End Try

        End Sub


        ''' <summary>
        '''   Permite realizar validaciones en la actualicación de la clase control
        ''' </summary>
        Public Sub ValidadcionesClaseControl(ByVal dsClase As DsClaseControl)

            ' Validation has two phases. First it checks that each submitted value is unique per
            ' company. Then it checks that the first four rows are in strictly descending order.
            ' It stops at the first failure.
            Dim daoClaseControl As IDaoClaseControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoClaseControl), AccesoDatos.ConfiguracionElementoSGR.IDaoClaseControl)

            Dim resultados As DsClaseControl

            ' One exception and one error object are reused by every check. Each check throws as
            ' soon as it adds its error, so the exception never carries more than one error.
            Dim ex As New ExceptionLogicaNegocio()
            Dim er As New ErrorLogicaNegocio()
            'Se realiza validaciones de clase control
            Dim contador As Integer = 0
            For Each row As DsClaseControl.TblClaseControlRow In dsClase.TblClaseControl
                ' contador advances once per row, so indexing by contador reads the same row as
                ' row. The lookup finds stored rows of this company with the same valorClase, and
                ' only the first match is compared.
                resultados = daoClaseControl.ConsultarClaseControlPorvalorClaseControlAndidEmpresa(dsClase.TblClaseControl(contador).idEmpresa, dsClase.TblClaseControl(contador).valorClase)
                If resultados.TblClaseControl.Count > 0 Then
                    ' A match with the row's own idClase is allowed, so resubmitting an unchanged
                    ' value passes. For example, sending idClase 5 with value 3 while idClase 7
                    ' already stores 3 raises ErrorValorClaseControlRepetido.
                    If resultados.TblClaseControl(0).idClase <> row.idClase Then
                        er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorValorClaseControlRepetido, dsClase.TblClaseControl(contador).valorClase)
                        ex.agregarError(er)
                        Throw ex
                    End If
                End If
                contador = contador + 1

            Next

            Dim idClase As Integer
            Dim valorClaseOne As Decimal
            Dim valorClaseTwo As Decimal
            Dim valorClaseThree As Decimal
            Dim valorClaseFour As Decimal
            ' consecutivo selects which slot a row fills, in the DataSet's row order. Rows after
            ' the fourth are ignored. With fewer than four rows, the unfilled values stay 0 and
            ' the unfilled texts stay "".
            Dim consecutivo As Integer = 0
            Dim consulta As DsClaseControl
            Dim textoClaseOne As String = ""
            Dim textoClaseTwo As String = ""
            Dim textoClaseThree As String = ""
            Dim textoClaseFour As String = ""
            For Each row As DsClaseControl.TblClaseControlRow In dsClase.TblClaseControl
                idClase = row.idClase


                If consecutivo = 0 Then

                    valorClaseOne = row.valorClase
                    ' The text used in error messages comes from the stored row for idClase, not
                    ' from the submitted row. An id with no stored row makes the (0) index fail
                    ' with an exception.
                    consulta = daoClaseControl.ConsultarClaseControlPoridClase(idClase)
                    textoClaseOne = consulta.TblClaseControl(0).texto
                ElseIf consecutivo = 1 Then

                    valorClaseTwo = row.valorClase
                    consulta = daoClaseControl.ConsultarClaseControlPoridClase(idClase)
                    textoClaseTwo = consulta.TblClaseControl(0).texto
                ElseIf consecutivo = 2 Then

                    valorClaseThree = row.valorClase
                    consulta = daoClaseControl.ConsultarClaseControlPoridClase(idClase)
                    textoClaseThree = consulta.TblClaseControl(0).texto
                ElseIf consecutivo = 3 Then

                    valorClaseFour = row.valorClase
                    consulta = daoClaseControl.ConsultarClaseControlPoridClase(idClase)
                    textoClaseFour = consulta.TblClaseControl(0).texto

                End If
                consecutivo = consecutivo + 1


            Next
            ' Together these six pairwise checks require One > Two > Three > Four. For example,
            ' 4,3,2,1 passes, while 4,3,3,1 fails at the Two/Three check with textoClaseThree and
            ' textoClaseTwo in the message. With three rows 5,3,0, the unfilled Four is 0 and
            ' fails against Three, which is also 0.
            If valorClaseOne <= valorClaseTwo Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorClaseMaxMayorQueMod, textoClaseTwo, textoClaseOne)
                ex.agregarError(er)
                Throw ex
            End If

            If valorClaseOne <= valorClaseThree Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorClaseMaxMayorQueMod, textoClaseThree, textoClaseOne)
                ex.agregarError(er)
                Throw ex
            End If

            If valorClaseOne <= valorClaseFour Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorClaseMaxMayorQueMod, textoClaseFour, textoClaseOne)
                ex.agregarError(er)
                Throw ex
            End If

            If valorClaseTwo <= valorClaseThree Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorClaseMaxMayorQueMod, textoClaseThree, textoClaseTwo)
                ex.agregarError(er)
                Throw ex
            End If


            If valorClaseTwo <= valorClaseFour Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorClaseMaxMayorQueMod, textoClaseFour, textoClaseTwo)
                ex.agregarError(er)
                Throw ex
            End If

            ' This is the last pair. Reaching the end without throwing means all four values are
            ' strictly descending.
            If valorClaseThree <= valorClaseFour Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorClaseMaxMayorQueMod, textoClaseFour, textoClaseThree)
                ex.agregarError(er)
                Throw ex
            End If

        End Sub


        ''' <summary>
        '''   Permite realizar validaciones en la clase de Efectividad de control
        ''' </summary>
        Public Sub ValidadcionesEfectividadControl(ByVal dsEfectividad As DsEfectividadControl)

            ' Same scheme as ValidadcionesClaseControl, with an extra pass. Values must be unique
            ' per company, texts must be unique per company, and the first four valorEfectividad
            ' values must be strictly descending.
            Dim daoEfectividadControl As IDaoEfectividadControl = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEfectividadControl), AccesoDatos.ConfiguracionElementoSGR.IDaoEfectividadControl)

            Dim resultados As DsEfectividadControl

            Dim ex As New ExceptionLogicaNegocio()
            Dim er As New ErrorLogicaNegocio()
            'Se realiza validaciones de efectividad de control
            Dim contador As Integer = 0
            For Each row As DsEfectividadControl.TblEfectividadControlRow In dsEfectividad.TblEfectividadControl
                ' Looks up stored effectiveness rows of the same company with the same
                ' valorEfectividad. A first match with a different idEfectividadControl is
                ' reported as a repeated value.
                resultados = daoEfectividadControl.ConsultarEfectividadControlPorvalorEfectividadControlAndidEmpresa(dsEfectividad.TblEfectividadControl(contador).idEmpresa, dsEfectividad.TblEfectividadControl(contador).valorEfectividad)
                If resultados.TblEfectividadControl.Count > 0 Then
                    If resultados.TblEfectividadControl(0).idEfectividadControl <> row.idEfectividadControl Then
                        er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorValorEfectividadControlRepetido, dsEfectividad.TblEfectividadControl(contador).valorEfectividad)
                        ex.agregarError(er)
                        Throw ex
                    End If
                End If
                contador = contador + 1

            Next
            ' Resets the index so that the text pass starts again at the first row, in step with
            ' row.
            contador = 0
            For Each row As DsEfectividadControl.TblEfectividadControlRow In dsEfectividad.TblEfectividadControl
                ' Same uniqueness rule as the value pass, keyed on texto. A stored row of this
                ' company with the same text under another id raises
                ' ErrorEfectividadControlRepetida.
                resultados = daoEfectividadControl.ConsultarEfectividadControlPortextoEfectividadControlAndidEmpresa(dsEfectividad.TblEfectividadControl(contador).idEmpresa, dsEfectividad.TblEfectividadControl(contador).texto)
                If resultados.TblEfectividadControl.Count > 0 Then
                    If resultados.TblEfectividadControl(0).idEfectividadControl <> row.idEfectividadControl Then
                        er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectividadControlRepetida, dsEfectividad.TblEfectividadControl(contador).texto)
                        ex.agregarError(er)
                        Throw ex
                    End If
                End If
                contador = contador + 1

            Next

            Dim idEfectividadControl As Integer
            Dim valorClaseOne As Decimal
            Dim valorClaseTwo As Decimal
            Dim valorClaseThree As Decimal
            Dim valorClaseFour As Decimal
            ' Slots are filled by row position as in the class validation. A missing fifth or
            ' later row is ignored, and missing earlier slots stay 0 with empty text.
            Dim consecutivo As Integer = 0
            Dim consulta As DsEfectividadControl
            Dim textoClaseOne As String = ""
            Dim textoClaseTwo As String = ""
            Dim textoClaseThree As String = ""
            Dim textoClaseFour As String = ""
            For Each row As DsEfectividadControl.TblEfectividadControlRow In dsEfectividad.TblEfectividadControl
                idEfectividadControl = row.idEfectividadControl


                If consecutivo = 0 Then

                    valorClaseOne = row.valorEfectividad
                    ' The message text is read from the stored row for this id. An id with no
                    ' stored row makes the (0) index fail with an exception.
                    consulta = daoEfectividadControl.ConsultarEfectividadControlPoridEfectividadControl(idEfectividadControl)
                    textoClaseOne = consulta.TblEfectividadControl(0).texto
                ElseIf consecutivo = 1 Then

                    valorClaseTwo = row.valorEfectividad
                    consulta = daoEfectividadControl.ConsultarEfectividadControlPoridEfectividadControl(idEfectividadControl)
                    textoClaseTwo = consulta.TblEfectividadControl(0).texto
                ElseIf consecutivo = 2 Then

                    valorClaseThree = row.valorEfectividad
                    consulta = daoEfectividadControl.ConsultarEfectividadControlPoridEfectividadControl(idEfectividadControl)
                    textoClaseThree = consulta.TblEfectividadControl(0).texto
                ElseIf consecutivo = 3 Then

                    valorClaseFour = row.valorEfectividad
                    consulta = daoEfectividadControl.ConsultarEfectividadControlPoridEfectividadControl(idEfectividadControl)
                    textoClaseFour = consulta.TblEfectividadControl(0).texto

                End If
                consecutivo = consecutivo + 1


            Next
            ' Requires One > Two > Three > Four over valorEfectividad, reported with
            ' ErrorEfectMaxMayorQueMod. For example, 0.9,0.6,0.6,0.1 fails at the Two/Three pair,
            ' naming the third text and then the second.
            If valorClaseOne <= valorClaseTwo Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectMaxMayorQueMod, textoClaseTwo, textoClaseOne)
                ex.agregarError(er)
                Throw ex
            End If

            If valorClaseOne <= valorClaseThree Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectMaxMayorQueMod, textoClaseThree, textoClaseOne)
                ex.agregarError(er)
                Throw ex
            End If

            If valorClaseOne <= valorClaseFour Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectMaxMayorQueMod, textoClaseFour, textoClaseOne)
                ex.agregarError(er)
                Throw ex
            End If

            If valorClaseTwo <= valorClaseThree Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectMaxMayorQueMod, textoClaseThree, textoClaseTwo)
                ex.agregarError(er)
                Throw ex
            End If


            If valorClaseTwo <= valorClaseFour Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectMaxMayorQueMod, textoClaseFour, textoClaseTwo)
                ex.agregarError(er)
                Throw ex
            End If

            ' Passing this last pair means the four effectiveness values are strictly descending
            ' and the save may proceed.
            If valorClaseThree <= valorClaseFour Then
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEfectMaxMayorQueMod, textoClaseFour, textoClaseThree)
                ex.agregarError(er)
                Throw ex
            End If


        End Sub


#End Region

    End Class

End Namespace
