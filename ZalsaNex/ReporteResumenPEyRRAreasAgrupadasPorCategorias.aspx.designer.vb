Option Strict On
Option Explicit On


Partial Public Class ReporteResumenPEyRRAreasAgrupadasPorCategorias
End Class
