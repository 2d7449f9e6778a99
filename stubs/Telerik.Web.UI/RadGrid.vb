' Stand-in for Telerik UI for ASP.NET AJAX, a commercial library that no registry serves.
' The grid: a table of the visible columns, one GridItem row per data item, each cell built from the
' column's ItemTemplate. Data comes through NeedDataSource; a sortable header click sorts by its column.

Public Enum GridPagerMode
    Advanced
End Enum

Public Enum AnimationType
    OutQuint
End Enum

Public Class GridPagerStyle
    Public Property Mode As GridPagerMode
End Class

Public Class GridGroupingSettings
    Public Property CaseSensitive As Boolean
End Class

Public Class GridScrolling
    Public Property AllowScroll As Boolean
End Class

Public Class GridClientSettings
    Public Property EnableRowHoverStyle As Boolean
    Public Property AllowRowsDragDrop As Boolean
    Public ReadOnly Property Scrolling As New GridScrolling
End Class

Public Class AnimationSettings
    Public Property Type As AnimationType
    Public Property Duration As Integer
End Class

Public Class GridFilterMenu
    Public Property Skin As String
    Public Property EnableTheming As Boolean
    Public ReadOnly Property CollapseAnimation As New AnimationSettings
End Class

Public Class GridTemplateColumn
    Public Property ItemTemplate As ITemplate
    Public Property DataField As String
    Public Property UniqueName As String
    Public Property SortExpression As String
    Public Property HeaderText As String
    Public Property DataType As Type
    Public Property Visible As Boolean = True
    Public ReadOnly Property ItemStyle As New TableItemStyle
    Public ReadOnly Property HeaderStyle As New TableItemStyle
End Class

Public Class GridColumnCollection
    Inherits List(Of GridTemplateColumn)
End Class

Public Class GridTableView
    ''' <summary>
    ''' DataKeyNames and ClientDataKeyNames are only stored in this stub. The Telerik grid uses them
    ''' to expose each row's key values on the server and in the browser.
    ''' </summary>
    Public Property DataKeyNames As String()
    Public Property ClientDataKeyNames As String()
    Public Property AllowFilteringByColumn As Boolean
    Public ReadOnly Property PagerStyle As New GridPagerStyle
    Public ReadOnly Property Columns As New GridColumnCollection
End Class

' One row: its children are the cells, one per visible column.
Public Class GridItem
    Inherits RepeaterItem

    Friend Sub New(dataItem As Object, index As Integer)
        MyBase.New(index, ListItemType.Item)
        Me.DataItem = dataItem
    End Sub
End Class

Public Class GridNeedDataSourceEventArgs
    Inherits EventArgs
End Class

