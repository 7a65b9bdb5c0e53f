Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle
End Class
