Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorCategorias
End Class
