' Stand-in for Telerik UI for ASP.NET AJAX, a commercial library that no registry serves.
' The search box: a text box and a search button; a search posts back and lists the matching items of the
' data source, each built from DropDownSettings.ItemTemplate. Clicking one calls the OnClientSearch function.

Namespace SearchBox

    Public Class DropDownSettings
        Public Property ItemTemplate As ITemplate
        Public Property Height As Unit
        Public Property Width As Unit
    End Class

    Public Class DropDownItem
        Inherits RepeaterItem

        Friend Sub New(dataItem As Object, index As Integer)
            MyBase.New(index, ListItemType.Item)
            Me.DataItem = dataItem
        End Sub
    End Class

End Namespace

Public Class RadSearchBox
    Inherits WebControl
    Implements IPostBackDataHandler, IPostBackEventHandler, INamingContainer

    ''' <summary>
    ''' The client handler gets the input element as sender and an object offering only
    ''' get_dataItem, get_text and get_value. Telerik instead passes its client-side search box
    ''' object and fuller event arguments.
    ''' </summary>
    Private Const PickScript As String =
        "function RadSearchBox_Pick(a, boxId, fn) {" &
        " var box = document.getElementById(boxId), text = a.getAttribute('data-text'), value = a.getAttribute('data-value')," &
        " item = JSON.parse(a.getAttribute('data-item'));" &
        " box.value = text; a.parentNode.parentNode.style.display = 'none';" &
        " if (fn && window[fn]) window[fn](box, { get_dataItem: function () { return item; }," &
        " get_text: function () { return text; }, get_value: function () { return value; } });" &
        " return false; }"

    Private searchText As String = ""

    Public Property Skin As String
    Public Property MaxResultCount As Integer
    Public Property DataKeyNames As String()
    Public Property OnClientSearch As String
    Public ReadOnly Property DropDownSettings As New SearchBox.DropDownSettings
    Public Property DataSource As Object
    Public Property DataTextField As String
    Public Property DataValueField As String

    Public Function LoadPostData(postDataKey As String, postCollection As NameValueCollection) As Boolean Implements IPostBackDataHandler.LoadPostData
        searchText = If(postCollection(postDataKey), "")
        Return False
    End Function

    Public Sub RaisePostDataChangedEvent() Implements IPostBackDataHandler.RaisePostDataChangedEvent
    End Sub

    ' Lists the items whose DataTextField contains the typed text, case ignored, MaxResultCount at most.
    Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
        Controls.Clear()
        If searchText.Trim() = "" Then Return
        Dim rows As IEnumerable = If(TypeOf DataSource Is IListSource, CType(DataSource, IListSource).GetList(), CType(DataSource, IEnumerable))
        For Each row In rows
            If Controls.Count >= MaxResultCount Then Exit For
            Dim text = DataBinder.GetPropertyValue(row, DataTextField, Nothing)
            If text.IndexOf(searchText.Trim(), StringComparison.OrdinalIgnoreCase) < 0 Then Continue For
            Dim item As New SearchBox.DropDownItem(row, Controls.Count) With {.ID = "i" & Controls.Count}
            DropDownSettings.ItemTemplate.InstantiateIn(item)
            Controls.Add(item)
            item.DataBind()
        Next
    End Sub

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        Page.ClientScript.RegisterClientScriptBlock(GetType(RadSearchBox), "Pick", PickScript, True)
    End Sub

    Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
        Dim search = Page.ClientScript.GetPostBackEventReference(Me, "")
        writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID & "_Input")
        writer.AddAttribute(HtmlTextWriterAttribute.Name, UniqueID)
        writer.AddAttribute(HtmlTextWriterAttribute.Value, searchText)
        If Not Width.IsEmpty Then writer.AddStyleAttribute(HtmlTextWriterStyle.Width, (Width.Value - 80).ToString() & "px")
        writer.AddAttribute("onkeydown", "if (event.keyCode == 13) { " & search & "; return false; }")
        writer.RenderBeginTag(HtmlTextWriterTag.Input)
        writer.RenderEndTag()
        writer.AddAttribute(HtmlTextWriterAttribute.Type, "button")
        writer.AddAttribute(HtmlTextWriterAttribute.Value, "Search")
        writer.AddAttribute(HtmlTextWriterAttribute.Onclick, search)
        writer.RenderBeginTag(HtmlTextWriterTag.Input)
        writer.RenderEndTag()
        If Controls.Count = 0 Then Return
        writer.AddAttribute(HtmlTextWriterAttribute.Class, "rsbDropDown")
        writer.AddStyleAttribute(HtmlTextWriterStyle.Overflow, "auto")
        If Not DropDownSettings.Height.IsEmpty Then writer.AddStyleAttribute(HtmlTextWriterStyle.Height, DropDownSettings.Height.ToString())
        If Not DropDownSettings.Width.IsEmpty Then writer.AddStyleAttribute(HtmlTextWriterStyle.Width, DropDownSettings.Width.ToString())
        writer.RenderBeginTag(HtmlTextWriterTag.Div)
        writer.RenderBeginTag(HtmlTextWriterTag.Ul)
        For Each item In Controls.OfType(Of SearchBox.DropDownItem)()
            Dim keys = (If(DataKeyNames, New String() {})).Select(
                Function(key) HttpUtility.JavaScriptStringEncode(key, True) & ":" &
                    HttpUtility.JavaScriptStringEncode(DataBinder.GetPropertyValue(item.DataItem, key, Nothing), True))
            writer.RenderBeginTag(HtmlTextWriterTag.Li)
            writer.AddAttribute(HtmlTextWriterAttribute.Href, "#")
            writer.AddAttribute("data-item", "{" & String.Join(",", keys) & "}")
            writer.AddAttribute("data-text", DataBinder.GetPropertyValue(item.DataItem, DataTextField, Nothing))
            writer.AddAttribute("data-value", DataBinder.GetPropertyValue(item.DataItem, DataValueField, Nothing))
            writer.AddAttribute(HtmlTextWriterAttribute.Onclick, "return RadSearchBox_Pick(this, '" & ClientID & "_Input', '" & OnClientSearch & "');")
            writer.RenderBeginTag(HtmlTextWriterTag.A)
            item.RenderControl(writer)
            writer.RenderEndTag()
            writer.RenderEndTag()
        Next
        writer.RenderEndTag()
        writer.RenderEndTag()
    End Sub
End Class