Public Class RadGrid
    Inherits WebControl
    Implements IPostBackEventHandler, INamingContainer

    Private bindNow As Boolean

    Public Sub New()
        MyBase.New(HtmlTextWriterTag.Div)
    End Sub

    ''' <summary>
    ''' AllowPaging, AutoGenerateColumns and AllowFilteringByColumn are only stored here. All rows
    ''' show on one page, no filter row appears, and columns come only from MasterTableView.Columns.
    ''' The Telerik grid instead pages, filters and, with AutoGenerateColumns, builds columns from
    ''' the data.
    ''' </summary>
    Public Property AllowPaging As Boolean
    Public Property AllowSorting As Boolean
    Public Property Skin As String
    Public Property AutoGenerateColumns As Boolean
    Public Property ShowStatusBar As Boolean
    Public Property EnableLinqExpressions As Boolean
    Public ReadOnly Property MasterTableView As New GridTableView
    Public ReadOnly Property GroupingSettings As New GridGroupingSettings
    Public ReadOnly Property ClientSettings As New GridClientSettings
    Public ReadOnly Property FilterMenu As New GridFilterMenu
    Public Property DataSource As Object

    Public Event NeedDataSource(sender As Object, e As GridNeedDataSourceEventArgs)

    Private Property SortExpression As String
        Get
            Return CStr(ViewState("SortExpression"))
        End Get
        Set(value As String)
            ViewState("SortExpression") = value
        End Set
    End Property

    Private Property SortDescending As Boolean
        Get
            Return CBool(If(ViewState("SortDescending"), False))
        End Get
        Set(value As Boolean)
            ViewState("SortDescending") = value
        End Set
    End Property

    Public Sub Rebind()
        bindNow = True
    End Sub

    ' Once bound, the grid asks for its data again on every postback.
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        If ViewState("Bound") IsNot Nothing Then bindNow = True
    End Sub

    ' A header click: sorts by that column, a second click on it reverses the order.
    Public Sub RaisePostBackEvent(eventArgument As String) Implements IPostBackEventHandler.RaisePostBackEvent
        If Not AllowSorting Then Return
        SortDescending = (eventArgument = SortExpression) AndAlso Not SortDescending
        SortExpression = eventArgument
        bindNow = True
    End Sub

    Protected Overrides Sub OnPreRender(e As EventArgs)
        MyBase.OnPreRender(e)
        If bindNow Then BindRows()
    End Sub

    Private Sub BindRows()
        RaiseEvent NeedDataSource(Me, New GridNeedDataSourceEventArgs)
        ViewState("Bound") = True
        Controls.Clear()
        Dim items = If(TypeOf DataSource Is IListSource, CType(DataSource, IListSource).GetList(), CType(DataSource, IEnumerable)).Cast(Of Object)()
        If Not String.IsNullOrEmpty(SortExpression) Then
            Dim byValue = Comparer(Of Object).Create(Function(x, y) Comparer.DefaultInvariant.Compare(x, y))
            items = If(SortDescending,
                items.OrderByDescending(Function(item) DataBinder.Eval(item, SortExpression), byValue),
                items.OrderBy(Function(item) DataBinder.Eval(item, SortExpression), byValue))
        End If
        For Each dataItem In items.ToList()
            Dim row As New GridItem(dataItem, Controls.Count) With {.ID = "i" & Controls.Count}
            Controls.Add(row)
            For Each column In VisibleColumns()
                Dim cell As New PlaceHolder
                column.ItemTemplate.InstantiateIn(cell)
                row.Controls.Add(cell)
            Next
            row.DataBind()
        Next
    End Sub

    Private Function VisibleColumns() As List(Of GridTemplateColumn)
        Return MasterTableView.Columns.Where(Function(column) column.Visible).ToList()
    End Function

    Protected Overrides Sub AddAttributesToRender(writer As HtmlTextWriter)
        MyBase.AddAttributesToRender(writer)
        If ClientSettings.Scrolling.AllowScroll Then writer.AddStyleAttribute(HtmlTextWriterStyle.Overflow, "auto")
    End Sub

    Protected Overrides Sub RenderContents(writer As HtmlTextWriter)
        Dim columns = VisibleColumns()
        writer.AddAttribute(HtmlTextWriterAttribute.Class, "rgMasterTable")
        writer.AddStyleAttribute(HtmlTextWriterStyle.Width, "100%")
        writer.RenderBeginTag(HtmlTextWriterTag.Table)
        writer.RenderBeginTag(HtmlTextWriterTag.Tr)
        For Each column In columns
            column.HeaderStyle.AddAttributesToRender(writer)
            writer.RenderBeginTag(HtmlTextWriterTag.Th)
            If AllowSorting AndAlso Not String.IsNullOrEmpty(column.SortExpression) Then
                writer.AddAttribute(HtmlTextWriterAttribute.Href, Page.ClientScript.GetPostBackClientHyperlink(Me, column.SortExpression))
                writer.RenderBeginTag(HtmlTextWriterTag.A)
                writer.WriteEncodedText(column.HeaderText)
                writer.RenderEndTag()
            Else
                writer.WriteEncodedText(column.HeaderText)
            End If
            writer.RenderEndTag()
        Next
        writer.RenderEndTag()
        For Each row In Controls.OfType(Of GridItem)()
            writer.AddAttribute(HtmlTextWriterAttribute.Class, If(row.ItemIndex Mod 2 = 0, "rgRow", "rgAltRow"))
            writer.RenderBeginTag(HtmlTextWriterTag.Tr)
            For index = 0 To columns.Count - 1
                columns(index).ItemStyle.AddAttributesToRender(writer)
                writer.RenderBeginTag(HtmlTextWriterTag.Td)
                row.Controls(index).RenderControl(writer)
                writer.RenderEndTag()
            Next
            writer.RenderEndTag()
        Next
        writer.RenderEndTag()
    End Sub
End Class
