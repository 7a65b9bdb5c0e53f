' Business-layer service for currencies (DsDivisa): reads them by company or by id through the
' IDaoDivisa fetched from the locator on each call, and saves one after checking that no other
' currency already has its name or, when a code is given, its code. Only the save opens a
' transaction, on an IDataBase from the same locator; it commits on success, rolls back on failure
' and closes the connection in the Finally. Callers reach the shared instance through getInstance.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.RERO
Imports Com.Alvozo.LogicaNegocioImpl.GestorSGR

Namespace GestorRERO
Public Class GestorDivisa
    ''' <summary>
    ''' Created on the first getInstance call and reused for every later call.
    ''' </summary>
    Private Shared instance As GestorDivisa = Nothing
    Private Sub New()
    End Sub
    Public Shared Function getInstance() As GestorDivisa
        If IsNothing(instance) Then
            instance = New GestorDivisa()
        End If
        Return instance
    End Function

    Public Function ObtenerDivisasPorIdEmpresa(ByVal idEmpresa As Integer) As DsDivisa
        Dim dao As IDaoDivisa
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoDivisa)
        Return dao.ConsultarDivisasPorIdEmpresa(idEmpresa)
    End Function
    Public Function CargarDivisa(ByVal IdDivisa As Integer) As DsDivisa
        Dim dao As IDaoDivisa
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoDivisa)
        Return dao.ConsultarDivisasPorIdDivisa(IdDivisa)
    End Function
	
	''' <summary>
	''' Expects the row being saved at TblDivisa(0); its idDivisa separates a clash with another
	''' currency from the same currency being saved again: a name match with id 7 while saving id 7
	''' passes, a match with id 9 throws.
	''' </summary>
	Public Sub GuardarDivisa(ByVal divisa As DsDivisa)
        Dim dao As IDaoDivisa
        dao = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoDivisa)
        Dim dsDivisaPorNombre As DsDivisa = dao.ObtenerDivisaPorNombre(divisa)
        'validar si ya existe la divisa con el mismo nombre
        If dsDivisaPorNombre.TblDivisa.Count > 0 AndAlso dsDivisaPorNombre.TblDivisa(0).idDivisa <> divisa.TblDivisa(0).idDivisa Then
            Dim e As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
            Dim err As ErrorLogicaNegocio = New ErrorLogicaNegocio()
            err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorDivisaRepetido, divisa.TblDivisa(0).nombreDivisa)
            e.agregarError(err)
            Throw e
        End If
		' The code check runs only when a non-empty code is given, so any number of currencies may
		' share an empty code.
		If Not divisa.TblDivisa(0).codigo = "" Then
			'validar si ya existe la divisa con el mismo codigo
			Dim dsDivisaPorCodigo As DsDivisa = dao.ObtenerDivisaPorCodigoYEmpresa(divisa)
			If dsDivisaPorCodigo.TblDivisa.Count > 0 AndAlso dsDivisaPorCodigo.TblDivisa(0).idDivisa <> divisa.TblDivisa(0).idDivisa Then
				Dim e As ExceptionLogicaNegocio = New ExceptionLogicaNegocio()
				Dim err As ErrorLogicaNegocio = New ErrorLogicaNegocio()
				err.Descripcion = String.Format(My.Resources.DescripcionErrores.ErrorDivisaRepetidoPorCodigo, divisa.TblDivisa(0).codigo)
				e.agregarError(err)
				Throw e
			End If
		End If
		
		Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Try
            db.BeginTran()
            Dim idDivisa As Integer = dao.GuardarDivisa(divisa, db)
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
