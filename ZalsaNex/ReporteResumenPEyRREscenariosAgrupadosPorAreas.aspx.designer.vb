Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorAreas
End Class
