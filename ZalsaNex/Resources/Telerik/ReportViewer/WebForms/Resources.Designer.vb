Option Strict On
Option Explicit On


Namespace Resources.Telerik.ReportViewer.WebForms
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Web.Application.StronglyTypedResourceProxyBuilder", "9.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Resources
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Resources.Telerik.ReportViewer.WebForms.Resources", Global.System.Reflection.Assembly.Load("App_GlobalResources"))
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property CurrentPageToolTip() As String
            Get
                Return ResourceManager.GetString("CurrentPageToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ExportButtonText() As String
            Get
                Return ResourceManager.GetString("ExportButtonText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ExportSelectFormatText() As String
            Get
                Return ResourceManager.GetString("ExportSelectFormatText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ExportToolTip() As String
            Get
                Return ResourceManager.GetString("ExportToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FirstPageToolTip() As String
            Get
                Return ResourceManager.GetString("FirstPageToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LabelOf() As String
            Get
                Return ResourceManager.GetString("LabelOf", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LastPageToolTip() As String
            Get
                Return ResourceManager.GetString("LastPageToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NextPageToolTip() As String
            Get
                Return ResourceManager.GetString("NextPageToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParametersToolTip() As String
            Get
                Return ResourceManager.GetString("ParametersToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PreviousPageToolTip() As String
            Get
                Return ResourceManager.GetString("PreviousPageToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PrintToolTip() As String
            Get
                Return ResourceManager.GetString("PrintToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcessingReportMessage() As String
            Get
                Return ResourceManager.GetString("ProcessingReportMessage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RefreshToolTip() As String
            Get
                Return ResourceManager.GetString("RefreshToolTip", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParametersFalseValueLabel() As String
            Get
                Return ResourceManager.GetString("ReportParametersFalseValueLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParametersInvalidValueLabel() As String
            Get
                Return ResourceManager.GetString("ReportParametersInvalidValueLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParametersNullText() As String
            Get
                Return ResourceManager.GetString("ReportParametersNullText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParametersPreviewButtonText() As String
            Get
                Return ResourceManager.GetString("ReportParametersPreviewButtonText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParametersSelectAllText() As String
            Get
                Return ResourceManager.GetString("ReportParametersSelectAllText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParametersTrueValueLabel() As String
            Get
                Return ResourceManager.GetString("ReportParametersTrueValueLabel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ReportParamtersSelectAValueText() As String
            Get
                Return ResourceManager.GetString("ReportParamtersSelectAValueText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ZoomToPageWidth() As String
            Get
                Return ResourceManager.GetString("ZoomToPageWidth", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ZoomToWholePage() As String
            Get
                Return ResourceManager.GetString("ZoomToWholePage", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
