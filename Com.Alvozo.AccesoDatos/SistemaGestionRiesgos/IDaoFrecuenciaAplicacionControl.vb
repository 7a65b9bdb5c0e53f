Imports Com.Alvozo.LogicaNegocio


Namespace SistemaGestionRiesgos

    ''' <summary>
    ''' Methods that take an IDataBase act on the database object the caller passes, so the caller
    ''' can group several saves and deletes; the others receive none and cannot join that grouping.
    ''' </summary>
    Public Interface IDaoFrecuenciaAplicacionControl
        Function ConsultarFrecuenciaAplicacionControlPorEmpresa(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl
        Sub GuardarFrecuenciaAplicacionControl(ByVal frecuenciaAplicacion As DsFrecuenciaAplicacionControl, ByVal db As IDataBase)
        ''' <summary>
        ''' Returns an untyped DataSet, unlike the other queries here, so callers read its columns
        ''' by name.
        ''' </summary>
        Function ConsultarFrecuenciaAplicacionControlPorIdFrecuencia(ByVal idFrecuenciaAplicacion As Integer) As DataSet
        Sub EliminarFrecuenciaAplicacion(ByVal idFrecuenciaAplicacion As Integer, ByVal db As IDataBase)
        Function ContarFrecuenciaOcurrenciaControlEnEstudioAmenazaControl(ByVal idFrecuenciaAplicacion As Integer) As Integer
        ''' <summary>
        ''' The name is looked up within one company, so the same name under another company is not
        ''' matched.
        ''' </summary>
        Function ConsultarFrecuenciaAplicacionPorNombreFrecuenciaAndidEmpresa(ByVal idEmpresa As Integer, ByVal nombreFrecuencia As String) As DsFrecuenciaAplicacionControl
        ''' <summary>
        ''' Reads on the caller's IDataBase, so it can run between writes made through that same
        ''' object.
        ''' </summary>
        Function ConsultarFrecuenciaAplicacionControlPorAmenaza(ByVal idEstudioAmenaza As Integer, ByVal idControl As Integer, ByVal db As IDataBase) As DsFrecuenciaAplicacionControl
        Function ConsultarDatosFrecuenciaAplicacionControlPorIdEmpresaAndValorFrecuencia(ByVal idEmpresa As Integer, ByVal valorFrecuencia As Integer) As DsFrecuenciaAplicacionControl
        'Metodo que permite consultar el ultimo valor de frecuencia de ocurrencia que se almacena en el sistema para una empresa
        'respecto a las frecuencias de ocurrencia personalizadas.
        Function ConsultarUltimoValorDeFrecuenciaAlmacenadoEnBD(ByVal idEmpresa As Integer) As Integer
        'Metodo que permite consultar la frecuencia de aplicación de control para una empresa.
        'Version paramétrica.
        Function ConsultarFrecuenciaAplicacionControlPorEmpresaConfiguracion(ByVal idEmpresa As Integer) As DsFrecuenciaAplicacionControl
    End Interface

End Namespace
