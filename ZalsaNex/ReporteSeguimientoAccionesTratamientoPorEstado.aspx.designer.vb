Option Strict On
Option Explicit On


Partial Public Class ReporteSeguimientoAccionesTratamientoPorEstado
End Class
