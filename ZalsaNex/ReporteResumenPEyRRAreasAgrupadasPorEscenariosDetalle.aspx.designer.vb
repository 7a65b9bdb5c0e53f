Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRAreasAgrupadasPorEscenariosDetalle
End Class
