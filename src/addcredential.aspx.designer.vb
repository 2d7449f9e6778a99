Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    Public Class remotesessionlauncher_addcredential_aspx
        Inherits Global.remotesessionlauncher_addcredential

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/remotesessionlauncher/addcredential.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies() As String = New String(1) {}
                dependencies(0) = "~/remotesessionlauncher/addcredential.aspx"
                dependencies(1) = "~/remotesessionlauncher/addcredential.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "~/App_Themes/Menu.Metro.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim __ctrl As HtmlTitle = New HtmlTitle()
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            Dim __ctrl As Literal = New Literal()
            litHead = __ctrl
            __ctrl.ID = "litHead"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim __ctrl As Telerik.Web.UI.RadCodeBlock = New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = __ctrl
            __ctrl.ID = "RadCodeBlock1"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 420, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim __ctrl As HtmlHead = New HtmlHead("head")
            Head1 = __ctrl
            __ctrl.ID = "Head1"
            Dim __ctrl1 As HtmlLink = Me.__BuildControl__control2()
            Dim __ctrl2 As HtmlLink
            Dim __ctrl3 As HtmlTitle
            Dim __ctrl4 As Literal
            Dim __ctrl5 As Telerik.Web.UI.RadCodeBlock
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControl__control3()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/jquery-1.9.1.min.js""></script>" & vbCrLf & "<script type=""text/javascript"" src=""/App_JScript/cs_library-8136.min.js""></script>" & vbCrLf & "    "))
            __ctrl3 = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(__ctrl3)
            __ctrl4 = Me.__BuildControllitHead()
            __parser.AddParsedSubObject(__ctrl4)
            __ctrl5 = Me.__BuildControlRadCodeBlock1()
            __parser.AddParsedSubObject(__ctrl5)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim __ctrl As Telerik.Web.UI.RadScriptManager = New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = __ctrl
            __ctrl.ID = "RadScriptManager1"
            __ctrl.AsyncPostBackTimeout = 3600
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "RadMultiPage1"
            __ctrl.LoadingPanelID = "RadAjaxLoadingPanel1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control8()
            __ctrl.Add(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "QueryButton"
            Me.__BuildControl__control7(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Telerik.Web.UI.AjaxUpdatedControl
            Dim __ctrl As Telerik.Web.UI.AjaxUpdatedControl = New Telerik.Web.UI.AjaxUpdatedControl()
            __ctrl.ControlID = "TeamviewerAlert"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxUpdatedControl = Me.__BuildControl__control11()
            __ctrl.Add(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As Telerik.Web.UI.AjaxSetting
            Dim __ctrl As Telerik.Web.UI.AjaxSetting = New Telerik.Web.UI.AjaxSetting()
            __ctrl.AjaxControlID = "RemoteConnectionType"
            Me.__BuildControl__control10(__ctrl.UpdatedControls)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            Dim __ctrl1 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control6()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.AjaxSetting = Me.__BuildControl__control9()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim __ctrl As Telerik.Web.UI.RadAjaxManager = New Telerik.Web.UI.RadAjaxManager()
            RadAjaxManager1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxManager1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__BuildControl__control5(__ctrl.AjaxSettings)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage2() As Image
            Dim __ctrl As Image = New Image()
            Image2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Image2"
            __ctrl.ImageUrl = "~/images/black-credentials-16.png"
            __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.Baseline
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Telerik.Web.UI.RadTab
            Dim __ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Query Properties"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As Telerik.Web.UI.RadTab
            Dim __ctrl As Telerik.Web.UI.RadTab = New Telerik.Web.UI.RadTab()
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.Text = "Query Results"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Telerik.Web.UI.RadTabCollection)
            Dim __ctrl1 As Telerik.Web.UI.RadTab = Me.__BuildControl__control13()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.RadTab = Me.__BuildControl__control14()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadTabStrip1() As Telerik.Web.UI.RadTabStrip
            Dim __ctrl As Telerik.Web.UI.RadTabStrip = New Telerik.Web.UI.RadTabStrip()
            RadTabStrip1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadTabStrip1"
            __ctrl.Orientation = Telerik.Web.UI.TabStripOrientation.HorizontalTop
            __ctrl.Width = New Unit(742, UnitType.Pixel)
            __ctrl.SelectedIndex = 0
            __ctrl.MultiPageID = "RadMultiPage1"
            __ctrl.Skin = "Metro"
            __ctrl.CausesValidation = False
            Me.__BuildControl__control12(__ctrl.Tabs)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel2() As Label
            Dim __ctrl As Label = New Label()
            Label2 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label2"
            __ctrl.Text = "Description:"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDescription() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            Description = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Description"
            __ctrl.Width = New Unit(480, UnitType.Pixel)
            __ctrl.MaxLength = 200
            __ctrl.AutoPostBack = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel5() As Label
            Dim __ctrl As Label = New Label()
            Label5 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label5"
            __ctrl.Text = "Include Host Name Match:"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHostName() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            HostName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HostName"
            __ctrl.Width = New Unit(480, UnitType.Pixel)
            __ctrl.MaxLength = 1000
            __ctrl.AutoPostBack = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel7() As Label
            Dim __ctrl As Label = New Label()
            Label7 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label7"
            __ctrl.Text = "Exclude Host Name Match:"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHostNameExclude() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            HostNameExclude = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HostNameExclude"
            __ctrl.Width = New Unit(480, UnitType.Pixel)
            __ctrl.MaxLength = 1000
            __ctrl.AutoPostBack = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel12() As Label
            Dim __ctrl As Label = New Label()
            Label12 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label12"
            __ctrl.Text = "Site Location"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSites() As Telerik.Web.UI.RadComboBox
            Dim __ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            Sites = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Sites"
            __ctrl.Skin = "Metro"
            __ctrl.Width = New Unit(483, UnitType.Pixel)
            __ctrl.MaxHeight = New Unit(300, UnitType.Pixel)
            __ctrl.DropDownWidth = New Unit(483, UnitType.Pixel)
            __ctrl.NoWrap = True
            __ctrl.Filter = Telerik.Web.UI.RadComboBoxFilter.Contains
            __ctrl.AutoPostBack = True
            __ctrl.CausesValidation = False
            __ctrl.AllowCustomText = False
            __ctrl.MarkFirstMatch = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As Label
            Dim __ctrl As Label = New Label()
            Label1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label1"
            __ctrl.Text = "Host Type(s):"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHostTypes() As Telerik.Web.UI.RadComboBox
            Dim __ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            HostTypes = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HostTypes"
            __ctrl.Skin = "Metro"
            __ctrl.Width = New Unit(483, UnitType.Pixel)
            __ctrl.AutoPostBack = False
            __ctrl.CheckBoxes = True
            __ctrl.EmptyMessage = "-- Host Types Filter --"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel3() As Label
            Dim __ctrl As Label = New Label()
            Label3 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label3"
            __ctrl.Text = "Operating System(s):"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlOperatingSystems() As Telerik.Web.UI.RadComboBox
            Dim __ctrl As Telerik.Web.UI.RadComboBox = New Telerik.Web.UI.RadComboBox()
            OperatingSystems = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "OperatingSystems"
            __ctrl.Skin = "Metro"
            __ctrl.Width = New Unit(483, UnitType.Pixel)
            __ctrl.AutoPostBack = False
            __ctrl.CheckBoxes = True
            __ctrl.MaxHeight = New Unit(300, UnitType.Pixel)
            __ctrl.CausesValidation = False
            __ctrl.EmptyMessage = "-- Operating Systems Filter --"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel6() As Label
            Dim __ctrl As Label = New Label()
            Label6 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label6"
            __ctrl.Text = "Connection Type"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "RDP"
            __ctrl.Selected = True
            __ctrl.Text = "RDP"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "SSH"
            __ctrl.Text = "SSH"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "Teamviewer"
            __ctrl.Text = "Teamviewer"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "Telnet"
            __ctrl.Text = "Telnet"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "VNC"
            __ctrl.Text = "VNC"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As ListItem
            Dim __ctrl As ListItem = New ListItem()
            __ctrl.Value = "SQL"
            __ctrl.Text = "SQL Server"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As ListItemCollection)
            Dim __ctrl1 As ListItem = Me.__BuildControl__control16()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As ListItem = Me.__BuildControl__control17()
            __ctrl.Add(__ctrl2)
            Dim __ctrl3 As ListItem = Me.__BuildControl__control18()
            __ctrl.Add(__ctrl3)
            Dim __ctrl4 As ListItem = Me.__BuildControl__control19()
            __ctrl.Add(__ctrl4)
            Dim __ctrl5 As ListItem = Me.__BuildControl__control20()
            __ctrl.Add(__ctrl5)
            Dim __ctrl6 As ListItem = Me.__BuildControl__control21()
            __ctrl.Add(__ctrl6)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRemoteConnectionType() As RadioButtonList
            Dim __ctrl As RadioButtonList = New RadioButtonList()
            RemoteConnectionType = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RemoteConnectionType"
            __ctrl.RepeatDirection = System.Web.UI.WebControls.RepeatDirection.Horizontal
            __ctrl.CausesValidation = False
            __ctrl.AutoPostBack = True
            Me.__BuildControl__control15(__ctrl.Items)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel4() As Label
            Dim __ctrl As Label = New Label()
            Label4 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Label4"
            __ctrl.Text = "Link To Credential:"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPasswordRequired() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
            PasswordRequired = __ctrl
            __ctrl.ID = "PasswordRequired"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "requiredField")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("*"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 25px; width: 160px;")
            Dim __ctrl1 As Label = Me.__BuildControlLabel4()
            Dim __ctrl2 As HtmlGenericControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControlPasswordRequired()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(4, 3)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                                    <img src=""/images/lookupimages/")
            __ctrl.SetStaticString(1, """ alt="""" style=""float:left;"" />&nbsp;" & vbCrLf & "                                                    ")
            __ctrl.SetStaticString(2, "&nbsp;(&nbsp;")
            __ctrl.SetStaticString(3, " &nbsp;)" & vbCrLf & "                                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control29
            Return __ctrl
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim container As Telerik.Web.UI.SearchBox.DropDownItem
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            container = CType(target.BindingContainer, Telerik.Web.UI.SearchBox.DropDownItem)
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "ImageFileName")), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "TreePathUserName")), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(DataBinder.Eval(container.DataItem, "Title")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As Control)
            Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control29()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Telerik.Web.UI.SearchBox.DropDownSettings)
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control28))
            __ctrl.Height = New Unit(150, UnitType.Pixel)
            __ctrl.Width = New Unit(650, UnitType.Pixel)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadSearchBox1() As Telerik.Web.UI.RadSearchBox
            Dim __ctrl As Telerik.Web.UI.RadSearchBox = New Telerik.Web.UI.RadSearchBox()
            RadSearchBox1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadSearchBox1"
            __ctrl.Width = New Unit(483, UnitType.Pixel)
            __ctrl.Skin = "Metro"
            __ctrl.MaxResultCount = 20
            __ctrl.DataKeyNames = New String() {"PasswordListID", "PasswordID", "TreePathUserName"}
            __ctrl.OnClientSearch = "OnClientSearch"
            Me.__BuildControl__control27(__ctrl.DropDownSettings)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 25px;")
            Dim __ctrl1 As Telerik.Web.UI.RadSearchBox
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            __ctrl1 = Me.__BuildControlRadSearchBox1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As HtmlTableCellCollection)
            Dim __ctrl1 As HtmlTableCell = Me.__BuildControl__control25()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As HtmlTableCell = Me.__BuildControl__control26()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlTableRow
            Dim __ctrl As HtmlTableRow = New HtmlTableRow()
            Me.__BuildControl__control24(__ctrl.Cells)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control22(ByVal __ctrl As HtmlTableRowCollection)
            Dim __ctrl1 As HtmlTableRow = Me.__BuildControl__control23()
            __ctrl.Add(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlLinkPasswordTable() As HtmlTable
            Dim __ctrl As HtmlTable = New HtmlTable()
            LinkPasswordTable = __ctrl
            __ctrl.ID = "LinkPasswordTable"
            Me.__BuildControl__control22(__ctrl.Rows)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAlertImage() As Image
            Dim __ctrl As Image = New Image()
            AlertImage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "AlertImage"
            __ctrl.ImageUrl = "~/images/red-info-16.png"
            __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTeamviewerAlert() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            TeamviewerAlert = __ctrl
            __ctrl.ID = "TeamviewerAlert"
            __ctrl.Visible = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "roundbox")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 20px;")
            Dim __ctrl1 As Image
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(420, 311, True))
            __ctrl1 = Me.__BuildControlAlertImage()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(731, 1177, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage1() As Image
            Dim __ctrl As Image = New Image()
            Image1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Image1"
            __ctrl.ImageUrl = "~/images/red-info-16.png"
            __ctrl.ImageAlign = System.Web.UI.WebControls.ImageAlign.AbsBottom
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSQLServerAlert() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            SQLServerAlert = __ctrl
            __ctrl.ID = "SQLServerAlert"
            __ctrl.Visible = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "roundbox")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 20px;")
            Dim __ctrl1 As Image
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                                     <table style=""border: 0px; padding: 6px 10px 6px 10px;"">" & vbCrLf & "                                            <tr>" & vbCrLf & "                                                <td style=""vertical-align: top;"">"))
            __ctrl1 = Me.__BuildControlImage1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1908, 1075, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCredentialDetailsPage() As Telerik.Web.UI.RadPageView
            Dim __ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            CredentialDetailsPage = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "CredentialDetailsPage"
            Dim __ctrl1 As Label
            Dim __ctrl2 As TextBox
            Dim __ctrl3 As Label
            Dim __ctrl4 As TextBox
            Dim __ctrl5 As Label
            Dim __ctrl6 As TextBox
            Dim __ctrl7 As Label
            Dim __ctrl8 As Telerik.Web.UI.RadComboBox
            Dim __ctrl9 As Label
            Dim __ctrl10 As Telerik.Web.UI.RadComboBox
            Dim __ctrl11 As Label
            Dim __ctrl12 As Telerik.Web.UI.RadComboBox
            Dim __ctrl13 As Label
            Dim __ctrl14 As RadioButtonList
            Dim __ctrl15 As HtmlTable
            Dim __ctrl16, __ctrl17 As HtmlGenericControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2983, 781, True))
            __ctrl1 = Me.__BuildControlLabel2()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl("<span class=""requiredField"">*</span>" & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""height: 25px; vertical-align: top;"">"))
            __ctrl2 = Me.__BuildControlDescription()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl("<br />" & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""height: 25px; width: 160px; vertical-align: top;"">"))
            __ctrl3 = Me.__BuildControlLabel5()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""height: 25px; vertical-align: top;"">"))
            __ctrl4 = Me.__BuildControlHostName()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3764, 471, True))
            __ctrl5 = Me.__BuildControlLabel7()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""height: 25px; vertical-align: top;"">"))
            __ctrl6 = Me.__BuildControlHostNameExclude()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4235, 334, True))
            __ctrl7 = Me.__BuildControlLabel12()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl("<span class=""requiredField"">*</span></td>" & vbCrLf & "                                        <td style=""height: 25px;"">" & vbCrLf & "                                                "))
            __ctrl8 = Me.__BuildControlSites()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""height: 25px; width: 160px;"">"))
            __ctrl9 = Me.__BuildControlLabel1()
            __parser.AddParsedSubObject(__ctrl9)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""height: 25px;"">"))
            __ctrl10 = Me.__BuildControlHostTypes()
            __parser.AddParsedSubObject(__ctrl10)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""height: 25px; width: 160px;"">"))
            __ctrl11 = Me.__BuildControlLabel3()
            __parser.AddParsedSubObject(__ctrl11)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""height: 25px;"">" & vbCrLf & "                                            "))
            __ctrl12 = Me.__BuildControlOperatingSystems()
            __parser.AddParsedSubObject(__ctrl12)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                    <tr>" & vbCrLf & "                                        <td style=""height: 25px; width: 160px;"">"))
            __ctrl13 = Me.__BuildControlLabel6()
            __parser.AddParsedSubObject(__ctrl13)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""height: 25px;"">" & vbCrLf & "                                            "))
            __ctrl14 = Me.__BuildControlRemoteConnectionType()
            __parser.AddParsedSubObject(__ctrl14)
            __parser.AddParsedSubObject(New LiteralControl("                                    " & vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>                                    " & vbCrLf & "                                </table>" & vbCrLf & vbCrLf & "                                "))
            __ctrl15 = Me.__BuildControlLinkPasswordTable()
            __parser.AddParsedSubObject(__ctrl15)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                 "))
            __ctrl16 = Me.__BuildControlTeamviewerAlert()
            __parser.AddParsedSubObject(__ctrl16)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 "))
            __ctrl17 = Me.__BuildControlSQLServerAlert()
            __parser.AddParsedSubObject(__ctrl17)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4569, 285, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlQueryButton() As LinkButton
            Dim __ctrl As LinkButton = New LinkButton()
            QueryButton = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "QueryButton"
            __ctrl.CssClass = "stLink2"
            __ctrl.Text = "Query Hosts"
            __ctrl.CausesValidation = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(1, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control34
            Return __ctrl
        End Function

        Public Sub __DataBind__control34(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, System.Convert.ToString(Me.Eval("HostID"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control33(ByVal __ctrl As Control)
            Dim __ctrl1 As DataBoundLiteralControl = Me.__BuildControl__control34()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(__ctrl1)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As TableItemStyle)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As Telerik.Web.UI.GridTemplateColumn
            Dim __ctrl As Telerik.Web.UI.GridTemplateColumn = New Telerik.Web.UI.GridTemplateColumn()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control33), Nothing)
            __ctrl.DataField = "HostID"
            __ctrl.UniqueName = "HostID"
            __ctrl.SortExpression = "HostID"
            __ctrl.HeaderText = "HostID"
            __ctrl.DataType = GetType(Integer)
            __ctrl.Visible = False
            Me.__BuildControl__control35(__ctrl.ItemStyle)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As Image
            Dim __ctrl As Image = New Image()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "HostImage"
            __ctrl.BorderWidth = New Unit(0, UnitType.Pixel)
            __ctrl.ImageUrl = "~/images/black-hosts-16.png"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "vertical-align: middle; width: 14px; height: 14px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                ")
            __ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control39
            Return __ctrl
        End Function

        Public Sub __DataBind__control39(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            target.SetDataBoundString(0, System.Convert.ToString(System.Web.HttpUtility.HtmlEncode(Me.Eval("HostName")), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As Control)
            Dim __ctrl1 As Image
            Dim __ctrl2 As DataBoundLiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            __ctrl1 = Me.__BuildControl__control38()
            __parser.AddParsedSubObject(__ctrl1)
            __ctrl2 = Me.__BuildControl__control39()
            __parser.AddParsedSubObject(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As Telerik.Web.UI.GridTemplateColumn
            Dim __ctrl As Telerik.Web.UI.GridTemplateColumn = New Telerik.Web.UI.GridTemplateColumn()
            __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control37), Nothing)
            __ctrl.UniqueName = "HostName"
            __ctrl.DataField = "HostName"
            __ctrl.SortExpression = "HostName"
            __ctrl.HeaderText = "Host Name"
            __ctrl.HeaderStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
            __ctrl.ItemStyle.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Left
            __ctrl.ItemStyle.Wrap = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As Telerik.Web.UI.GridColumnCollection)
            Dim __ctrl1 As Telerik.Web.UI.GridTemplateColumn = Me.__BuildControl__control32()
            __ctrl.Add(__ctrl1)
            Dim __ctrl2 As Telerik.Web.UI.GridTemplateColumn = Me.__BuildControl__control36()
            __ctrl.Add(__ctrl2)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Telerik.Web.UI.GridTableView)
            __ctrl.DataKeyNames = New String() {"HostID", "HostName"}
            __ctrl.ClientDataKeyNames = New String() {"HostID", "HostName"}
            __ctrl.AllowFilteringByColumn = False
            __ctrl.PagerStyle.Mode = Telerik.Web.UI.GridPagerMode.Advanced
            Me.__BuildControl__control31(__ctrl.Columns)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As Telerik.Web.UI.GridGroupingSettings)
            __ctrl.CaseSensitive = False
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control42(ByVal __ctrl As Telerik.Web.UI.GridScrolling)
            __ctrl.AllowScroll = True
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control41(ByVal __ctrl As Telerik.Web.UI.GridClientSettings)
            __ctrl.EnableRowHoverStyle = True
            __ctrl.AllowRowsDragDrop = False
            Me.__BuildControl__control42(__ctrl.Scrolling)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As Telerik.Web.UI.AnimationSettings)
            __ctrl.Type = Telerik.Web.UI.AnimationType.OutQuint
            __ctrl.Duration = 200
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As Telerik.Web.UI.GridFilterMenu)
            __ctrl.Skin = "Metro"
            __ctrl.EnableTheming = True
            Me.__BuildControl__control44(__ctrl.CollapseAnimation)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadGrid1() As Telerik.Web.UI.RadGrid
            Dim __ctrl As Telerik.Web.UI.RadGrid = New Telerik.Web.UI.RadGrid()
            RadGrid1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadGrid1"
            __ctrl.AllowPaging = False
            __ctrl.AllowSorting = True
            __ctrl.Skin = "Metro"
            __ctrl.AutoGenerateColumns = False
            __ctrl.ShowStatusBar = True
            __ctrl.EnableLinqExpressions = False
            __ctrl.Height = New Unit(310, UnitType.Pixel)
            __ctrl.Width = New Unit(710, UnitType.Pixel)
            Me.__BuildControl__control30(__ctrl.MasterTableView)
            Me.__BuildControl__control40(__ctrl.GroupingSettings)
            Me.__BuildControl__control41(__ctrl.ClientSettings)
            Me.__BuildControl__control43(__ctrl.FilterMenu)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlQueryResultsTab() As Telerik.Web.UI.RadPageView
            Dim __ctrl As Telerik.Web.UI.RadPageView = New Telerik.Web.UI.RadPageView()
            QueryResultsTab = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "QueryResultsTab"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "background-color: White; z-index: 100;")
            Dim __ctrl1 As LinkButton
            Dim __ctrl2 As Telerik.Web.UI.RadGrid
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           <div style=""padding-left: 12px; padding-right: 7px; padding-top: 10px;"""">" & vbCrLf & "                To see the results of the query properties, please click this button "))
            __ctrl1 = Me.__BuildControlQueryButton()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl("    <br /><br />                            " & vbCrLf & "                   "))
            __ctrl2 = Me.__BuildControlRadGrid1()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           </div>" & vbCrLf & "        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadMultiPage1() As Telerik.Web.UI.RadMultiPage
            Dim __ctrl As Telerik.Web.UI.RadMultiPage = New Telerik.Web.UI.RadMultiPage()
            RadMultiPage1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadMultiPage1"
            __ctrl.SelectedIndex = 0
            Dim __ctrl1, __ctrl2 As Telerik.Web.UI.RadPageView
            Dim __parser As IParserAccessor
            __ctrl.Width = New Unit(740, UnitType.Pixel)
            __ctrl.CssClass = "multiPage"
            __parser = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <!-- Beginning of Query Properties Tab -->" & vbCrLf & vbCrLf & "         "))
            __ctrl1 = Me.__BuildControlCredentialDetailsPage()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <!-- End of Query Properties Tab -->" & vbCrLf & vbCrLf & "         <!-- Beginning of Query Results Tab -->" & vbCrLf & "        "))
            __ctrl2 = Me.__BuildControlQueryResultsTab()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        <!-- End of Query Results Tab -->  " & vbCrLf & vbCrLf & "     "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSaveButton() As LinkButton
            Dim __ctrl As LinkButton = New LinkButton()
            SaveButton = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SaveButton"
            __ctrl.CssClass = "stLink2"
            __ctrl.Text = "Save"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCancelButton() As LinkButton
            Dim __ctrl As LinkButton = New LinkButton()
            CancelButton = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "CancelButton"
            __ctrl.CssClass = "stLink2"
            __ctrl.Text = "Cancel"
            __ctrl.CausesValidation = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxLoadingPanel1() As Telerik.Web.UI.RadAjaxLoadingPanel
            Dim __ctrl As Telerik.Web.UI.RadAjaxLoadingPanel = New Telerik.Web.UI.RadAjaxLoadingPanel()
            RadAjaxLoadingPanel1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RadAjaxLoadingPanel1"
            __ctrl.Width = New Unit(50, UnitType.Pixel)
            __ctrl.Height = New Unit(50, UnitType.Pixel)
            __ctrl.Skin = "Metro"
            __ctrl.EnableSkinTransparency = True
            __ctrl.BackgroundTransparency = 100
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim __ctrl As Telerik.Web.UI.RadAjaxPanel = New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "MainPanel"
            Dim __ctrl1 As Image
            Dim __ctrl2 As Telerik.Web.UI.RadTabStrip
            Dim __ctrl3 As Telerik.Web.UI.RadMultiPage
            Dim __ctrl4, __ctrl5 As LinkButton
            Dim __ctrl6 As Telerik.Web.UI.RadAjaxLoadingPanel
            Dim __parser As IParserAccessor
            __ctrl.Width = New Unit(100, UnitType.Percentage)
            __ctrl.Height = New Unit(100, UnitType.Percentage)
            __ctrl.CssClass = "mainPanel"
            __parser = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf & "            <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf & "         <div class=""title"">"))
            __ctrl1 = Me.__BuildControlImage2()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4854, 757, True))
            __ctrl2 = Me.__BuildControlRadTabStrip1()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    "))
            __ctrl3 = Me.__BuildControlRadMultiPage1()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        " & vbCrLf & "        <table style=""border: 0px; width: 744px; padding-top: 8px;"">" & vbCrLf & "        <tr>" & vbCrLf & "            <td style=""text-align: right;"">" & vbCrLf & "                "))
            __ctrl4 = Me.__BuildControlSaveButton()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            __ctrl5 = Me.__BuildControlCancelButton()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </td>" & vbCrLf & "         </tr>" & vbCrLf & "        </table>        " & vbCrLf & "        </div>" & vbCrLf & "            </div>" & vbCrLf & "        " & vbCrLf & "            "))
            __ctrl6 = Me.__BuildControlRadAjaxLoadingPanel1()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        " & vbCrLf & "            "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRequiredFieldValidator1() As RequiredFieldValidator
            Dim __ctrl As RequiredFieldValidator = New RequiredFieldValidator()
            RequiredFieldValidator1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "RequiredFieldValidator1"
            __ctrl.ControlToValidate = "Description"
            __ctrl.Display = ValidatorDisplay.None
            __ctrl.ErrorMessage = "Description is a required field"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlValidationSummary1() As ValidationSummary
            Dim __ctrl As ValidationSummary = New ValidationSummary()
            ValidationSummary1 = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "ValidationSummary1"
            __ctrl.Height = New Unit(67, UnitType.Pixel)
            __ctrl.ShowMessageBox = True
            __ctrl.ShowSummary = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPasswordListID() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            PasswordListID = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordListID"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlPasswordID() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            PasswordID = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "PasswordID"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTreePathUserName() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            TreePathUserName = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "TreePathUserName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As HtmlForm = New HtmlForm()
            form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __ctrl1 As Telerik.Web.UI.RadScriptManager
            Dim __ctrl2 As Telerik.Web.UI.RadAjaxManager
            Dim __ctrl3 As Telerik.Web.UI.RadAjaxPanel
            Dim __ctrl4 As RequiredFieldValidator
            Dim __ctrl5 As ValidationSummary
            Dim __ctrl6, __ctrl7, __ctrl8 As TextBox
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            __ctrl1 = Me.__BuildControlRadScriptManager1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            __ctrl2 = Me.__BuildControlRadAjaxManager1()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "        "))
            __ctrl3 = Me.__BuildControlMainPanel()
            __parser.AddParsedSubObject(__ctrl3)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        " & vbCrLf & "        "))
            __ctrl4 = Me.__BuildControlRequiredFieldValidator1()
            __parser.AddParsedSubObject(__ctrl4)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            __ctrl5 = Me.__BuildControlValidationSummary1()
            __parser.AddParsedSubObject(__ctrl5)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
            __ctrl6 = Me.__BuildControlPasswordListID()
            __parser.AddParsedSubObject(__ctrl6)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            __ctrl7 = Me.__BuildControlPasswordID()
            __parser.AddParsedSubObject(__ctrl7)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            __ctrl8 = Me.__BuildControlTreePathUserName()
            __parser.AddParsedSubObject(__ctrl8)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As remotesessionlauncher_addcredential_aspx)
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            Me.InitializeCulture()
            Dim __ctrl1 As HtmlHead
            Dim __ctrl2 As HtmlForm
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            __ctrl1 = Me.__BuildControlHead1()
            __parser.AddParsedSubObject(__ctrl1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            __ctrl2 = Me.__BuildControlform1()
            __parser.AddParsedSubObject(__ctrl2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1801594051
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
