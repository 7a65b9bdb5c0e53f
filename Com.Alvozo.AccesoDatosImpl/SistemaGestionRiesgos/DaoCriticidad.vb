' Reads risk-level colours, criticality values and company-specific description texts, and returns
' them in a DsCriticidad typed dataset. Every method follows one pattern: get the IDataBase
' service from LocalizadorAccesoDatos, run a text query with named parameters, then merge the
' first result table into TblCriticidad. The class holds no state, so its calls are independent
' and can come in any order. Where a company is given, Empresa.idMetodo links it to the
' probability, impact and inherent-risk rows of the same method.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    Public Class DaoCriticidad
        Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad

        ''' <summary>
        ''' Finds the colour for one cell of the probability/impact grid. Rows are matched on the
        ''' numeric values, not the ids, and only within the method whose idMetodo equals the
        ''' company's. Two companies on different methods can therefore get different colours for
        ''' the same pair. A pair with no Criticidad row yields an empty table rather than an error.
        ''' </summary>
        Public Function ObtenerColorSemaforoRiesgoInherente(ByVal valorProbabilidad As Integer, ByVal valorImpacto As Integer, ByVal idEmpresa As Integer) As LogicaNegocio.DsCriticidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad.ObtenerColorSemaforoRiesgoInherente
            ' The database service is looked up on every call rather than kept in a field.
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT c.valorCriticidad, p.idProbabilidad,p.valorProbabilidad, i.idImpacto, i.valorImpacto, c.idRiesgo, nr.colorNivel " &
                    "FROM Criticidad c, Impacto i, Probabilidad p,RiesgoInherente ri,NivelRiesgo nr, Empresa e  " &
                    "WHERE(c.idImpacto = i.idImpacto) AND c.idProbabilidad = p.idProbabilidad AND c.idRiesgo=ri.idRiesgo AND ri.idNivel =nr.idNivel " &
                    "AND p.valorProbabilidad = @valorProbabilidad AND i.valorImpacto = @valorImpacto AND e.idEmpresa = @idEmpresa AND e.idMetodo = p.idMetodo AND p.idMetodo = i.idMetodo"
            Dim resultado As New DsCriticidad
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(2) {}
            parameters(0) = New CmdParameter("@valorProbabilidad", valorProbabilidad)
            parameters(1) = New CmdParameter("@valorImpacto", valorImpacto)
            parameters(2) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            ' DataTable.Merge, with its default schema action, adds any selected column the typed
            ' table lacks, so the extra columns of each query also land in TblCriticidad.
            resultado.TblCriticidad.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Lists every inherent risk configured for the company, with its level colour and the
        ''' company's own description text. The condition e.idMetodo = ri.idMetodo drops risks that
        ''' belong to a different method from the one the company uses.
        ''' </summary>
        Public Function ObtenerColorAndSignificadoRiesgoInherente(ByVal idEmpresa As Integer) As DsCriticidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad.ObtenerColorAndSignificadoRiesgoInherente
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT ri.idRiesgo, nr.colorNivel, ri.valorRiesgoInherente, dm.texto as significadoRiesgoInherente " & _
                                  "FROM NivelRiesgo nr, RiesgoInherente ri, RiesgoInherenteEmpresa rie, DescripcionModificada dm, Empresa e " & _
                                  "WHERE rie.idEmpresa = @idEmpresa AND ri.idNivel = nr.idNivel AND rie.idRiesgo = ri.idRiesgo AND " & _
                                  "rie.idDescripcion = dm.idDescripcion AND rie.idEmpresa = dm.idEmpresa AND e.idEmpresa = rie.idEmpresa AND e.idMetodo = ri.idMetodo"
            Dim resultado As New DsCriticidad
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblCriticidad.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' Returns, for each protection entry of the company, its value, its level colour under the
        ''' alias colorNivelPE, and its protection description. dm2 is joined only as a filter, so
        ''' an entry whose residual-risk description has no text for this company is left out.
        ''' </summary>
        Public Function ObtenerColorAndSignificadoProteccionExistenteRiesgoResidual(ByVal idEmpresa As Integer) As DsCriticidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad.ObtenerColorAndSignificadoProteccionExistenteRiesgoResidual
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT pee.idProteccionEmpresa, pe.valorProteccion, nr.colorNivel as colorNivelPE, dm1.texto as significadoProteccionExistente " &
                                  "FROM NivelRiesgo nr, DescripcionModificada dm1, ProtExistenteRiesgoResidualEmpresa pee, ProtExistenteRiesgoResidual pe, DescripcionModificada dm2 " &
                                  "WHERE pee.idEmpresa = @idEmpresa AND " &
                                  "pee.idDescripcionPE = dm1.idDescripcion AND " &
                                  "pee.idDescripcionRR = dm2.idDescripcion AND pee.idEmpresa = dm1.idEmpresa AND pee.idEmpresa = dm2.idEmpresa AND " &
                                  "pee.idProteccion = pe.idProteccion AND pe.idNivel = nr.idNivel"
            Dim resultado As New DsCriticidad
            Dim ds As New DataSet
            Dim parameters() As CmdParameter = New CmdParameter(0) {}
            parameters(0) = New CmdParameter("@idEmpresa", idEmpresa)
            db.ExecuteQuery(ds, sqlst, CommandType.Text, parameters)
            resultado.TblCriticidad.Merge(ds.Tables(0))
            Return resultado
        End Function

        ''' <summary>
        ''' The LEFT JOIN keeps risk levels that have no description, and significadoNivel is then
        ''' null.
        ''' </summary>
        Public Function ConsultarNivelesRiesgo() As DsCriticidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad.ConsultarNivelesRiesgo
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            Dim sqlst As String = "SELECT n.idNivel ,n.colorNivel,n.codigo,n.idDescripcion, dm.texto as significadoNivel " & _
                                  "FROM NivelRiesgo n LEFT JOIN DescripcionModificada dm ON n.idDescripcion = dm.idDescripcion "
            Dim resultado As New DsCriticidad
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sqlst, CommandType.Text)
            resultado.TblCriticidad.Merge(ds.Tables(0))
            Return resultado
        End Function

        Public Function ConsultarNivelesRiesgoOrdenColor() As DsCriticidad Implements Com.Alvozo.AccesoDatos.SistemaGestionRiesgos.IDaoCriticidad.ConsultarNivelesRiesgoOrdenColor
            Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
            ' The computed orden column puts the level whose colour is the literal 'naranja' at 3
            ' and every other level at twice its idNivel. With ids 1 and 2 the order values are 2,
            ' 3 and 4, so that level sorts between them whatever its own id is.
            Dim sqlst As String = "SELECT n.idNivel ,n.colorNivel,n.codigo,n.idDescripcion, dm.texto as significadoNivel, " &
                                  "CASE WHEN n.colorNivel = 'naranja' THEN 3 ELSE idNivel * 2 END AS orden " &
                                  "FROM NivelRiesgo n LEFT JOIN DescripcionModificada dm ON n.idDescripcion = dm.idDescripcion " &
                                  "ORDER BY orden"
            Dim resultado As New DsCriticidad
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sqlst, CommandType.Text)
            resultado.TblCriticidad.Merge(ds.Tables(0))
            Return resultado
        End Function

    End Class
End Namespace
