' Validates and saves a company's probability and impact parameter lists together, and offers a
' read of the probability list. Each probability text, then each impact text, is looked up by
' company. If a text already belongs to another record id, a business exception naming that text
' is thrown before any write. The two lists are then updated in one transaction, so a failure on
' any impact row also rolls back the probability updates.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.AccesoDatos
Namespace GestorConfiguracion

    Public Class GestorProbabilidad
        Private Shared instance As GestorProbabilidad = Nothing

        Private Sub New()

        End Sub

        Public Shared Function getInstance() As GestorProbabilidad
            If IsNothing(instance) Then
                instance = New GestorProbabilidad
            End If
            Return instance
        End Function

        Public Function ConsultarProbabilidad(ByVal idEmpresa As Integer) As DsProbabilidad
            Dim daoProbabilidad As IDaoProbabilidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProbabilidad)

            Return daoProbabilidad.ConsultarProbabilidad(idEmpresa)
        End Function

        Public Sub GuardarParametrizacionProbImpacto(ByVal dsProbabilidad As DsProbabilidad, ByVal dsImpacto As DsImpacto)
            Dim daoProbabilidad As IDaoProbabilidad = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProbabilidad)
            Dim daoImpacto As IDaoImpacto = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoImpacto)

            Dim probabilidadConsultada As DsProbabilidad
            Dim impactoConsultado As DsImpacto

            Dim f As Integer = 0
            ' f is a running index, so tblProbabilidad(f) is the same row as itemProbabilidad; the
            ' lookup uses that row's company and text.
            For Each itemProbabilidad As DsProbabilidad.tblProbabilidadRow In dsProbabilidad.tblProbabilidad
                probabilidadConsultada = daoProbabilidad.ConsultarProbabilidadPordescripcionProbabilidadAndidEmpresa(dsProbabilidad.tblProbabilidad(f).idEmpresa, dsProbabilidad.tblProbabilidad(f).texto)
                If probabilidadConsultada.tblProbabilidad.Count > 0 Then
                    ' A matching idProbabilidadEmpresa means the stored text is this row's own, so
                    ' saving a row with its unchanged text is allowed; with stored id 3 and
                    ' incoming id 4 the save stops here.
                    If probabilidadConsultada.tblProbabilidad(0).idProbabilidadEmpresa <> itemProbabilidad.idProbabilidadEmpresa Then
                        Dim excepcionLogicaNegocio As New ExceptionLogicaNegocio()
                        Dim errorLN As New ErrorLogicaNegocio()
                        errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorProbabilidadRepetida, dsProbabilidad.tblProbabilidad(f).texto)
                        excepcionLogicaNegocio.agregarError(errorLN)
                        Throw excepcionLogicaNegocio
                    End If
                End If
                f = f + 1
            Next

            Dim g As Integer = 0
            ' Impacts are checked only after every probability has passed, so when both lists have
            ' duplicates the probability one is reported.
            For Each itemImpacto As DsImpacto.TblImpactoRow In dsImpacto.TblImpacto
                impactoConsultado = daoImpacto.ConsultarImpactoPordescripcionImpactoAndidEmpresa(dsImpacto.TblImpacto(g).idEmpresa, dsImpacto.TblImpacto(g).texto)
                If impactoConsultado.TblImpacto.Count > 0 Then
                    If impactoConsultado.TblImpacto(0).idImpactoEmpresa <> itemImpacto.idImpactoEmpresa Then
                        Dim excepcionLogicaNegocio As New ExceptionLogicaNegocio()
                        Dim errorLN As New ErrorLogicaNegocio()
                        errorLN.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorImpactoRepetido, dsImpacto.TblImpacto(g).texto)
                        excepcionLogicaNegocio.agregarError(errorLN)
                        Throw excepcionLogicaNegocio
                    End If
                End If
                g = g + 1
            Next

            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Try
                db.BeginTran()
                Dim i As Integer = 0
                ' The rows of each dataset's first table are updated in order through the shared
                ' db, probabilities before impacts.
                For Each itemProbabilidad As Data.DataRow In dsProbabilidad.Tables(0).Rows
                    daoProbabilidad.ActualizarProbabilidad(itemProbabilidad, db)
                    i = i + 1
                Next

                Dim j As Integer = 0
                For Each itemImpacto As Data.DataRow In dsImpacto.Tables(0).Rows
                    daoImpacto.ActualizarImpacto(itemImpacto, db)
                    j = j + 1
                Next
                ' The commit happens only after both loops finish, so the two lists form one unit
                ' of work.
                db.CommitTran()

            Catch ex As Exception
                db.RollbackTran()
                Throw ex

            Finally
                ' Finally closes the database on both the commit path and the rollback path.
                db.Close()
            End Try
        End Sub

    End Class
End Namespace
