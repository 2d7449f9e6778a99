' Stand-in for Telerik UI for ASP.NET AJAX, a commercial library that no registry serves.
' The tab strip and the multipage: a tab click posts back and selects the tab and the page view of the same index.

Public Enum TabStripOrientation
    HorizontalTop
End Enum

Public Class RadTab
    Inherits Control

    Public Property Text As String
End Class

Public Class RadTabCollection
    Inherits List(Of RadTab)
End Class

Public Class RadTabStrip
    Inherits WebControl
    Implements IPostBackEventHandler

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub

    Public Property Orientation As TabStripOrientation
    Public Property MultiPageID As String
    ''' <summary>
    ''' Skin is only stored in this stub, and no skin stylesheet is sent. The Telerik tab strip
    ''' styles itself from the named skin.
    ''' </summary>
    Public Property Skin As String
    Public Property CausesValidation As Boolean = True
    Public ReadOnly Property Tabs As New RadTabCollection

    Public Property SelectedIndex As Integer
        Get
            Return CInt(If(ViewState("SelectedIndex"), 0))
        End Get
        Set(value As Integer)
            ViewState("SelectedIndex") = value
        End Set
    End Property

    Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
        If CausesValidation Then Page.Validate()
        SelectedIndex = Integer.Parse(eventArgument)
        Dim multiPage = TryCast(NamingContainer.FindControl(MultiPageID), RadMultiPage)
        If multiPage IsNot Nothing Then multiPage.SelectedIndex = SelectedIndex
    End Sub

    Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
        For index = 0 To Tabs.Count - 1
            Dim options As New PostBackOptions(Me, index.ToString()) With {.PerformValidation = CausesValidation}
            writer.AddAttribute(HtmlTextWriterAttribute.Href, "javascript:" & Page.ClientScript.GetPostBackEventReference(options))
            writer.AddAttribute(HtmlTextWriterAttribute.Class, If(index = SelectedIndex, "rtsLink rtsSelected", "rtsLink"))
            writer.AddStyleAttribute("padding", "4px 12px")
            If index = SelectedIndex Then writer.AddStyleAttribute(HtmlTextWriterStyle.FontWeight, "bold")
            writer.RenderBeginTag(HtmlTextWriterTag.A)
            writer.WriteEncodedText(Tabs(index).Text)
            writer.RenderEndTag()
        Next
    End Sub
End Class

Public Class RadPageView
    Inherits WebControl

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub
End Class

' Renders every page view, the unselected ones hidden, so that all their fields keep posting.
Public Class RadMultiPage
    Inherits WebControl

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub

    Public Property SelectedIndex As Integer
        Get
            Return CInt(If(ViewState("SelectedIndex"), 0))
        End Get
        Set(value As Integer)
            ViewState("SelectedIndex") = value
        End Set
    End Property

    Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
        Dim index = 0
        For Each child As Control In Controls
            If TypeOf child Is RadPageView Then
                If index <> SelectedIndex Then writer.Write("<div style=""display: none;"">")
                child.RenderControl(writer)
                If index <> SelectedIndex Then writer.Write("</div>")
                index += 1
            Else
                child.RenderControl(writer)
            End If
        Next
    End Sub
End Class
