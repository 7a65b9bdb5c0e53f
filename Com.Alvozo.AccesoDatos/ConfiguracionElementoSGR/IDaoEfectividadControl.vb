' Defines lookups and updates for a company's control-effectiveness levels, which can be found by
' id, company, decimal value or text.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoEfectividadControl

        Function ConsultarEfectividadControlPoridEfectividadControl(ByVal idEfectividadControl As Integer) As DsEfectividadControl

        Function ConsultarEfectividadControl(ByVal idEmpresa As Integer) As DsEfectividadControl

        ''' <summary>
        ''' Finds a level within a company by its decimal value; the text lookup at the end is the
        ''' matching search by wording.
        ''' </summary>
        Function ConsultarEfectividadControlPorvalorEfectividadControlAndidEmpresa(ByVal idEmpresa As Integer _
                                                                                   , ByVal valor As Decimal) As DsEfectividadControl

        ''' <summary>
        ''' The value and the text of a level are updated by two separate members from the same row
        ''' type. Both are declared without an As clause, so each returns Object.
        ''' </summary>
        Function ActualizarValorEfectividadControl(ByVal fila As DsEfectividadControl.TblEfectividadControlRow, ByVal db As IDataBase)

        Function ActualizarTextoEfectividadControl(ByVal fila As DsEfectividadControl.TblEfectividadControlRow, ByVal db As IDataBase)

        Function ConsultarEfectividadControlPortextoEfectividadControlAndidEmpresa(ByVal idEmpresa As Integer _
                                                                                   , ByVal texto As String) As DsEfectividadControl

    End Interface

End Namespace
