' Defines listing, id lookup, saving, description update and description search for a company's
' threat-occurrence frequencies.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoFrecuenciaAmenaza

        Function ConsultarFrecuenciaAmenaza(ByVal idEmpresa As Integer) As DsFrecuenciaOcurrencia

        Function ConsultarFrecuenciaAmenazaPoridFrecuencia(ByVal IdFrecuencia As Integer) As DsFrecuenciaOcurrencia

        Function GuardarFrecuenciaAmenaza(ByVal frecuenciaA As DsFrecuenciaOcurrencia, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Updates the description from a whole dataset and returns an Integer, like
        ''' GuardarFrecuenciaAmenaza.
        ''' </summary>
        Function ActualizarDescripcionFrecuencia(ByVal frecuenciaA As DsFrecuenciaOcurrencia, ByVal db As IDataBase) As Integer

        ''' <summary>
        ''' Searches by frequency description within a company.
        ''' </summary>
        Function ConsultarFrecuenciaOcurrenciaPordescripcionFrecuencia(ByVal idEmpresa As Integer, ByVal Frecuencia As String) As DsFrecuenciaOcurrencia

    End Interface

End Namespace
