' Defines the data-access operations for impacted factors: listing, loading, saving, inserting,
' updating and deleting. It also finds a factor by name and counts its links to threats.
Imports Com.Alvozo.LogicaNegocio

Namespace ConfiguracionElementoSGR

    Public Interface IDaoFactorI
        'Consulta los factores impactados de una empresa.
        Function ConsultarFactorI(ByVal idEmpresa As Integer) As DataSet

        ''' <summary>
        ''' Declared without an As clause, so it returns Object; the separate insert and update
        ''' members below also return Object.
        ''' </summary>
        Function GuardarFactorI(ByVal factorI As DsFactorImpactado, ByVal db As IDataBase)

        ''' <summary>
        ''' Returns an untyped DataSet for one factor id, like the per-company query above.
        ''' </summary>
        Function CargarFactorI(ByVal IdFactorI As Integer) As DataSet

        ''' <summary>
        ''' Takes no parameters and returns the typed DsFactorImpactado.
        ''' </summary>
        Function ObtenerFactorI() As DsFactorImpactado

        Sub EliminarFactorI(ByVal IdFactorI As Integer, ByVal db As IDataBase)

        Function ConsultarFactorPornombreFactorIAndidEmpresa(ByVal idEmpresa As Integer, ByVal descripcion As String) As DsFactorImpactado

        ''' <summary>
        ''' Returns an Integer for a factor id; a caller can check it before EliminarFactorI.
        ''' </summary>
        Function ConsultarRelacionFactorAmenaza(ByVal idFactorI As Integer) As Integer

    Function InsertarFactorI(ByVal factorI As DsFactorImpactado, ByVal db As IDataBase) As Object

    Function ActualizarFactorI(ByVal factorI As DsFactorImpactado, ByVal db As IDataBase) As Object

    End Interface

End Namespace
