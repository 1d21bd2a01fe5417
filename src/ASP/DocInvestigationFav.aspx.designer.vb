Option Explicit On

Imports System.Collections.Specialized
Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Public Class emr_docinvestigationfav_aspx
    Inherits Global.EMR_DocInvestigationFav
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/EMR/DocInvestigationFav.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/EMR/DocInvestigationFav.aspx"
            dependencies(1) = "~/EMR/DocInvestigationFav.aspx.vb"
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
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim manager As New ScriptManager()
        Me.ScriptManager1 = manager
        manager.ID = "ScriptManager1"
        manager.EnablePartialRendering = True
        Return manager
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress1() As UpdateProgress
        Dim progress As New UpdateProgress()
        Me.updateProgress1 = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        progress.ID = "updateProgress1"
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblTitle() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblTitle = label
        label.TemplateControl = Me
        label.ID = "lblTitle"
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Investigation Favourite" & vbCrLf & "                        "))
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllbldoc() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lbldoc = label
        label.TemplateControl = Me
        label.ID = "lbldoc"
        DirectCast(label, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDoctor() As HtmlInputText
        Dim input As New HtmlInputText()
        Me.txtDoctor = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.Name = "txtDoctor"
        input.MaxLength = 30
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("class", "Mandatory")
        DirectCast(input, IAttributeAccessor).SetAttribute("spellcheck", "false")
        input.ID = "txtDoctor"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDoctor() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidDoctor = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidDoctor"
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidtype() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidtype = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hidtype"
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblProGroup() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblProGroup = label
        label.TemplateControl = Me
        label.ID = "lblProGroup"
        DirectCast(label, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Procedure Group" & vbCrLf & "                                        "))
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtProGroup() As HtmlInputText
        Dim input As New HtmlInputText()
        Me.txtProGroup = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.Name = "txtProGroup"
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        input.MaxLength = 50
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Search Procedure Group")
        input.ID = "txtProGroup"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 62%;")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnProGroup() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hdnProGroup = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hdnProGroup"
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblProcedure() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblProcedure = label
        label.TemplateControl = Me
        label.ID = "lblProcedure"
        DirectCast(label, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
        Dim parser As IParserAccessor = label
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            Procedure"))
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtProcedure() As HtmlInputText
        Dim input As New HtmlInputText()
        Me.txtProcedure = input
        input.TemplateControl = Me
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.Name = "txtProcedure"
        input.MaxLength = 50
        DirectCast(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "Search Procedure")
        input.ID = "txtProcedure"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width:75%;")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidProcedureCode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidProcedureCode = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidProcedureCode"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnSearch = button
        button.TemplateControl = Me
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        DirectCast(button, IAttributeAccessor).SetAttribute("accesskey", "R")
        button.ID = "btnSearch"
        button.Value = "Search [Alt+R]"
        DirectCast(button, IAttributeAccessor).SetAttribute("title", " Click to search investigations")
        DirectCast(button, IAttributeAccessor).SetAttribute("style", "width: 98px;")
        DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnViewFavourites() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnViewFavourites = button
        button.TemplateControl = Me
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnViewFavourites"
        button.Value = "View Favourites"
        DirectCast(button, IAttributeAccessor).SetAttribute("title", "View selected doctor favourites")
        DirectCast(button, IAttributeAccessor).SetAttribute("style", "margin-top: 2px; float: left; font-weight: bold;width: 98px;")
        DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidFav() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidFav = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidFav"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As ListItem
        Dim item As New ListItem()
        item.Text = "All"
        item.Value = "ALL"
        item.Selected = True
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Text = "Lab"
        item.Value = "LAB"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Text = "Radiology"
        item.Value = "RADIOLOGY"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Text = "Treatment"
        item.Value = "TREATMENT"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Text = "Procedure"
        item.Value = "PROCEDURE"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control5())
        __ctrl.Add(Me.__BuildControl__control6())
        __ctrl.Add(Me.__BuildControl__control7())
        __ctrl.Add(Me.__BuildControl__control8())
        __ctrl.Add(Me.__BuildControl__control9())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlradioFilter() As RadioButtonList
        Dim list As New RadioButtonList()
        Me.radioFilter = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "radioFilter"
        list.RepeatColumns = 5
        list.RepeatDirection = RepeatDirection.Horizontal
        DirectCast(list, IAttributeAccessor).SetAttribute("Style", "width: 73.7%; box-sizing: border-box; border: 1px solid lightgrey")
        list.RepeatLayout = RepeatLayout.Table
        list.CellSpacing = 5
        list.BorderStyle = BorderStyle.Solid
        list.CssClass = "procd"
        Me.__BuildControl__control4(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnRadioFilterVal() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hdnRadioFilterVal = hidden
        hidden.TemplateControl = Me
        hidden.ID = "hdnRadioFilterVal"
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.Value = "ALL"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Value = "O"
        item.Selected = True
        item.Text = "OP"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = "I"
        item.Text = "IP"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control11())
        __ctrl.Add(Me.__BuildControl__control12())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlrbtnConsultType() As RadioButtonList
        Dim list As New RadioButtonList()
        Me.rbtnConsultType = list
        list.TemplateControl = Me
        list.ApplyStyleSheetSkin(Me)
        list.ID = "rbtnConsultType"
        list.RepeatDirection = RepeatDirection.Horizontal
        list.Width = New Unit(20.0R, UnitType.Percentage)
        list.BorderStyle = BorderStyle.Solid
        DirectCast(list, IAttributeAccessor).SetAttribute("Style", "border: 1px solid lightgrey;float:left;")
        Me.__BuildControl__control10(list.Items)
        Return list
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkShowSecDesc() As CheckBox
        Dim check As New CheckBox()
        Me.chkShowSecDesc = check
        check.TemplateControl = Me
        check.ApplyStyleSheetSkin(Me)
        check.ID = "chkShowSecDesc"
        check.Text = " Search by secondary investigation description"
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnShowSecDesc() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hdnShowSecDesc = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hdnShowSecDesc"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.hidHeight = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "hidHeight"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "TableHead"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "TableData FS11"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As PagerSettings)
        __ctrl.Position = PagerPosition.Bottom
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblSlno"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control20
        Return label
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(dataItemContainer.DataItem("SLNO"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control20())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Sl#"
        field.HeaderStyle.Width = New Unit(2.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblProcedure"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control23
        Return label
    End Function

    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(IIf(IsDBNull(dataItemContainer.DataItem("PDC_DESC")), "", dataItemContainer.DataItem("PDC_DESC")), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidden.TemplateControl = Me
        hidden.ID = "hidProcedureCode"
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control24
        Return hidden
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(dataItemContainer.DataItem("pd_Code"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control23())
        parser.AddParsedSubObject(New LiteralControl("                                               " & vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control24())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control22), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Procedure Name"
        field.HeaderStyle.Width = New Unit(20.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        input.ID = "txtProcNickName"
        input.MaxLength = 50
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        input.Name = "txtProcNickName"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "height: auto")
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control27
        Return input
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(dataItemContainer.DataItem("DPC_FAVNAME"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Favourite Name"
        field.HeaderStyle.Width = New Unit(8.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As Label
        Dim label As New Label()
        label.TemplateControl = Me
        label.ApplyStyleSheetSkin(Me)
        label.ID = "lblcptProcedure"
        AddHandler label.DataBinding, AddressOf Me.__DataBinding__control30
        Return label
    End Function

    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(IIf(IsDBNull(dataItemContainer.DataItem("PDC_CPTDESC")), "", dataItemContainer.DataItem("PDC_CPTDESC")), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control30())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control29), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Secondary Description"
        field.HeaderStyle.Width = New Unit(25.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As ListItem
        Dim item As New ListItem()
        item.Text = "Lab"
        item.Value = "LAB"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As ListItem
        Dim item As New ListItem()
        item.Text = "Procedure"
        item.Value = "PROCEDURE"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As ListItem
        Dim item As New ListItem()
        item.Text = "Radiology"
        item.Value = "RADIOLOGY"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As ListItem
        Dim item As New ListItem()
        item.Text = "Treatment"
        item.Value = "TREATMENT"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control39() As ListItem
        Dim item As New ListItem()
        item.Text = "Others"
        item.Value = "OTHERS"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control40() As ListItem
        Dim item As New ListItem()
        item.Text = ""
        item.Value = ""
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control35())
        __ctrl.Add(Me.__BuildControl__control36())
        __ctrl.Add(Me.__BuildControl__control37())
        __ctrl.Add(Me.__BuildControl__control38())
        __ctrl.Add(Me.__BuildControl__control39())
        __ctrl.Add(Me.__BuildControl__control40())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As DropDownList
        Dim dropDown As New DropDownList()
        dropDown.TemplateControl = Me
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "ddlProcedureType"
        dropDown.AppendDataBoundItems = True
        Me.__BuildControl__control34(dropDown.Items)
        AddHandler dropDown.DataBinding, AddressOf Me.__DataBinding__control33
        Return dropDown
    End Function

    Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As DropDownList = CType(sender, DropDownList)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.SelectedValue = Convert.ToString(Me.Eval("CLINICALPROCCODE"), CultureInfo.CurrentCulture)
        End If
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control33())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Public Function __ExtractValues__control32(ByVal __container As Control) As IOrderedDictionary
        Dim dropDown As DropDownList = CType(__container.FindControl("ddlProcedureType"), DropDownList)
        Dim values As New OrderedDictionary()
        If dropDown IsNot Nothing Then
            values("CLINICALPROCCODE") = dropDown.SelectedValue
        End If
        Return values
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control32), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control32))
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Type"
        field.HeaderStyle.Width = New Unit(8.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control43() As HtmlInputText
        Dim input As New HtmlInputText()
        input.TemplateControl = Me
        input.ID = "txtSortOrder"
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("onkeypress", "return numericOnly(event);")
        input.Name = "txtSortOrder"
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "height: auto; width: 40px;text-align:right;")
        input.MaxLength = 3
        AddHandler input.DataBinding, AddressOf Me.__DataBinding__control43
        Return input
    End Function

    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As HtmlInputText = CType(sender, HtmlInputText)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(IIf(dataItemContainer.DataItem("DR_RANK") = "0", "", dataItemContainer.DataItem("DR_RANK")), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control43())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control42), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Sort Order"
        field.HeaderStyle.Width = New Unit(4.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl("<input type=""checkbox"" id=""chkAll"" /><label for=""chkAll"" style=""margin-left: 3px;cursor:pointer;"">Favourite</label>"))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As HtmlInputCheckBox
        Dim check As New HtmlInputCheckBox()
        check.TemplateControl = Me
        check.ID = "chkMark"
        DirectCast(check, IAttributeAccessor).SetAttribute("type", "checkbox")
        AddHandler check.DataBinding, AddressOf Me.__DataBinding__control47
        Return check
    End Function

    Public Sub __DataBinding__control47(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Checked = CBool(IIf(dataItemContainer.DataItem("Favourite") = "Y", "True", "False"))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control47())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As TemplateField
        Dim field As New TemplateField()
        field.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control45))
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control46), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.CssClass = "Left"
        field.HeaderStyle.CssClass = "Left"
        field.HeaderText = "Favourite"
        field.HeaderStyle.Width = New Unit(5.0R, UnitType.Percentage)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control50() As HtmlInputCheckBox
        Dim check As New HtmlInputCheckBox()
        check.TemplateControl = Me
        check.ID = "chkDefault"
        DirectCast(check, IAttributeAccessor).SetAttribute("type", "checkbox")
        AddHandler check.DataBinding, AddressOf Me.__DataBinding__control50
        Return check
    End Function

    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As EventArgs)
        Dim dataItemContainer As IDataItemContainer
        Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
        dataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Checked = CBool(IIf(dataItemContainer.DataItem("defaultval") = "Y", "True", "False"))
        target.Disabled = CBool(IIf(dataItemContainer.DataItem("Favourite") = "Y", "False", "True"))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        parser.AddParsedSubObject(Me.__BuildControl__control50())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control49), Nothing)
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.HeaderText = "Default"
        field.HeaderStyle.Width = New Unit(1.0R, UnitType.Percentage)
        field.HeaderStyle.CssClass = "alignCenter"
        field.Visible = False
        field.ItemStyle.CssClass = "alignCenter"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal __ctrl As DataControlFieldCollection)
        __ctrl.Add(Me.__BuildControl__control18())
        __ctrl.Add(Me.__BuildControl__control21())
        __ctrl.Add(Me.__BuildControl__control25())
        __ctrl.Add(Me.__BuildControl__control28())
        __ctrl.Add(Me.__BuildControl__control31())
        __ctrl.Add(Me.__BuildControl__control41())
        __ctrl.Add(Me.__BuildControl__control44())
        __ctrl.Add(Me.__BuildControl__control48())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdProcedure() As GridView
        Dim grid As New GridView()
        Me.grdProcedure = grid
        grid.TemplateControl = Me
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "grdProcedure"
        grid.AllowPaging = True
        grid.PagerSettings.Mode = PagerButtons.NumericFirstLast
        grid.PageSize = 10
        grid.CssClass = "TableData FS11 TableDataHover"
        grid.ShowHeaderWhenEmpty = True
        grid.BorderWidth = New Unit(0.0R, UnitType.Pixel)
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        grid.AutoGenerateColumns = False
        grid.CellSpacing = 0
        grid.CellPadding = 2
        grid.BorderStyle = BorderStyle.None
        Me.__BuildControl__control13(grid.HeaderStyle)
        Me.__BuildControl__control14(grid.RowStyle)
        Me.__BuildControl__control15(grid.PagerStyle)
        Me.__BuildControl__control16(grid.PagerSettings)
        Me.__BuildControl__control17(grid.Columns)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpFavMsg() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.SpFavMsg = span
        span.TemplateControl = Me
        span.ID = "SpFavMsg"
        DirectCast(span, IAttributeAccessor).SetAttribute("style", "margin-left: 16px; color: Red;")
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSpSaveFavMsg() As HtmlGenericControl
        Dim span As New HtmlGenericControl("span")
        Me.SpSaveFavMsg = span
        span.TemplateControl = Me
        span.ID = "SpSaveFavMsg"
        DirectCast(span, IAttributeAccessor).SetAttribute("style", "margin-left: 34%; color: rgb(6, 54, 82)")
        Return span
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control51(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                                    Working...Please Wait..." & vbCrLf & "                                </div>" & vbCrLf & "                            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress2() As UpdateProgress
        Dim progress As New UpdateProgress()
        Me.updateProgress2 = progress
        progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control51))
        progress.ID = "updateProgress2"
        Return progress
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfavdoctor() As HtmlInputText
        Dim input As New HtmlInputText()
        Me.txtfavdoctor = input
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        input.ID = "txtfavdoctor"
        input.MaxLength = 20
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 78%; color: black;")
        input.Disabled = True
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control53() As ListItem
        Dim item As New ListItem()
        item.Text = "-Select a hospital-"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(Me.__BuildControl__control53())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlDdlHospital() As DropDownList
        Dim dropDown As New DropDownList()
        Me.DdlHospital = dropDown
        dropDown.ApplyStyleSheetSkin(Me)
        dropDown.ID = "DdlHospital"
        DirectCast(dropDown, IAttributeAccessor).SetAttribute("class", "chooseCombo")
        DirectCast(dropDown, IAttributeAccessor).SetAttribute("Style", "width: 81%")
        Me.__BuildControl__control52(dropDown.Items)
        Return dropDown
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtfromDate() As HtmlInputText
        Dim input As New HtmlInputText()
        Me.txtfromDate = input
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 78%")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        input.ID = "txtfromDate"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY ")
        input.MaxLength = 20
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxttoDate() As HtmlInputText
        Dim input As New HtmlInputText()
        Me.txttoDate = input
        DirectCast(input, IAttributeAccessor).SetAttribute("type", "text")
        DirectCast(input, IAttributeAccessor).SetAttribute("readonly", "readonly")
        input.ID = "txttoDate"
        DirectCast(input, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY ")
        input.MaxLength = 20
        DirectCast(input, IAttributeAccessor).SetAttribute("style", "width: 78%")
        Return input
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkincludemedfav() As HtmlInputCheckBox
        Dim check As New HtmlInputCheckBox()
        Me.chkincludemedfav = check
        check.ID = "chkincludemedfav"
        DirectCast(check, IAttributeAccessor).SetAttribute("type", "checkbox")
        DirectCast(check, IAttributeAccessor).SetAttribute("style", "padding-top: 10px;")
        Return check
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        DirectCast(hidden, IAttributeAccessor).SetAttribute("autofocus", "autofocus")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnshowcount() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnshowcount = button
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(button, IAttributeAccessor).SetAttribute("title", "Click to view procedure count")
        button.Value = "Search Procedure"
        button.ID = "btnshowcount"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblmedifavcount() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblmedifavcount = label
        label.ID = "lblmedifavcount"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblmedifavprevcount() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblmedifavprevcount = label
        label.ID = "lblmedifavprevcount"
        DirectCast(label, IAttributeAccessor).SetAttribute("style", "display:none;")
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblopcount() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblopcount = label
        label.ID = "lblopcount"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblipcount() As HtmlGenericControl
        Dim label As New HtmlGenericControl("label")
        Me.lblipcount = label
        label.ID = "lblipcount"
        Return label
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsave() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnsave = button
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnsave"
        DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton btnStlPI")
        DirectCast(button, IAttributeAccessor).SetAttribute("title", "Add to favourites list")
        button.Value = "Add To Favourites"
        DirectCast(button, IAttributeAccessor).SetAttribute("style", "width: 16% !important; display: none;")
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivBillmapping() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        Me.divBillmapping = div
        div.TemplateControl = Me
        div.ID = "divBillmapping"
        DirectCast(div, IAttributeAccessor).SetAttribute("style", "display: none;border:1px solid lightgrey")
        DirectCast(div, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        parser.AddParsedSubObject(Me.__BuildControlupdateProgress2())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 476, True))
        parser.AddParsedSubObject(Me.__BuildControltxtfavdoctor())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(476, 431, True))
        parser.AddParsedSubObject(Me.__BuildControlDdlHospital())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(907, 344, True))
        parser.AddParsedSubObject(Me.__BuildControltxtfromDate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1251, 404, True))
        parser.AddParsedSubObject(Me.__BuildControltxttoDate())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1655, 365, True))
        parser.AddParsedSubObject(Me.__BuildControlchkincludemedfav())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2020, 257, True))
        parser.AddParsedSubObject(Me.__BuildControl__control54())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2277, 306, True))
        parser.AddParsedSubObject(Me.__BuildControlbtnshowcount())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2583, 487, True))
        parser.AddParsedSubObject(Me.__BuildControllblmedifavcount())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3070, 510, True))
        parser.AddParsedSubObject(Me.__BuildControllblmedifavprevcount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <span style=""color: #b91726;"">OP -</span>" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(Me.__BuildControllblopcount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <span style=""color: #b91726;margin-left:10px;"">IP -</span>" & vbCrLf & "                                    "))
        parser.AddParsedSubObject(Me.__BuildControllblipcount())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    " & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & vbCrLf & vbCrLf & "                        " & vbCrLf & "                        "))
        parser.AddParsedSubObject(Me.__BuildControlbtnsave())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                    "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnbillmapping() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnbillmapping = button
        button.TemplateControl = Me
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnbillmapping"
        DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(button, IAttributeAccessor).SetAttribute("title", "Click to copy favourites from bill")
        button.Value = "Copy Favourites From Bill"
        DirectCast(button, IAttributeAccessor).SetAttribute("style", "margin-top: 1px;")
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim button As New Button()
        Me.btSave = button
        button.TemplateControl = Me
        button.ApplyStyleSheetSkin(Me)
        button.ID = "btSave"
        button.CssClass = "NewButton"
        DirectCast(button, IAttributeAccessor).SetAttribute("Style", "box-sizing: border-box")
        button.UseSubmitBehavior = False
        button.ToolTip = "Click to save favourites"
        button.Text = "Save Favourites [Alt+S]"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnCancel() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnCancel = button
        button.TemplateControl = Me
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnCancel"
        DirectCast(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(button, IAttributeAccessor).SetAttribute("accesskey", "C")
        DirectCast(button, IAttributeAccessor).SetAttribute("title", "Click to clear")
        button.Value = "Clear [Alt+C]"
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnshowfavlst() As HtmlInputButton
        Dim button As New HtmlInputButton()
        Me.btnshowfavlst = button
        button.TemplateControl = Me
        DirectCast(button, IAttributeAccessor).SetAttribute("type", "button")
        button.ID = "btnshowfavlst"
        DirectCast(button, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return button
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlfdate() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.fdate = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "fdate"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltdate() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.tdate = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "tdate"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkbox() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        Me.chkbox = hidden
        hidden.TemplateControl = Me
        DirectCast(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        hidden.ID = "chkbox"
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3580, 589, True))
        parser.AddParsedSubObject(Me.__BuildControllblTitle())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4169, 1627, True))
        parser.AddParsedSubObject(Me.__BuildControllbldoc())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControltxtDoctor())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhidDoctor())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhidtype())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                     <td class="""" style=""width: 20%;"">" & vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControllblProGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControltxtProGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhdnProGroup())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""left"" style=""width: 24%"">" & vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControllblProcedure())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControltxtProcedure())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhidProcedureCode())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td style=""width:2%""></td>" & vbCrLf & vbCrLf & "                                    <td style=""width:6%"" rowspan=""2"" >" & vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlbtnSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlbtnViewFavourites())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhidFav())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5796, 440, True))
        parser.AddParsedSubObject(Me.__BuildControlradioFilter())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhdnRadioFilterVal())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                    <td colspan=""2"" >" & vbCrLf & vbCrLf & "                                          "))
        parser.AddParsedSubObject(Me.__BuildControlrbtnConsultType())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlchkShowSecDesc())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControlhdnShowSecDesc())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                            " & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlhidHeight())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <div id=""divMedicine"" style=""height: auto; overflow: auto; box-sizing: border-box; height: 80.5%; width: 100%; margin-top: 6px;"">" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlgrdProcedure())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlSpFavMsg())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <b>"))
        parser.AddParsedSubObject(Me.__BuildControlSpSaveFavMsg())
        parser.AddParsedSubObject(New LiteralControl("</b>" & vbCrLf & "                    <div id=""divOverlayFav"" class=""ui-widget-overlay ui-front"" style=""display: none;""></div>" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControldivBillmapping())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6236, 276, True))
        parser.AddParsedSubObject(Me.__BuildControlbtnbillmapping())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlbtSave())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
        parser.AddParsedSubObject(Me.__BuildControlbtnCancel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    <input type=""button"" id=""btnClose"" class=""NewButton"" accesskey=""O"" title=""Click to close""  value=""Close [Alt+O]"">" & vbCrLf & "                     "))
        parser.AddParsedSubObject(Me.__BuildControlbtnshowfavlst())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlfdate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControltdate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlchkbox())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnViewFavourites"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnSearch"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btSave"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnsave"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control60() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnCancel"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnbillmapping"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As UpdatePanelTriggerCollection)
        __ctrl.Add(Me.__BuildControl__control56())
        __ctrl.Add(Me.__BuildControl__control57())
        __ctrl.Add(Me.__BuildControl__control58())
        __ctrl.Add(Me.__BuildControl__control59())
        __ctrl.Add(Me.__BuildControl__control60())
        __ctrl.Add(Me.__BuildControl__control61())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager2() As UpdatePanel
        Dim panel As New UpdatePanel()
        Me.ScriptManager2 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        panel.ID = "ScriptManager2"
        panel.UpdateMode = UpdatePanelUpdateMode.Conditional
        Me.__BuildControl__control55(panel.Triggers)
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlDocMedFavForm() As HtmlForm
        Dim form As New HtmlForm()
        Me.DocMedFavForm = form
        form.ID = "DocMedFavForm"
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlupdateProgress1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlScriptManager2())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As emr_docinvestigationfav_aspx)
        Me.InitializeCulture()
        Dim form As HtmlForm = Me.__BuildControlDocMedFavForm()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(form)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 6512, 9983, True)
        __w.Write(Me.grdProcedure.ClientID)
        Me.WriteUTF8ResourceString(__w, 16495, 10941, True)
        __w.Write(DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        __w.Write("');" & vbCrLf & "            $(""#txttoDate"").val('")
        __w.Write(DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture))
        Me.WriteUTF8ResourceString(__w, 27436, 8024, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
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
        Return 1142303236
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
