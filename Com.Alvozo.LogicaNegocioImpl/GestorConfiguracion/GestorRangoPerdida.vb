' Manages loss ranges per company and impact type through the IDaoRangoPerdida obtained from
' LocalizadorAccesoDatos, behind one shared instance from getInstance. Queries return the DAO data
' set with valorInicial_valorFinal filled in as a truncated "initial-final" label. GuardarRango
' validates the first row of the incoming data set only when its idTipoImpacto is 1, sets that
' row's midpoint and writes it inside a transaction. EliminarRango refuses ranges still counted in
' studies and otherwise deletes inside a transaction; both writes roll back and rethrow on failure
' and close the database handle in every case.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.GestorConfiguracionElementosSGR
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR


Namespace GestorConfiguracion
Public Class GestorRangoPerdida
    ''' <summary>
    ''' Created on the first getInstance call and shared by every later caller.
    ''' </summary>
    Private Shared instance As GestorRangoPerdida = Nothing

    Private Sub New()

    End Sub

    Public Shared Function getInstance() As GestorRangoPerdida
        If IsNothing(instance) Then
            instance = New GestorRangoPerdida
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Loads the company's ranges for one impact type and builds each row's label from its bounds;
    ''' validarRango reuses this list.
    ''' </summary>
    Public Function ConsultarRangos(ByVal idEmpresa As Integer, ByVal idTipoImpacto As Integer) As DsRangoPerdida
        Dim daoRangoPerdida As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim dsRango As DsRangoPerdida = daoRangoPerdida.ConsultarRangoPerdidasPoridEmpresa(idEmpresa, idTipoImpacto)
        Dim vR As String
        Dim vI As String
        Dim vF As String
        Dim drRango As DsRangoPerdida.TblRangoPerdidaRow
        For Each drRango In dsRango.TblRangoPerdida.Rows
            ' Decimal.Truncate drops the fraction toward zero, so bounds 1500.75 and 3000.20 give
            ' the label "1500-3000".
            vI = Convert.ToString(Decimal.Truncate(drRango.valorInicial))
            vF = Convert.ToString(Decimal.Truncate(drRango.valorFinal))
            vR = vI + "-" + vF
            drRango.valorInicial_valorFinal = vR
        Next
        Return dsRango
    End Function

    ''' <summary>
    ''' Only row 0 of rango is read, validated and given a midpoint; the DAO receives the whole data
    ''' set.
    ''' </summary>
    Public Sub GuardarRango(ByVal rango As DsRangoPerdida)
        Dim daoRango As IDaoRangoPerdida
        Dim db As IDataBase
        Dim rangoValido As Boolean
        Dim valFinal As Double = Convert.ToDouble(rango.TblRangoPerdida(0).valorFinal)
        Dim valInicial As Double = Convert.ToDouble(rango.TblRangoPerdida(0).valorInicial)
        Dim idTipoImpacto As Integer = rango.TblRangoPerdida(0).idTipoImpacto
        Dim resultado As Double
        ' The three checks below run only for impact type 1; other types go straight to the
        ' midpoint and the save.
        If idTipoImpacto = 1 Then

            ' Equal bounds are rejected too, so valorInicial must be strictly below valorFinal.
            If (valInicial > valFinal Or valInicial = valFinal) Then
                Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
                Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorValInicialMayorqValFinal, valInicial, valFinal)
                ex.agregarError(er)
                Throw ex
            End If
            ' Rejects bounds already stored for the same company under another idRango, while an
            ' existing range being edited may keep its own bounds.
            rangoValido = ObtenerRango(rango, rango.TblRangoPerdida(0).idRango)
            If (rangoValido = False) Then
                Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
                Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRangoRepetido, rango.TblRangoPerdida(0).valorInicial, rango.TblRangoPerdida(0).valorFinal)
                ex.agregarError(er)
                Throw ex
            End If
            rangoValido = validarRango(rango)
            If (rangoValido = False) Then
                Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
                Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
                er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorRangoNoValido, rango.TblRangoPerdida(0).valorInicial, rango.TblRangoPerdida(0).valorFinal)
                ex.agregarError(er)
                Throw ex
            End If
        End If
        ' Midpoint of the bounds in Double, e.g. 1000 and 3000 give 2000.
        resultado = (valFinal + valInicial) / 2
        rango.TblRangoPerdida(0).puntoMedio = resultado
        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        daoRango = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        ' Commit happens only after the DAO save returns; any exception rolls the transaction back
        ' and is rethrown, and Finally closes the handle either way.
        Try
            db.BeginTran()
            Dim idPerdInsertada As Integer
            idPerdInsertada = daoRango.GuardarRangoPerdida(rango, db)
            db.CommitTran()

        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns False only when the DAO finds a row with the same company and bounds whose idRango
    ''' differs from row 0's; no match, or a match on the row itself, returns True.
    ''' </summary>
    Private Function ObtenerRango(ByVal rango As DsRangoPerdida, idRango As Integer) As Boolean
        Dim daoRango As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim dsRango As DsRangoPerdida = daoRango.ConsultarRangoPerdidasPoridEmpresaAndvalorInicialAndvalorFinal(rango.TblRangoPerdida(0).idEmpresa, rango.TblRangoPerdida(0).valorInicial, rango.TblRangoPerdida(0).valorFinal)
        If dsRango.TblRangoPerdida.Count > 0 Then
            If dsRango.TblRangoPerdida(0).idRango <> rango.TblRangoPerdida(0).idRango Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function

    Public Function CargarRango(ByVal IdRango As Integer) As DsRangoPerdida
        Dim daoRango As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Return daoRango.ConsultarRangoPerdidasPoridRango(IdRango)
    End Function

    ''' <summary>
    ''' Deletion is refused with a business exception, before any transaction opens, when
    ''' ContarRangoPerdidaEnEstudioAmenaza returns a non-zero count for the range.
    ''' </summary>
    Public Sub EliminarRango(ByVal IdRango As Integer)
        Dim db As IDataBase
        Dim daoRango As IDaoRangoPerdida = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoRangoPerdida)
        Dim count As Integer = daoRango.ContarRangoPerdidaEnEstudioAmenaza(IdRango)

        If count <> 0 Then
            Dim ex As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
            Dim er As ErrorLogicaNegocio = New ErrorLogicaNegocio()
            er.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorEliminacionRango, IdRango)
            ex.agregarError(er)
            Throw ex
        End If

        db = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            daoRango.EliminarRangoPerdida(IdRango, db)
            db.CommitTran()
        Catch ex As Exception
            db.RollbackTran()
            Throw ex
        Finally
            db.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns False as soon as a stored range of the same company and impact type has a lower
    ''' valorImpacto and ends at or beyond the new range's start, so ranges must climb with impact.
    ''' </summary>
    Private Function validarRango(ByVal rango As DsRangoPerdida) As Boolean
        Dim dsRango As DsRangoPerdida = ConsultarRangos(rango.TblRangoPerdida(0).idEmpresa, rango.TblRangoPerdida(0).idTipoImpacto)
        For Each drRangoActual As DsRangoPerdida.TblRangoPerdidaRow In dsRango.TblRangoPerdida
            ' Example: a stored range 0-1000 with impact 1 blocks a new impact-2 range starting at
            ' 1000 but not one starting at 1001.
            If drRangoActual.valorImpacto < rango.TblRangoPerdida(0).valorImpacto AndAlso (drRangoActual.valorFinal > rango.TblRangoPerdida(0).valorInicial Or drRangoActual.valorFinal = rango.TblRangoPerdida(0).valorInicial) Then
                Return False
            End If
        Next
        Return True
    End Function

End Class
End Namespace
