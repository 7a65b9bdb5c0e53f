' Links an operational event to accounting accounts: lists the candidate rows for an event and
' company, then saves the user's selection. Saving first requires the values of the selected rows
' to add up exactly to the event's net loss. It then, inside one transaction, inserts selected
' rows that have no id yet and removes unselected rows that already have one, rolling back all of
' it if any step fails.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

Namespace GestorRERO
Public Class GestorEventoCuentaPUC

    Private Shared instance As GestorEventoCuentaPUC = Nothing

    Private Sub New()
    End Sub

    Public Shared Function getInstance() As GestorEventoCuentaPUC
        If IsNothing(instance) Then
            instance = New GestorEventoCuentaPUC()
        End If
        Return instance
    End Function

    Public Function ConsultarEventoCuentasPUCParaRelacionar(ByVal idEventoOperativo As Integer, ByVal idEmpresa As Integer) As DsEventoCuentaPUC
        Dim dao As IDaoEventoCuentaPUC
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoCuentaPUC)
        Return dao.ConsultarEventoCuentasPUCParaRelacionar(idEventoOperativo, idEmpresa)
    End Function

    ''' <summary>
    ''' Each row's seleccionado flag and idCuentaEventoOperativo together decide its action;
    ''' selected rows that already have an id and unselected rows with id 0 cause no call.
    ''' </summary>
    Public Sub GuardarRelacionEventoCuentaPUC(ByVal eventoCuentaPUC As DsEventoCuentaPUC, ByVal valorPerdidaNeta As Decimal)
        Dim dao As IDaoEventoCuentaPUC
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEventoCuentaPUC)

        'Validar que el valor la suma de las relaciones sea igual al valor de la perdida neta del evento
        Dim valorCuentaPUC As Decimal = 0
        For Each cuentaPUC As DsEventoCuentaPUC.TblEventoCuentaPUCRow In eventoCuentaPUC.TblEventoCuentaPUC.Rows
            If cuentaPUC.seleccionado Then
                valorCuentaPUC += cuentaPUC.valor
            End If
        Next

        ' Exact Decimal comparison: selected values 300 and 200 sum to 500, which passes against a
        ' net loss of 500; against 450 it throws and the message shows the sum 500.
        If valorPerdidaNeta <> valorCuentaPUC Then
            Dim e As New ExceptionLogicaNegocio()
            Dim err As New ErrorLogicaNegocio()
            err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorValorTotalNoEsIgualValorPerdidaNeta, valorCuentaPUC)
            e.agregarError(err)
            Throw e
        End If

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim gestor As GestorEstudio = GestorEstudio.getInstance
        Try
            db.BeginTran()
            For Each cuentaPUC As DsEventoCuentaPUC.TblEventoCuentaPUCRow In eventoCuentaPUC.TblEventoCuentaPUC.Rows
                If cuentaPUC.seleccionado Then
                    'Insertar
                    If cuentaPUC.idCuentaEventoOperativo = 0 Then
                        dao.InsertarEventoCuentaPUC(cuentaPUC, db)
                    End If
                Else
                    'Eliminar
                    If Not cuentaPUC.seleccionado AndAlso cuentaPUC.idCuentaEventoOperativo <> 0 Then
                        ' The id goes as text together with the table and key column names, and
                        ' the open db is handed over so the removal belongs to the same
                        ' transaction as the inserts.
                        gestor.EliminacionEnCascada("CuentaEventoOperativo", "idCuentaEventoOperativo", CType(cuentaPUC.idCuentaEventoOperativo, String), db)
                    End If
                End If
            Next
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

End Class
End Namespace
