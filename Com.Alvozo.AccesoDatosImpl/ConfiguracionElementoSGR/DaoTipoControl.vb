' Loads every control type with its description text by joining TipoControl to
' DescripcionModificada on idDescripcion, then merges the result into the typed DsTipoControl.
Imports Com.Alvozo.AccesoDatos.ConfiguracionElementoSGR
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Namespace ConfiguracionElementoSGR
    Public Class DaoTipoControl
        Implements IDaoTipoControl

        Public Function ConsultarTipoControl() As DsTipoControl Implements IDaoTipoControl.ConsultarTipoControl
            Dim db As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
            Dim sql As String = "SELECT tp.idTipo, d.texto FROM " & _
                                " DescripcionModificada d, TipoControl tp WHERE tp.idDescripcion = d.idDescripcion"

            Dim ds As New DsTipoControl
            Dim dsAu As New DataSet
            ' The query takes no parameters. A control type with no matching description row is
            ' dropped by the inner join.
            db.ExecuteQuery(dsAu, sql, CommandType.Text)
            ds.TblTipoControl.Merge(dsAu.Tables(0))
            Return ds
        End Function
    End Class
End Namespace
