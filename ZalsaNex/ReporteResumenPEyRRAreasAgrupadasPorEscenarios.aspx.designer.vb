Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRAreasAgrupadasPorEscenarios
End Class
