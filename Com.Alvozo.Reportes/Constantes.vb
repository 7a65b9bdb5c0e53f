''' <summary>
''' Constant values shared by the reports.
''' </summary>
Friend NotInheritable Class Constantes

    ''' <summary>
    ''' Process type identifier meaning "no process type": the consolidated reports then take every type.
    ''' </summary>
    Public Const CERO As Integer = 0

End Class
