Option Strict On
Option Explicit On


Partial Public Class ReporteProteccionExistenteYRiesgoResidualSAPEPorEscenario
End Class
