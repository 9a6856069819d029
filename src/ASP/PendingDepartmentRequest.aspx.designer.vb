Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
Public Class pharmacy_pendingdepartmentrequest_aspx
    Inherits Global.Pharmacy_PendingDepartmentRequest
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Pharmacy/PendingDepartmentRequest.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(7) As String
            dependencies(0) = "~/Pharmacy/PendingDepartmentRequest.aspx"
            dependencies(1) = "~/Pharmacy/PharmacyHome.master"
            dependencies(2) = "~/Pharmacy/PharmacyHome.master.vb"
            dependencies(3) = "~/UIComponents/Alerts.ascx"
            dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
            dependencies(5) = "~/UIComponents/ToolBar.ascx"
            dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
            dependencies(7) = "~/Pharmacy/PendingDepartmentRequest.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent1(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1006, True))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As New UpdateProgress()
        divLoadMessage = ctrl
        ctrl.TemplateControl = Me
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlSpan3() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Span3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Span3"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "TextLabel")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; font-weight: bold;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("From"))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtFDate() As TextBox
        Dim ctrl As New TextBox()
        txtFDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtFDate"
        ctrl.Text = ""
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 70px")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlSpan4() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Span4 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Span4"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "TextLabel")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 6%; cursor: default; font-weight: bold;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("To"))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtTDate() As TextBox
        Dim ctrl As New TextBox()
        txtTDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtTDate"
        ctrl.Text = ""
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 70px")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnSearch() As HtmlButton
        Dim ctrl As New HtmlButton()
        btnSearch = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
        ctrl.ID = "btnSearch"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px; width: 100px; white-space: initial; margin-left: 5px;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("accesskey", "R")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Search [Alt+R]" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlbtnClear() As HtmlButton
        Dim ctrl As New HtmlButton()
        btnClear = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnClear"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px; width: 100px; white-space: initial;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        Clear [Alt+C]" & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim fromLabel As HtmlGenericControl
        Dim fromDate As TextBox
        Dim toLabel As HtmlGenericControl
        Dim toDate As TextBox
        Dim searchButton, clearButton As HtmlButton
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <table style=""width:100%;"" class=""AdjustTable"" align=""center"" >" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td style=""width:5%;"">" & vbCrLf & "                                    "))
        fromLabel = __BuildControlSpan3()
        parser.AddParsedSubObject(fromLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width:10%;"">" & vbCrLf & "                                    "))
        fromDate = __BuildControltxtFDate()
        parser.AddParsedSubObject(fromDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width:2%;"">" & vbCrLf & "                                    "))
        toLabel = __BuildControlSpan4()
        parser.AddParsedSubObject(toLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td style=""width:10%;"">" & vbCrLf & "                                    "))
        toDate = __BuildControltxtTDate()
        parser.AddParsedSubObject(toDate)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>                              " & vbCrLf & "                               " & vbCrLf & "                                " & vbCrLf & "                                " & vbCrLf & "                                <td>" & vbCrLf & "                                "))
        searchButton = __BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        clearButton = __BuildControlbtnClear()
        parser.AddParsedSubObject(clearButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & vbCrLf & "                        </table>" & vbCrLf & "                    "))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        UpdatePanel1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
        ctrl.ID = "UpdatePanel1"
        If TypeOf CObj(ctrl) Is IAttributeAccessor Then DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px; width: 100%; box-sizing: border-box;")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control5(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control6(ByVal __ctrl As PagerSettings)
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control10() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBind__control10
        Return ctrl
    End Function

    Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(Container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control11() As HiddenField
        Dim ctrl As New HiddenField()
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnSrcSlno"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control11
        Return ctrl
    End Function

    Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As HiddenField = DirectCast(sender, HiddenField)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.Value = Convert.ToString(Me.Eval("SRC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim indexLiteral As DataBoundLiteralControl = __BuildControl__control10()
        Dim slnoField As HiddenField
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(indexLiteral)
        slnoField = __BuildControl__control11()
        parser.AddParsedSubObject(slnoField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(5.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(5.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9), Nothing)
        field.HeaderText = "Sl#"
        __BuildControl__control12(field.HeaderStyle)
        __BuildControl__control13(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control14() As BoundField
        Dim field As New BoundField()
        field.DataField = "SRD_PRIORITY"
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control17() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        ctrl.CssClass = "spnPatientName MaxWidthSpan"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control17
        Return ctrl
    End Function

    Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Label = DirectCast(sender, Label)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(Me.Eval("SR_NO"), System.Globalization.CultureInfo.CurrentCulture)
        target.ToolTip = Convert.ToString(Me.Eval("SR_NO"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control16(ByVal __ctrl As Control)
        Dim label As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        label = __BuildControl__control17()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(8.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(8.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control15() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16), Nothing)
        field.HeaderText = "Req #"
        __BuildControl__control18(field.HeaderStyle)
        __BuildControl__control19(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control22() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.CssClass = "spnPatientName MaxWidthSpan"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "max-width: 123px !important;padding-right: 10px;")
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
        Return ctrl
    End Function

    Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Label = DirectCast(sender, Label)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(Me.Eval("SRD_DATE"), System.Globalization.CultureInfo.CurrentCulture)
        target.ToolTip = Convert.ToString(Me.Eval("SRD_DATE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control21(ByVal __ctrl As Control)
        Dim label As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        label = __BuildControl__control22()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(12.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(12.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control20() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control21), Nothing)
        field.HeaderText = "Date"
        __BuildControl__control23(field.HeaderStyle)
        __BuildControl__control24(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control27() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label7"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
        Return ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Label = DirectCast(sender, Label)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(Me.Eval("OUC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        target.ToolTip = Convert.ToString(Me.Eval("OUC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control26(ByVal __ctrl As Control)
        Dim label As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        label = __BuildControl__control27()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(20.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(20.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control25() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control26), Nothing)
        field.HeaderText = "Outlet"
        __BuildControl__control28(field.HeaderStyle)
        __BuildControl__control29(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control32() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblReqby"
        ctrl.CssClass = "spnPatientName MaxWidthSpan"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control32
        Return ctrl
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Label = DirectCast(sender, Label)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(Me.Eval("SRC_REQUEST"), System.Globalization.CultureInfo.CurrentCulture)
        target.ToolTip = Convert.ToString(Me.Eval("SRC_REQUEST"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control31(ByVal __ctrl As Control)
        Dim label As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        label = __BuildControl__control32()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(20.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(20.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control30() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control31), Nothing)
        field.HeaderText = "Requested By"
        __BuildControl__control33(field.HeaderStyle)
        __BuildControl__control34(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control37() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblPriority"
        AddHandler ctrl.DataBinding, AddressOf __DataBinding__control37
        Return ctrl
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
        Dim Container As IDataItemContainer
        Dim target As Label = DirectCast(sender, Label)
        Container = DirectCast(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(Me.Eval("SRD_PRIORITY"), System.Globalization.CultureInfo.CurrentCulture)
        target.ToolTip = Convert.ToString(Me.Eval("SRD_PRIORITY"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control36(ByVal __ctrl As Control)
        Dim label As Label
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        label = __BuildControl__control37()
        parser.AddParsedSubObject(label)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control38(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control35() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control36), Nothing)
        field.HeaderText = "Priority"
        __BuildControl__control38(field.HeaderStyle)
        __BuildControl__control39(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
        Dim slField As TemplateField = __BuildControl__control8()
        __ctrl.Add(slField)
        Dim priorityBound As BoundField = __BuildControl__control14()
        __ctrl.Add(priorityBound)
        Dim reqField As TemplateField = __BuildControl__control15()
        __ctrl.Add(reqField)
        Dim dateField As TemplateField = __BuildControl__control20()
        __ctrl.Add(dateField)
        Dim outletField As TemplateField = __BuildControl__control25()
        __ctrl.Add(outletField)
        Dim requestedByField As TemplateField = __BuildControl__control30()
        __ctrl.Add(requestedByField)
        Dim priorityField As TemplateField = __BuildControl__control35()
        __ctrl.Add(priorityField)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(36, 97, 191)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control41(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(80, 124, 209)
        __ctrl.Font.Bold = True
        __ctrl.ForeColor = System.Drawing.Color.White
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control42(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(80, 124, 209)
        __ctrl.Font.Bold = True
        __ctrl.ForeColor = System.Drawing.Color.White
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(36, 97, 191)
        __ctrl.ForeColor = System.Drawing.Color.White
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control44(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(209, 221, 241)
        __ctrl.Font.Bold = True
        __ctrl.ForeColor = System.Drawing.Color.FromArgb(51, 51, 51)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control45(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(245, 247, 251)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control46(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(109, 149, 225)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control47(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(233, 235, 239)
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control48(ByVal __ctrl As TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(72, 112, 190)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlgrdpharmacy() As GridView
        Dim ctrl As New GridView()
        grdpharmacy = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdpharmacy"
        ctrl.CssClass = "CommonTable"
        ctrl.AllowPaging = False
        ctrl.PageSize = 11
        ctrl.AllowSorting = True
        ctrl.CellPadding = 4
        ctrl.AutoGenerateColumns = False
        ctrl.ForeColor = System.Drawing.Color.FromArgb(51, 51, 51)
        ctrl.GridLines = GridLines.None
        ctrl.ShowHeaderWhenEmpty = True
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControl__control5(ctrl.PagerStyle)
        __BuildControl__control43(ctrl.PagerStyle)
        __BuildControl__control6(ctrl.PagerSettings)
        __BuildControl__control7(ctrl.Columns)
        __BuildControl__control40(ctrl.EditRowStyle)
        __BuildControl__control41(ctrl.FooterStyle)
        __BuildControl__control42(ctrl.HeaderStyle)
        __BuildControl__control44(ctrl.SelectedRowStyle)
        __BuildControl__control45(ctrl.SortedAscendingCellStyle)
        __BuildControl__control46(ctrl.SortedAscendingHeaderStyle)
        __BuildControl__control47(ctrl.SortedDescendingCellStyle)
        __BuildControl__control48(ctrl.SortedDescendingHeaderStyle)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidHeight = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidHeight"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlDivRightSummary() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        DivRightSummary = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivRightSummary"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "height: 531px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim grid As GridView
        Dim heightField As HtmlInputHidden
        Dim rightSummary As HtmlGenericControl
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div id=""DivOutPatListPending"" style=""box-sizing: border-box;overflow:hidden;height: 100%; padding: 0px;"">" & vbCrLf & "                    "))
        grid = __BuildControlgrdpharmacy()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    <input type=""hidden"" id=""hdnAccntCode"" value="""" />" & vbCrLf & "                    "))
        heightField = __BuildControlhidHeight()
        parser.AddParsedSubObject(heightField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & vbCrLf & "                "))
        rightSummary = __BuildControlDivRightSummary()
        parser.AddParsedSubObject(rightSummary)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControl__control50() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnSearch"
        Return trigger
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControl__control51() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnClear"
        Return trigger
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControl__control49(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim searchTrigger As AsyncPostBackTrigger = __BuildControl__control50()
        __ctrl.Add(searchTrigger)
        Dim clearTrigger As AsyncPostBackTrigger = __BuildControl__control51()
        __ctrl.Add(clearTrigger)
    End Sub

    <DebuggerNonUserCode>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        UpdatePanel2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4))
        ctrl.ID = "UpdatePanel2"
        If TypeOf CObj(ctrl) Is IAttributeAccessor Then DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "box-sizing: border-box; padding: 0px; height: 77%; margin-top: 0px; margin: 4px;")
        __BuildControl__control49(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlname() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h1")
        name = ctrl
        ctrl.TemplateControl = Me
        ctrl.ClientIDMode = ClientIDMode.[Static]
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "AppStatus")
        ctrl.ID = "name"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlptno() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h1")
        ptno = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("nowrap", "")
        ctrl.ClientIDMode = ClientIDMode.[Static]
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "SmallValues")
        ctrl.ID = "ptno"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControldname() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h1")
        dname = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "SmallValues")
        ctrl.ClientIDMode = ClientIDMode.[Static]
        ctrl.ID = "dname"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlRfrom() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h1")
        Rfrom = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "SmallValues")
        ctrl.ClientIDMode = ClientIDMode.[Static]
        ctrl.ID = "Rfrom"
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControltxtCancelRemarks() As HtmlTextArea
        Dim ctrl As New HtmlTextArea()
        txtCancelRemarks = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "txtCancelRemarks"
        ctrl.ClientIDMode = ClientIDMode.[Static]
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "AppSearchText Mandatory")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("placeholder", "")
        ctrl.Rows = 7
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("maxlength", "100")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 290px; margin-bottom: 3px; resize: none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhdbillno() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdbillno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdbillno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhidoutCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidoutCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidoutCode"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Function __BuildControlhdnCancelRights() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnCancelRights = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCancelRights"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode>
    Private Sub __BuildControlContent2(ByVal __ctrl As Control)
        Dim loadMessage As UpdateProgress
        Dim outCode, cancelRights As HtmlInputHidden
        Dim filterPanel, gridPanel As UpdatePanel
        Dim nameHeader, patientNo, doctorName, outletFrom As HtmlGenericControl
        Dim cancelRemarks As HtmlTextArea
        Dim billNo As HtmlInputHidden
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & " "))
        loadMessage = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(loadMessage)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1006, 172, True))
        filterPanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(filterPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "        "))
        gridPanel = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(gridPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    <div id=""divMessage"" class=""divLoadStatus"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & vbCrLf & vbCrLf & "    <div id=""DivCancel"" style=""height: auto; display: none;"">" & vbCrLf & "        "))
        nameHeader = __BuildControlname()
        parser.AddParsedSubObject(nameHeader)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <table>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    <h1 nowrap class=""Label"">Patient ID</h1>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        patientNo = __BuildControlptno()
        parser.AddParsedSubObject(patientNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    <h1 nowrap class=""Label"">Doctor Name</h1>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        doctorName = __BuildControldname()
        parser.AddParsedSubObject(doctorName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "            <tr>" & vbCrLf & "                <td>" & vbCrLf & "                    <h1 nowrap class=""Label"">Outlet</h1>" & vbCrLf & "                </td>" & vbCrLf & "                <td>" & vbCrLf & "                    "))
        outletFrom = __BuildControlRfrom()
        parser.AddParsedSubObject(outletFrom)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </td>" & vbCrLf & "            </tr>" & vbCrLf & "        </table>" & vbCrLf & vbCrLf & "        <h1 nowrap class=""Label"" style=""padding-left: 3px;"">Reason of Cancellation</h1>" & vbCrLf & "        "))
        cancelRemarks = __BuildControltxtCancelRemarks()
        parser.AddParsedSubObject(cancelRemarks)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
        billNo = __BuildControlhdbillno()
        parser.AddParsedSubObject(billNo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "    "))
        outCode = __BuildControlhidoutCode()
        parser.AddParsedSubObject(outCode)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        cancelRights = __BuildControlhdnCancelRights()
        parser.AddParsedSubObject(cancelRights)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1178, 2, True))
    End Sub

    <DebuggerNonUserCode>
    Private Sub __BuildControlTree(ByVal __ctrl As pharmacy_pendingdepartmentrequest_aspx)
        __ctrl.Title = ""
        __ctrl.MasterPageFile = "~/Pharmacy/PharmacyHome.master"
        InitializeCulture()
        AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
        AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
    End Sub

    <DebuggerNonUserCode>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -929907577
    End Function

    <DebuggerNonUserCode>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
