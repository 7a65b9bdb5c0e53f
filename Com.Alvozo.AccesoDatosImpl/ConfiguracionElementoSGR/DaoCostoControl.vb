' Reads cost levels from the Costo table and the per-company ranges in FactorCostoControl, loading
' each result into the TblCostoControl table of DsCostoControl. The read methods get their own
' IDataBase from LocalizadorAccesoDatos. Each fills a plain DataSet and then merges its first
' table into TblCostoControl by column name. Ranges are only read or updated here:
' GuardarRangoCostoControl runs on a connection the caller supplies and never inserts a row.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Namespace ConfiguracionElementoSGR
	Public Class DaoCostoControl
		Implements IDaoCostoControl

		''' <summary>
		''' Lists all cost levels with their display text. It uses the ExecuteQuery overload without
		''' parameters, and the rows are ordered by idCosto.
		''' </summary>
		Public Function ConsultarCostoControles() As DsCostoControl Implements IDaoCostoControl.ConsultarCostoControles
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			' A cost whose idDescripcion has no DescripcionModificada row is dropped by the join.
			Dim sql As String = "SELECT c.idCosto, c.significadoCosto as significadoCosto, c.valor, dm.texto as descripcionCosto " & _
				"FROM Costo c, DescripcionModificada dm " & _
				"WHERE(c.idDescripcion = dm.idDescripcion) " & _
				"ORDER BY c.idCosto "
			Dim ds As DsCostoControl = New DsCostoControl
			Dim dSet As DataSet = New DataSet
			db.ExecuteQuery(dSet, sql, CommandType.Text)
			ds.TblCostoControl.Merge(dSet.Tables(0))
			Return ds
		End Function

        ''' <summary>
        ''' Returns one range row together with the significadoCosto of the cost level it belongs
        ''' to, found through fcc.idCosto.
        ''' </summary>
        Public Function ConsultarDatosCostoControl(ByVal idFactorCostoControl As Integer) As DsCostoControl Implements IDaoCostoControl.ConsultarDatosCostoControl
            Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
            Dim sql As String = "SELECT fcc.idFactorCostoControl, c.significadoCosto as significadoCosto, " & _
                "fcc.valorInicial, fcc.valorFinal FROM FactorCostoControl fcc, Costo C " & _
                "WHERE fcc.idFactorCostoControl = @idFactorCostoControl " & _
                "AND fcc.idCosto = c.idCosto"
            Dim ds As DsCostoControl = New DsCostoControl
            Dim dSet As DataSet = New DataSet
            Dim param(0) As AccesoDatos.CmdParameter

            param(0) = New AccesoDatos.CmdParameter("@idFactorCostoControl", idFactorCostoControl)
            db.ExecuteQuery(dSet, sql, CommandType.Text, param)
            ds.TblCostoControl.Merge(dSet.Tables(0))
            Return ds

        End Function

		''' <summary>
		''' Finds a range by exact equality on both bounds, not by overlap. For example, a stored
		''' range 0 to 100 is found by 0/100, but not by 0/150 or 50/100.
		''' </summary>
		Public Function ConsultarRangoCostoControlPoridEmpresaAndValorInicialAndValorFinal(ByVal idEmpresa As Integer, ByVal valorInicial As Decimal, ByVal valorFinal As Decimal) As DsCostoControl Implements IDaoCostoControl.ConsultarRangoCostoControlPoridEmpresaAndValorInicialAndValorFinal
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim sql As String = "SELECT fcc.idFactorCostoControl, fcc.idEmpresa, fcc.valorInicial, fcc.valorFinal FROM FactorCostoControl fcc, Costo C " & _
				"WHERE fcc.idEmpresa = @idEmpresa AND fcc.valorInicial = @valorInicial AND fcc.valorFinal = @valorFinal " & _
				"AND fcc.idCosto = c.idCosto"
			Dim ds As DsCostoControl = New DsCostoControl
			Dim dSet As DataSet = New DataSet
            Dim param(2) As AccesoDatos.CmdParameter

			param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
			param(1) = New AccesoDatos.CmdParameter("@valorInicial", valorInicial)
			param(2) = New AccesoDatos.CmdParameter("@valorFinal", valorFinal)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblCostoControl.Merge(dSet.Tables(0))
			Return ds
		End Function

		''' <summary>
		''' Returns all ranges of a company in ascending valorInicial order, so consecutive rows run
		''' from the lowest band to the highest.
		''' </summary>
		Public Function ConsultarRangoCostoControlPoridEmpresa(ByVal idEmpresa As Integer) As DsCostoControl Implements IDaoCostoControl.ConsultarRangoCostoControlPoridEmpresa
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim sql As String = "SELECT fcc.idFactorCostoControl, c.significadoCosto as significadoCosto, fcc.valorInicial, fcc.valorFinal FROM FactorCostoControl fcc, Costo C " & _
				"WHERE fcc.idEmpresa = @idEmpresa " & _
				"AND fcc.idCosto = c.idCosto " & _
				"ORDER BY fcc.valorInicial"
			Dim ds As DsCostoControl = New DsCostoControl
			Dim dSet As DataSet = New DataSet
			Dim param(0) As AccesoDatos.CmdParameter

			param(0) = New AccesoDatos.CmdParameter("@idEmpresa", idEmpresa)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblCostoControl.Merge(dSet.Tables(0))
			Return ds
		End Function

		''' <summary>
		''' Updates only the first TblCostoControl row and writes just the company and the two
		''' bounds; idCosto is not changed. The result is the row's idFactorCostoControl boxed as
		''' Object, whether or not a row matched.
		''' </summary>
		Public Function GuardarRangoCostoControl(ByVal costo As DsCostoControl, ByVal db As AccesoDatos.IDataBase) As Object Implements IDaoCostoControl.GuardarRangoCostoControl
			Dim sql As String = "UPDATE FactorCostoControl SET idEmpresa = @idEmpresa, valorInicial = @valorInicial, valorFinal = @valorFinal WHERE idFactorCostoControl = @idFactorCostoControl"
			Dim param(3) As AccesoDatos.CmdParameter

			param(0) = New AccesoDatos.CmdParameter("@idFactorCostoControl", costo.TblCostoControl(0).idFactorCostoControl)
            param(1) = New AccesoDatos.CmdParameter("@idEmpresa", costo.TblCostoControl(0).idEmpresa)
			param(2) = New AccesoDatos.CmdParameter("@valorInicial", costo.TblCostoControl(0).valorInicial)
			param(3) = New AccesoDatos.CmdParameter("@valorFinal", costo.TblCostoControl(0).valorFinal)
			db.ExecuteCommand(sql, CommandType.Text, param)

			Return costo.TblCostoControl(0).idFactorCostoControl
		End Function

		''' <summary>
		''' Returns every column of one Costo row, merged into TblCostoControl by column name.
		''' </summary>
		Public Function ConsultarValorCosto(ByVal idCosto As Integer) As DsCostoControl Implements IDaoCostoControl.ConsultarValorCosto
			Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
			Dim sql As String = "SELECT * FROM Costo c WHERE c.idCosto = @idCosto"
			Dim ds As DsCostoControl = New DsCostoControl
			Dim dSet As DataSet = New DataSet
			Dim param(0) As AccesoDatos.CmdParameter

			param(0) = New AccesoDatos.CmdParameter("@idCosto", idCosto)
			db.ExecuteQuery(dSet, sql, CommandType.Text, param)
			ds.TblCostoControl.Merge(dSet.Tables(0))
			Return ds
        End Function

	End Class
End Namespace
