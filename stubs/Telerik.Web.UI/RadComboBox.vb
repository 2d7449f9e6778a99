' Stand-in for Telerik UI for ASP.NET AJAX, a commercial library that no registry serves.
' The combo box: a single-choice drop-down, or with CheckBoxes a list of checkable items.

Public Enum RadComboBoxFilter
    Contains
End Enum

Public Class RadComboBox
    Inherits ListControl
    Implements IPostBackDataHandler

    Public Property Skin As String
    Public Property MaxHeight As Unit
    Public Property DropDownWidth As Unit
    Public Property NoWrap As Boolean
    ''' <summary>
    ''' Filter, AllowCustomText and MarkFirstMatch are only stored in this stub. The Telerik combo
    ''' box uses them to filter items as the user types, to accept text not in the list and to
    ''' highlight the first match.
    ''' </summary>
    Public Property Filter As RadComboBoxFilter
    Public Property AllowCustomText As Boolean
    Public Property MarkFirstMatch As Boolean
    Public Property CheckBoxes As Boolean
    Public Property EmptyMessage As String

    Public ReadOnly Property CheckedItems As IList(Of ListItem)
        Get
            Return Items.Cast(Of ListItem)().Where(Function(item) item.Selected).ToList()
        End Get
    End Property

    ' A hidden field of the same name always posts, so that unchecking every item is seen too.
    Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
        Dim posted = If(postCollection.GetValues(postDataKey), New String() {})
        Dim changed = False
        For Each item As ListItem In Items
            Dim chosen = posted.Contains(item.Value)
            If item.Selected <> chosen Then
                item.Selected = chosen
                changed = True
            End If
        Next
        Return changed
    End Function

    Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
        If AutoPostBack AndAlso CausesValidation Then Page.Validate(ValidationGroup)
        OnSelectedIndexChanged(EventArgs.Empty)
    End Sub

    Protected Overrides Sub Render(writer As HtmlTextWriter)
        If Page IsNot Nothing Then Page.VerifyRenderingInServerForm(Me)
        writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
        If Not Width.IsEmpty Then writer.AddStyleAttribute(HtmlTextWriterStyle.Width, Width.ToString())
        If CheckBoxes Then
            If Not MaxHeight.IsEmpty Then writer.AddStyleAttribute("max-height", MaxHeight.ToString())
            writer.AddStyleAttribute(HtmlTextWriterStyle.Overflow, "auto")
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
        Else
            If AutoPostBack Then writer.AddAttribute(HtmlTextWriterAttribute.Onchange, Page.ClientScript.GetPostBackEventReference(Me, ""))
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.RenderBeginTag(HtmlTextWriterTag.Select)
        End If
        Dim nothingChosen = CheckedItems.Count = 0
        If nothingChosen AndAlso Not String.IsNullOrEmpty(EmptyMessage) Then
            If Not CheckBoxes Then writer.AddAttribute(HtmlTextWriterAttribute.Value, "")
            writer.AddAttribute(HtmlTextWriterAttribute.Class, "rcbEmptyMessage")
            writer.RenderBeginTag(If(CheckBoxes, HtmlTextWriterTag.Div, HtmlTextWriterTag.Option))
            writer.WriteEncodedText(EmptyMessage)
            writer.RenderEndTag()
        End If
        For Each item As ListItem In Items
            If CheckBoxes Then
                writer.RenderBeginTag(HtmlTextWriterTag.Label)
                writer.AddAttribute(HtmlTextWriterAttribute.Type, "checkbox")
                writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Checked, "checked")
                writer.RenderBeginTag(HtmlTextWriterTag.Input)
                writer.RenderEndTag()
                writer.WriteEncodedText(" " & item.Text)
                writer.RenderEndTag()
                writer.WriteBreak()
            Else
                writer.AddAttribute(HtmlTextWriterAttribute.Value, item.Value)
                If item.Selected Then writer.AddAttribute(HtmlTextWriterAttribute.Selected, "selected")
                writer.RenderBeginTag(HtmlTextWriterTag.Option)
                writer.WriteEncodedText(item.Text)
                writer.RenderEndTag()
            End If
        Next
        writer.RenderEndTag()
        If CheckBoxes Then
            writer.AddAttribute(HtmlTextWriterAttribute.Type, "hidden")
            writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
            writer.AddAttribute(HtmlTextWriterAttribute.Value, "")
            writer.RenderBeginTag(HtmlTextWriterTag.Input)
            writer.RenderEndTag()
        End If
    End Sub
End Class
