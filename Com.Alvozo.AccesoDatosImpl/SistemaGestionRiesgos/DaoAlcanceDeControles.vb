' Reads, for a risk study, which controls apply and how far each one reaches, at three scopes: one
' study scenario, one study area, or the whole study. Every method follows the same path: it
' fetches the database service from LocalizadorAccesoDatos, runs one parameterized SELECT through
' ExecuteQuery into a plain DataSet, merges that result into TblControlAmenazaObjetivo of a new
' DsAlcanceControles and returns it. Each scope has a query listing controls, queries giving one
' count row per idControl (threats and objectives, plus risk categories and scenarios at study
' scope), and detail queries listing what lies behind a single control. The methods share no
' state, so they can be called in any order, and each call does its own service lookup and builds
' a fresh dataset.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio

Namespace SistemaGestionRiesgos
    ''' <summary>
    ''' Implements IDaoAlcanceDeControles with stateless query methods; nothing is cached between
    ''' calls, so each result reflects the database at the moment of that call.
    ''' </summary>
    Public Class DaoAlcanceDeControles
        Implements IDaoAlcanceDeControles
        ''' <summary>
        ''' Lists the distinct controls (id and description) reached through the threats linked to
        ''' one study scenario. The join walks scenario, study-threat-scenario link, control
        ''' assignment on that link and threat-control pairing.
        ''' </summary>
        Public Function ConsultarControlesPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarControlesPorIdEstudioEscenario
            Dim db As IDataBase
            Dim sql As String
            ' The service is looked up on every call rather than kept in a field; CType raises
            ' InvalidCastException if the registered service does not implement IDataBase.
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' DISTINCT applies to the whole selected row, not only to the parenthesized idControl,
            ' so a control reached through several threats or scenarios collapses to one row as
            ' long as its description text is the same.
            sql = "SELECT DISTINCT(eeac.idControl), c.descripcionControl " & _
                "FROM EstudioEscenarioAmenazaControl eeac, EstudioAmenazaEscenario eae, Control c, " & _
                "AmenazaControl ac, EstudioAmenaza ea, EstudioAmenazaControl eac, " & _
                "EstudioControl ec, EstudioEscenario ee, Escenario e " & _
                "WHERE ee.idEstudioEscenario = @idEstudioEscenario " & _
                "AND ee.idEscenario = e.idEscenario " & _
                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                "AND eeac.idControl = ac.idControl " & _
                "AND ac.idAmenazaControl = eac.idAmenazaControl " & _
                "AND ac.idAmenaza = ea.idAmenaza " & _
                "AND ac.idControl = c.idControl " & _
                "AND c.idControl = ec.idControl " & _
                "AND eac.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza "

            ' The typed dataset is filled only through the Merge below, while the untyped DataSet
            ' receives whatever columns the query happens to return.
            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            ' The scenario id travels as the named parameter @idEstudioEscenario, matching the
            ' placeholder in the WHERE clause; the two names must stay in step or the query fails.
            ' The id is never concatenated into the SQL text.
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)})

            ' DataTable.Merge matches columns by name and, with its default schema action, adds
            ' any result column the typed table lacks; a query that matches nothing leaves the
            ' table with no rows rather than returning Nothing.
            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Returns one row per control in the scenario with the number of distinct threats linking
        ''' it, keyed by idControl so counts can be matched to the control list row by row.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalAmenazasPorIdEstudioEscenario
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Uses the same joins as the scenario control list, grouped by eeac.idControl, and
            ' COUNT DISTINCT removes the fan-out of the join. For example, if control 7 covers
            ' threats 3 and 5 and each pairing appears in two link rows, the join yields four rows
            ' for control 7 but totalAmenazas is 2.
            sql = "SELECT COUNT(DISTINCT(ea.idAmenaza)) AS totalAmenazas, eeac.idControl " & _
                "FROM EstudioEscenarioAmenazaControl eeac, EstudioAmenazaEscenario eae, Control c, " & _
                "AmenazaControl ac, EstudioAmenaza ea, EstudioAmenazaControl eac, " & _
                "EstudioControl ec, EstudioEscenario ee, Escenario e " & _
                "WHERE ee.idEstudioEscenario = @idEstudioEscenario " & _
                "AND ee.idEscenario = e.idEscenario " & _
                "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                "AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                "AND eeac.idControl = ac.idControl " & _
                "AND ac.idAmenazaControl = eac.idAmenazaControl " & _
                "AND ac.idAmenaza = ea.idAmenaza " & _
                "AND ac.idControl = c.idControl " & _
                "AND c.idControl = ec.idControl " & _
                "AND eac.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                "GROUP BY eeac.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)})

            ' The alias totalAmenazas becomes the column name in TblControlAmenazaObjetivo,
            ' because Merge matches by name; renaming the alias in the SQL changes which column
            ' receives the count.
            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Counts, per control, the distinct objectives tied to the scenario's threat-scenario
        ''' links that also carry that control in EstudioEscenarioAmenazaControl.
        ''' </summary>
        Public Function ConsultarTotalObjetivosPorIdEstudioEscenario(ByVal idEstudioEscenario As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalObjetivosPorIdEstudioEscenario
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' The scenario filter sits on eae rather than ee, and objectives are reached through
            ' EscenarioObjetivoEstudio and EscenarioObjetivo, so an objective counts for a control
            ' only when the same threat-scenario link has both an objective link (eao) and a
            ' control link (eeac) for that control.
            sql = "SELECT c.idControl, COUNT(DISTINCT(oc.idObjetivo)) AS totalObjetivos " & _
                "FROM EscenarioObjetivo eo, EscenarioObjetivoEstudio eoe, EstudioAmenazaEscenario eae, " & _
                "EstudioAmenazaObjetivo eao, EstudioAmenazaControl eac, EstudioEscenarioAmenazaControl eeac, " & _
                "AmenazaControl ac, ObjetivoControl oc, Control c " & _
                "WHERE eae.idEstudioEscenario = @idEstudioEscenario " & _
                "AND eae.idEstudioEscenario = eoe.idEstudioEscenario " & _
                "AND eae.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario " & _
                "AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo " & _
                "AND eo.idObjetivo = oc.idObjetivo " & _
                "AND eao.idEscenarioObjetivoestudio = eoe.idEscenarioObjetivoestudio " & _
                "AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                "AND ac.idControl = c.idControl " & _
                "AND c.idControl = eeac.idControl " & _
                "GROUP BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudioEscenario", idEstudioEscenario)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the threats behind one control within one scenario; both ids are required, and
        ''' each goes in as its own named parameter.
        ''' </summary>
        Public Function ConsultarDatosAmenazaPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosAmenazaPorControlAndEscenario
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' There is no DISTINCT here, so a threat appears once for every matching link row.
            ' Because the scenario and the control are fixed by the filter, the ORDER BY
            ' effectively sorts by ea.idAmenaza and keeps any repeats next to each other.
            sql = "SELECT a.idAmenaza, a.descripcionAmenaza " & _
                "FROM EstudioEscenarioAmenazaControl eeac, EstudioAmenazaEscenario eae, EstudioAmenaza ea, Control c, Amenaza a " & _
                "WHERE eae.idEstudioEscenario = @idEstudioEscenario " & _
                "AND c.idControl = @idControl " & _
                "AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                "AND ea.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                "AND eeac.idControl = c.idControl " & _
                "AND ea.idAmenaza = a.idAmenaza " & _
                "ORDER BY eae.idEstudioEscenario, ea.idAmenaza, eeac.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudioEscenario", idEstudioEscenario), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct objectives (id and description taken from ObjetivoControl) reachable
        ''' for one control inside one scenario, using the same join chain as the scenario objective
        ''' count.
        ''' </summary>
        Public Function ConsultarDatosObjetivoControlPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosObjetivoControlPorControlAndEscenario
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Adding c.idControl = @idControl to the count query's joins turns the grouped count
            ' into this detail list. The number of rows for a control therefore equals its
            ' totalObjetivos, provided each objective id carries a single description.
            sql = "SELECT DISTINCT(oc.idObjetivo), oc.descripcionObjetivo " & _
                "FROM EscenarioObjetivo eo, EscenarioObjetivoEstudio eoe, EstudioAmenazaEscenario eae, " & _
                "EstudioAmenazaObjetivo eao, EstudioAmenazaControl eac, EstudioEscenarioAmenazaControl eeac, " & _
                "AmenazaControl ac, ObjetivoControl oc, Control c " & _
                "WHERE eae.idEstudioEscenario = @idEstudioEscenario " & _
                "AND c.idControl = @idControl " & _
                "AND eae.idEstudioEscenario = eoe.idEstudioEscenario " & _
                "AND eae.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario " & _
                "AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo " & _
                "AND eo.idObjetivo = oc.idObjetivo " & _
                "AND eao.idEscenarioObjetivoestudio = eoe.idEscenarioObjetivoestudio " & _
                "AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                "AND ac.idControl = c.idControl " & _
                "AND c.idControl = eeac.idControl "

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudioEscenario", idEstudioEscenario), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Area scope: lists the distinct controls reached from one study area through its
        ''' study-threats and through the scenarios assigned to that area.
        ''' </summary>
        Public Function ConsultarControlesPorIdEstudioArea(ByVal idEstudioArea As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarControlesPorIdEstudioArea
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' The aliases differ from the scenario queries: here ea is EscenarioArea and eao is
            ' EstudioArea. A control must appear both in the threat-control pairing and in an eeac
            ' link of a scenario that belongs to the area.
            sql = "SELECT DISTINCT(c.idControl), c.descripcionControl " & _
                    "FROM EstudioArea eao, EstudioAmenazaArea eaa, EscenarioArea ea, EstudioAmenazaControl eac, AmenazaControl ac, Control c, " & _
                    "AreaOrganizacional ao, EstudioAmenazaEscenario eae, EstudioEscenarioAmenazaControl eeac " & _
                    "WHERE eaa.idEstudioArea = @idEstudioArea " & _
                    "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eaa.idEstudioArea = ea.idEstudioArea " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND ea.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario " & _
                    "AND eeac.idControl = c.idControl "

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudioArea", idEstudioArea)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Per-control count of distinct threats at area scope; the joins repeat those of
        ''' ConsultarControlesPorIdEstudioArea, so the counts line up with that list.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorIdEstudioArea(ByVal idEstudioArea As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalAmenazasPorIdEstudioArea
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Counts ac.idAmenaza, the threat on the threat-control pairing, grouped by
            ' c.idControl. For example, joined rows for control 4 with ac.idAmenaza values 2, 2
            ' and 9 give totalAmenazas 2.
            sql = "SELECT c.idControl, COUNT(DISTINCT(ac.idAmenaza)) AS totalAmenazas " & _
                    "FROM EstudioArea eao, EstudioAmenazaArea eaa, EscenarioArea ea, EstudioAmenazaControl eac, AmenazaControl ac, Control c, " & _
                    "AreaOrganizacional ao, EstudioAmenazaEscenario eae, EstudioEscenarioAmenazaControl eeac " & _
                    "WHERE eaa.idEstudioArea = @idEstudioArea " & _
                    "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eaa.idEstudioArea = ea.idEstudioArea " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND ea.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario " & _
                    "AND eeac.idControl = c.idControl " & _
                    "GROUP BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudioArea", idEstudioArea)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Per-control count of distinct objectives at area scope, returned under the column name
        ''' totalObjetivos.
        ''' </summary>
        Public Function ConsultarTotalObjetivosPorIdEstudioArea(ByVal idEstudioArea As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalObjetivosPorIdEstudioArea
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' The area filter sits on ea (EscenarioArea), and eaa must share both that area and
            ' the study-threat of the threat-scenario link. Here eao means EstudioAmenazaObjetivo
            ' and eso means EstudioArea, unlike the other area queries, where eao is EstudioArea.
            sql = "SELECT c.idControl, COUNT(distinct(oc.idObjetivo)) AS totalObjetivos " & _
                    "FROM EstudioAmenazaObjetivo eao, EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo, EstudioAmenazaEscenario eae, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, EstudioEscenarioAmenazaControl eeac, " & _
                    "EstudioArea eso, EscenarioArea ea, EstudioAmenazaArea eaa, Control c,  ObjetivoControl oc, " & _
                    "AreaOrganizacional ao " & _
                    "WHERE ea.idEstudioArea = @idEstudioArea " & _
                    "AND eae.idEstudioEscenario = ea.idEstudioEscenario " & _
                    "AND ea.idEstudioArea = eaa.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                    "AND eae.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl " & _
                    "AND c.idControl = eeac.idControl " & _
                    "AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                    "AND eae.idEstudioAmenazaEscenario = eao.idEstudioAmenazaEscenario " & _
                    "AND eao.idEscenarioObjetivoEstudio = eoe.idEscenarioObjetivoEstudio " & _
                    "AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo " & _
                    "AND eo.idObjetivo = oc.idObjetivo " & _
                    "AND eso.idEstudioArea = eaa.idEstudioArea " & _
                    "GROUP BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudioArea", idEstudioArea)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct threats behind one control within one study area, adding the Amenaza
        ''' table to supply the descriptions.
        ''' </summary>
        Public Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosAmenazaPorControlAndArea
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Same joins as the area threat count with c.idControl fixed, so the row count equals
            ' that control's totalAmenazas when each threat has a single description.
            sql = "SELECT DISTINCT(ac.idAmenaza), a.descripcionAmenaza " & _
                    "FROM EstudioArea eao, EstudioAmenazaArea eaa, EscenarioArea ea, EstudioAmenazaControl eac, AmenazaControl ac, Control c, " & _
                    "AreaOrganizacional ao, EstudioAmenazaEscenario eae, EstudioEscenarioAmenazaControl eeac, Amenaza a " & _
                    "WHERE eaa.idEstudioArea = @idEstudioArea " & _
                    "AND c.idControl = @idControl " & _
                    "AND eaa.idEstudioArea = eao.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eaa.idEstudioArea = ea.idEstudioArea " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl " & _
                    "AND eao.idArea = ao.idArea " & _
                    "AND ea.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario " & _
                    "AND eeac.idControl = c.idControl " & _
                    "AND ac.idAmenaza = a.idAmenaza"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudioArea", idEstudioArea), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct objectives (id and description) behind one control within one study
        ''' area.
        ''' </summary>
        Public Function ConsultarDatosObjetivoControlPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosObjetivoControlPorControlAndArea
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Mirrors the join chain of ConsultarTotalObjetivosPorIdEstudioArea with the control
            ' fixed by @idControl; DISTINCT spans both the objective id and its description.
            sql = "SELECT DISTINCT(oc.idObjetivo), oc.descripcionObjetivo " & _
                    "FROM EstudioAmenazaObjetivo eao, EscenarioObjetivoEstudio eoe, EscenarioObjetivo eo, EstudioAmenazaEscenario eae, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, EstudioEscenarioAmenazaControl eeac, " & _
                    "EstudioArea eso, EscenarioArea ea, EstudioAmenazaArea eaa, Control c, ObjetivoControl oc, " & _
                    "AreaOrganizacional ao " & _
                    "WHERE ea.idEstudioArea = @idEstudioArea " & _
                    "AND c.idControl = @idControl " & _
                    "AND eae.idEstudioEscenario = ea.idEstudioEscenario " & _
                    "AND ea.idEstudioArea = eaa.idEstudioArea " & _
                    "AND eaa.idEstudioAmenaza = eae.idEstudioAmenaza " & _
                    "AND eae.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl " & _
                    "AND c.idControl = eeac.idControl " & _
                    "AND eeac.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                    "AND eae.idEstudioAmenazaEscenario = eao.idEstudioAmenazaEscenario " & _
                    "AND eao.idEscenarioObjetivoEstudio = eoe.idEscenarioObjetivoEstudio " & _
                    "AND eoe.idEscenarioObjetivo = eo.idEscenarioObjetivo " & _
                    "AND eo.idObjetivo = oc.idObjetivo"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudioArea", idEstudioArea), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Study scope: lists the controls selected in the study with their detail, class text,
        ''' type text, effectiveness value and the EstudioControl ids, ordered by idControl.
        ''' </summary>
        Public Function ConsultarControlesDelEstudioPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarControlesDelEstudioPorIdEstudio
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' DescripcionModificada is joined twice, as dcc for the class text and dtc for the
            ' type text. Only threat-control links with eac.seleccion = 1, on study-threats with
            ' seleccion = 1 and tieneControl = 1, qualify, so a control whose links are all
            ' unselected drops out. DISTINCT spans every column, including idEstudioControl.
            sql = "SELECT DISTINCT(c.idControl), c.descripcionControl, c.detalleControl, " & _
                  "dcc.texto as claseControl, dtc.texto as tipoControl, " & _
                  "efc.valorEfectividad as valorEfectividad, " & _
                  "ec.idEstudioControl, ec.idEstudio " & _
                  "FROM EstudioControl ec, Control c, EstudioAmenazaControl eac, AmenazaControl ac, " & _
                  "ClaseControl cc, DescripcionModificada dcc, TipoControl tc, " & _
                  "DescripcionModificada dtc, EfectividadControl efc, EstudioAmenaza ea " & _
                  "WHERE ec.idEstudio = @idEstudio AND ec.idControl = c.idControl AND c.idControl = ac.idControl " & _
                  "AND ac.idAmenazaControl = eac.idAmenazaControl " & _
                  "AND eac.seleccion = 1 " & _
                  "AND c.idClase = cc.idClase AND cc.idDescripcion = dcc.idDescripcion " & _
                  "AND c.idTipo = tc.idTipo AND tc.idDescripcion = dtc.idDescripcion " & _
                  "AND c.idEfectividadControl = efc.idEfectividadControl " & _
                  "AND eac.idEstudioAmenaza = ea.idEstudioAmenaza AND ea.tieneControl = 1 " & _
                  "AND ea.seleccion = 1 AND ea.idEstudio = ec.idEstudio " & _
                  "ORDER BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Per-control count of distinct threats across the whole study, keyed by idControl.
        ''' </summary>
        Public Function ConsultarTotalAmenazasPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalAmenazasPorIdEstudio
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' No seleccion or tieneControl filter applies here, unlike
            ' ConsultarControlesDelEstudioPorIdEstudio, so the count includes unselected threat
            ' links and can return controls that the control list leaves out.
            sql = "SELECT c.idControl, COUNT(DISTINCT(ea.idAmenaza)) as totalAmenazas " & _
                    "FROM AmenazaControl ac, EstudioAmenazaControl eac, Control c, " & _
                    "EstudioAmenaza ea, EstudioControl ec WHERE ea.idEstudio = @idEstudio " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl AND c.idControl = ec.idControl AND ec.idEstudio = ea.idEstudio GROUP BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Per-control count of distinct risk categories in the study, returned under the column
        ''' name totalRiesgos.
        ''' </summary>
        Public Function ConsultarTotalCategoriasDeRiesgoPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalCategoriasDeRiesgoPorIdEstudio
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' In this query ec is EstudioCategoria and ect is EstudioControl, the reverse of what
            ' ec means elsewhere. The category side and the control side are both tied to the same
            ' study through ec.idEstudio and ea.idEstudio.
            sql = "SELECT c.idControl, COUNT(DISTINCT(ra.idCategoriaRiesgo)) as totalRiesgos " & _
                    "FROM RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, Control c, EstudioAmenazaControl eac, " & _
                    "AmenazaControl ac, EstudioAmenaza ea, EstudioCategoria ec, " & _
                    "EstudioControl ect " & _
                    "WHERE ec.idEstudio = @idEstudio " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl " & _
                    "AND ec.idCategoriaRiesgo = ra.idCategoriaRiesgo " & _
                    "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                    "AND c.idControl = ect.idControl AND ect.idEstudio = ea.idEstudio " & _
                    "AND ec.idEstudio = ea.idEstudio " & _
                    "GROUP BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Per-control count of distinct scenarios in the study whose threat-scenario links lead to
        ''' a study-threat paired with the control.
        ''' </summary>
        Public Function ConsultarTotalEscenariosPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalEscenariosPorIdEstudio
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Counting ee.idEscenario rather than idEstudioEscenario means a scenario counts once
            ' per control even if the study holds it more than once. For example, two
            ' EstudioEscenario rows for scenario 12 still count as 1.
            sql = "SELECT c.idControl, COUNT(DISTINCT(ee.idEscenario)) as totalEscenarios " & _
                    "FROM EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, Control c, EstudioControl ec " & _
                    "WHERE ee.idEstudio = @idEstudio " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl AND c.idControl = ec.idControl " & _
                    "AND ec.idEstudio = ea.idEstudio GROUP BY c.idControl"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Per-control count of distinct objectives across the study, limited to study-threats
        ''' marked tieneControl and seleccion, and to threat-scenario links marked tieneControl.
        ''' </summary>
        Public Function ConsultarTotalObjetivosDeControlPorIdEstudio(ByVal idEstudio As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarTotalObjetivosDeControlPorIdEstudio
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Counts eo.idObjetivo. The eeac join keeps only controls actually recorded on that
            ' threat-scenario link, and ec ties the control to the same study as the threat.
            sql = "SELECT c.idControl, COUNT(DISTINCT(eo.idObjetivo)) as totalObjetivos " & _
                    "FROM EscenarioObjetivo eo, EstudioEscenario ee, EscenarioObjetivoEstudio eoe, " & _
                    "EstudioAmenazaObjetivo eao, EstudioAmenazaEscenario eae, EstudioAmenaza ea, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, Control c, EstudioControl ec, " & _
                    "ObjetivoControl oc, EstudioEscenarioAmenazaControl eeac " & _
                    "WHERE ee.idEstudio = @idEstudio AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl AND ac.idControl = c.idControl " & _
                    "AND eo.idEscenarioObjetivo = eoe.idEscenarioObjetivo " & _
                    "AND eoe.idEstudioEscenario = ee.idEstudioEscenario AND eao.idEscenarioObjetivoEstudio = eoe.idEscenarioObjetivoEstudio " & _
                    "AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario AND eae.tieneControl = 1 " & _
                    "AND ea.tieneControl = 1 AND ea.seleccion = 1 AND c.idControl = ec.idControl " & _
                    "AND ec.idEstudio = ea.idEstudio AND eo.idObjetivo = oc.idObjetivo " & _
                    "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario AND eeac.idControl = c.idControl " & _
                    "GROUP BY c.idControl"


            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudio", idEstudio)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct threats the given control is paired with across the study, with their
        ''' descriptions from Amenaza.
        ''' </summary>
        Public Function ConsultarDatosAmenazaPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosAmenazaPorIdEstudioAndIdControl
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Same joins as ConsultarTotalAmenazasPorIdEstudio with the control fixed. Here the
            ' threat ids come from ac.idAmenaza, while the study threat count counts ea.idAmenaza.
            sql = "SELECT DISTINCT(a.idAmenaza), a.descripcionAmenaza " & _
                    "FROM AmenazaControl ac, EstudioAmenazaControl eac, Control c, " & _
                    "EstudioAmenaza ea, EstudioControl ec, Amenaza a " & _
                    "WHERE ea.idEstudio = @idEstudio " & _
                    "AND c.idControl = @idControl " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl AND c.idControl = ec.idControl AND ec.idEstudio = ea.idEstudio " & _
                    "AND ac.idAmenaza = a.idAmenaza"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct risk categories linked to one control across the study, with their
        ''' descriptions from CategoriaRiesgo.
        ''' </summary>
        Public Function ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosCategoriasRiesgoPorIdEstudioAndIdControl
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Same join chain as ConsultarTotalCategoriasDeRiesgoPorIdEstudio with @idControl
            ' added; ec is again EstudioCategoria and ect is EstudioControl.
            sql = "SELECT DISTINCT(cr.idCategoriaRiesgo), cr.descripcionCategoria " & _
                    "FROM RiesgoAmenaza ra, RiesgoAmenazaEstudio rae, Control c, EstudioAmenazaControl eac, " & _
                    "AmenazaControl ac, EstudioAmenaza ea, EstudioCategoria ec, " & _
                    "EstudioControl ect, CategoriaRiesgo cr " & _
                    "WHERE ec.idEstudio = @idEstudio AND c.idControl = @idControl " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl AND ec.idCategoriaRiesgo = ra.idCategoriaRiesgo " & _
                    "AND ec.idEstudioCategoria = rae.idEstudioCategoria " & _
                    "AND rae.idRiesgoAmenaza = ra.idRiesgoAmenaza " & _
                    "AND c.idControl = ect.idControl AND ect.idEstudio = ea.idEstudio " & _
                    "AND ec.idEstudio = ea.idEstudio " & _
                    "AND ec.idCategoriaRiesgo = cr.idCategoriaRiesgo"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct scenarios (id and description) behind one control across the study.
        ''' </summary>
        Public Function ConsultarDatosEscenariosPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosEscenariosPorIdEstudioAndIdControl
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' Mirrors ConsultarTotalEscenariosPorIdEstudio with the control fixed and joins
            ' Escenario for the description. DISTINCT over e.idEscenario and its description
            ' collapses a scenario the study holds more than once into one row.
            sql = "SELECT DISTINCT(e.idEscenario), e.descripcionEscenario " & _
                    "FROM EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, Control c, EstudioControl ec, Escenario e " & _
                    "WHERE ee.idEstudio = @idEstudio " & _
                    "AND c.idControl = @idControl " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl AND c.idControl = ec.idControl " & _
                    "AND ec.idEstudio = ea.idEstudio AND ee.idEscenario = e.idEscenario"


            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct objectives behind one control across the study, keeping the same
        ''' tieneControl and seleccion filters as the study objective count.
        ''' </summary>
        Public Function ConsultarDatosObjetivoControlPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosObjetivoControlPorIdEstudioAndIdControl
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' The flag filters at the end apply as WHERE conditions like the rest. Keeping them in
            ' step with ConsultarTotalObjetivosDeControlPorIdEstudio keeps the list length equal
            ' to that control's totalObjetivos, provided each objective id has one description.
            sql = "SELECT DISTINCT(oc.idObjetivo), oc.descripcionObjetivo " & _
                    "FROM EscenarioObjetivo eo, EstudioEscenario ee, EscenarioObjetivoEstudio eoe, " & _
                    "EstudioAmenazaObjetivo eao, EstudioAmenazaEscenario eae, EstudioAmenaza ea, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, Control c, EstudioControl ec, " & _
                    "ObjetivoControl oc, EstudioEscenarioAmenazaControl eeac " & _
                    "WHERE ee.idEstudio = @idEstudio AND c.idControl = @idControl " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl AND ac.idControl = c.idControl " & _
                    "AND eo.idEscenarioObjetivo = eoe.idEscenarioObjetivo AND eoe.idEstudioEscenario = ee.idEstudioEscenario " & _
                    "AND eao.idEscenarioObjetivoEstudio = eoe.idEscenarioObjetivoEstudio " & _
                    "AND eao.idEstudioAmenazaEscenario = eae.idEstudioAmenazaEscenario " & _
                    "AND c.idControl = ec.idControl AND ec.idEstudio = ea.idEstudio AND eo.idObjetivo = oc.idObjetivo " & _
                    "AND eae.idEstudioAmenazaEscenario = eeac.idEstudioAmenazaEscenario AND eeac.idControl = c.idControl " & _
                    "AND eae.tieneControl = 1 AND ea.tieneControl = 1 AND ea.seleccion = 1"


            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idControl", idControl)})

            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

        ''' <summary>
        ''' Lists the distinct organizational areas whose scenarios carry threats paired with the
        ''' given control within the study.
        ''' </summary>
        Public Function ConsultarDatosAreasPorIdEstudioAndIdControl(ByVal idEstudio As Integer, ByVal idControl As Integer) As LogicaNegocio.DsAlcanceControles Implements AccesoDatos.SistemaGestionRiesgos.IDaoAlcanceDeControles.ConsultarDatosAreasPorIdEstudioAndIdControl
            Dim db As IDataBase
            Dim sql As String
            db = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

            ' In this query eao is EscenarioArea and esao is EstudioArea. Areas are reached by
            ' linking the threat-scenario link's study scenario to EscenarioArea, then to
            ' EstudioArea of the same study, then to AreaOrganizacional for nombreArea.
            sql = "SELECT DISTINCT(a.idArea), a.nombreArea " & _
                    "FROM EstudioEscenario ee, EstudioAmenazaEscenario eae, EstudioAmenaza ea, " & _
                    "EstudioAmenazaControl eac, AmenazaControl ac, Control c, EstudioControl ec, AreaOrganizacional a, " & _
                    "EscenarioArea eao, EstudioArea esao, Escenario e " & _
                    "WHERE ee.idEstudio = @idEstudio AND c.idControl = @idControl " & _
                    "AND ee.idEstudioEscenario = eae.idEstudioEscenario " & _
                    "AND eae.idEstudioAmenaza = ea.idEstudioAmenaza " & _
                    "AND ea.idEstudioAmenaza = eac.idEstudioAmenaza " & _
                    "AND eac.idAmenazaControl = ac.idAmenazaControl " & _
                    "AND ac.idControl = c.idControl AND c.idControl = ec.idControl " & _
                    "AND ec.idEstudio = ea.idEstudio AND ee.idEscenario = e.idEscenario " & _
                    "AND esao.idarea = a.idArea AND esao.idEstudioArea = eao.idEstudioArea " & _
                    "AND eao.idEstudioEscenario = eae.idEstudioEscenario AND ea.idEstudio = esao.idEstudio"

            Dim dsDatos As New DsAlcanceControles
            Dim ds As New DataSet
            db.ExecuteQuery(ds, sql, CommandType.Text, New CmdParameter() _
                    {New CmdParameter("@idEstudio", idEstudio), New CmdParameter("@idControl", idControl)})

            ' As in every method, merged rows fill only the columns this query selects; any other
            ' column the typed table defines stays at its column default.
            dsDatos.TblControlAmenazaObjetivo.Merge(ds.Tables(0))
            Return dsDatos
        End Function

    End Class

End Namespace
