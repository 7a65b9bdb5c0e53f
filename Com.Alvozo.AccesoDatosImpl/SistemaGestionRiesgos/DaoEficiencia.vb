' Reads the cost and benefit catalogues and the Eficiencia rows that pair them, returning the data
' through the DsEficiencia typed dataset. Each method gets the IDataBase from
' LocalizadorAccesoDatos, runs one query and merges its first table into the matching typed table.
' The class keeps no state. The two catalogue methods return only the filled DataTable, while the
' Eficiencia lookups return the whole dataset.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    Public Class DaoEficiencia
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEficiencia

#Region "HU021 Clasificar Control"

        ''' <summary>
        ''' SELECT * brings every Costo column, and Merge adds to TblCosto any column it does not
        ''' define. ConsultarBeneficioControles does the same for Beneficio.
        ''' </summary>
        Public Function ConsultarCostoControles() As LogicaNegocio.DsEficiencia.TblCostoDataTable Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEficiencia.ConsultarCostoControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT * FROM Costo"
            Dim resultado As New DsEficiencia
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sqlst, CommandType.Text)
            resultado.TblCosto.Merge(ds.Tables(0))
            Return resultado.TblCosto
        End Function

        Public Function ConsultarBeneficioControles() As LogicaNegocio.DsEficiencia.TblBeneficioDataTable Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEficiencia.ConsultarBeneficioControles
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT * FROM Beneficio"
            Dim resultado As New DsEficiencia
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sqlst, CommandType.Text)
            resultado.TblBeneficio.Merge(ds.Tables(0))
            Return resultado.TblBeneficio
        End Function

        ''' <summary>
        ''' Looks up the efficiency row for one benefit and cost pair. With no matching row
        ''' TblEficiencia comes back empty, and if several rows match, all of them are kept.
        ''' </summary>
        Public Function ConsultarRelacionBeneficioCosto(ByVal idBeneficio As Integer, ByVal idCosto As Integer) As LogicaNegocio.DsEficiencia Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEficiencia.ConsultarRelacionBeneficioCosto
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT * FROM Eficiencia WHERE idBeneficio = @idBeneficio AND idCosto = @idCosto"
            Dim resultado As New DsEficiencia
            Dim ds As New DataSet
            Dim parametros() As CmdParameter = New CmdParameter(1) {}
            parametros(0) = New CmdParameter("@idBeneficio", idBeneficio)
            parametros(1) = New CmdParameter("@idCosto", idCosto)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parametros)
            resultado.TblEficiencia.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Works in the other direction from ConsultarRelacionBeneficioCosto: given an Eficiencia
        ''' id, the returned row carries the idBeneficio and idCosto it pairs. An unknown id gives
        ''' an empty table.
        ''' </summary>
        Public Function ConsultarIdentificadoresDeCostoBeneficio(ByVal idEficiencia As Integer) As LogicaNegocio.DsEficiencia Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoEficiencia.ConsultarIdentificadoresDeCostoBeneficio
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT * FROM Eficiencia WHERE idEficiencia = @idEficiencia"
            Dim resultado As New DsEficiencia
            Dim ds As New DataSet
            Dim parametros() As CmdParameter = New CmdParameter(0) {}
            parametros(0) = New CmdParameter("@idEficiencia", idEficiencia)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parametros)
            resultado.TblEficiencia.Merge(ds.Tables(0))
            Return resultado
        End Function
#End Region

    End Class
End Namespace
