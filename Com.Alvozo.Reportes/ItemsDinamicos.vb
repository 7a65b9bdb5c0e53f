''' <summary>
''' The text boxes a report's NeedDataSource adds to its sections at run time: processing the same
''' report again must not add them a second time.
''' </summary>
Friend NotInheritable Class ItemsDinamicos

    ''' <summary>
    ''' Removes from the section the items whose name starts with one of the prefixes.
    ''' </summary>
    Public Shared Sub Quitar(ByVal seccion As Telerik.Reporting.ReportItemBase, ByVal ParamArray prefijos() As String)
        For i As Integer = seccion.Items.Count - 1 To 0 Step -1
            For Each prefijo As String In prefijos
                If seccion.Items(i).Name IsNot Nothing AndAlso seccion.Items(i).Name.StartsWith(prefijo) Then
                    seccion.Items.RemoveAt(i)
                    Exit For
                End If
            Next
        Next
    End Sub

End Class
