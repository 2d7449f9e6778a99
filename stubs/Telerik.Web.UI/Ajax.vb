' Stand-in for Telerik UI for ASP.NET AJAX, a commercial library that no registry serves.
' The AJAX parts as plain Web Forms containers: every postback is a full one, nothing goes by AJAX.

Public Class RadScriptManager
    Inherits Control

    Public Property AsyncPostBackTimeout As Integer
End Class

Public Class AjaxUpdatedControl
    Public Property ControlID As String
    Public Property LoadingPanelID As String
End Class

Public Class AjaxUpdatedControlsCollection
    Inherits List(Of AjaxUpdatedControl)
End Class

Public Class AjaxSetting
    Public Property AjaxControlID As String
    Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection
End Class

Public Class AjaxSettingsCollection
    Inherits List(Of AjaxSetting)
End Class

' Renders nothing: with full postbacks there is nothing to update partly.
Public Class RadAjaxManager
    Inherits WebControl

    Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection

    Protected Overrides Sub Render(writer As HtmlTextWriter)
    End Sub
End Class

Public Class RadAjaxPanel
    Inherits WebControl

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub
End Class

' Renders nothing: no request is ever waited for in the page.
Public Class RadAjaxLoadingPanel
    Inherits WebControl

    Public Property Skin As String
    Public Property EnableSkinTransparency As Boolean
    Public Property BackgroundTransparency As Integer

    Protected Overrides Sub Render(writer As HtmlTextWriter)
    End Sub
End Class

Public Class RadCodeBlock
    Inherits Control
End Class
