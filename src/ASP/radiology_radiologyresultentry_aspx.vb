' Builds the control tree of a radiology result-entry worklist page that runs under the
' RadiologyMaster master page: a From/To date bar with a Show button, search filters, a repeater
' of request rows, summary counters and a hidden summary iframe, all inside one UpdatePanel. The
' constructor reads the page's string resource and dependency list once into shared fields, and
' every instance hands them to the framework in FrameworkInitialize before the tree is built. The
' master page instantiates the two content templates: "head" is written by a render delegate,
' while "ContentPlaceHolder1" holds an UpdateProgress followed by the UpdHome panel. Each repeater
' row is assembled from literal and hidden-field pieces whose DataBinding handlers read named
' columns from the row's DataItem. Large static stretches of HTML come from consecutive slices of
' the string resource, consumed strictly in order.
Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <CompilerGlobalScope()>
    Public Class radiology_radiologyresultentry_aspx
        Inherits Global.Radiology_ResultEntry

        ''' <summary>
        ''' Shared across all instances of the page, so the guarded block in the constructor runs
        ''' for the first instance that finds it False and is skipped by later ones.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Holds the page's string resource once it has been read; FrameworkInitialize points every
        ''' instance at it before any resource-based literal is created or written.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Holds the wrapped list of the eight files the page depends on; it is filled once and
        ''' re-added to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' This is an instance property, so it is set on every construction, outside the
            ' one-time block.
            Me.AppRelativeVirtualPath = "~/Radiology/RadiologyResultEntry.aspx"
            ' Only the first construction does the resource read and dependency setup; later
            ' instances reuse the shared fields.
            If Not __initialized Then
                ' The resource must be loaded before any instance reaches FrameworkInitialize,
                ' which passes it to SetStringResourcePointer; the slice offsets used by the
                ' render and build methods index into this resource.
                __stringResource = Me.ReadStringResource()
                ' Dim dependencies(7) declares upper bound 7, giving eight slots numbered 0 to 7,
                ' exactly one per path assigned below.
                Dim dependencies(7) As String
                dependencies(0) = "~/Radiology/RadiologyResultEntry.aspx"
                dependencies(1) = "~/Radiology/RadiologyMaster.master"
                dependencies(2) = "~/Radiology/RadiologyMaster.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/Radiology/RadiologyResultEntry.aspx.vb"
                ' The wrapped form is what AddWrappedFileDependencies expects, so the list is
                ' converted once and stored rather than rebuilt per request.
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' The flag is set only after both shared fields are filled, so if
                ' ReadStringResource or the wrapping throws, the next construction tries the whole
                ' block again.
                __initialized = True
            End If
            ' ScriptTimeout is measured in seconds, so 30000000 is roughly 347 days; it runs on
            ' every construction, not only the first.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means handlers named like Page_Load are not hooked up by naming
        ''' convention, so any page event handler must be attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderContent1))
        End Sub

        ''' <summary>
        ''' Writes the head content as three parts: resource bytes 0 to 7593, then the Show button's
        ''' client ID, then 36038 bytes starting at offset 7594. The second slice ends at 43632, the
        ''' exact offset where the repeater header slice begins.
        ''' </summary>
        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 0, 7594, True)
            ' ClientID is read at render time because the master page's naming containers prefix
            ' the "btnshow" ID, so script in the head needs the final value; btnshow must already
            ' have been built by the ContentPlaceHolder1 template, which happens before rendering.
            __w.Write(btnshow.ClientID)
            Me.WriteUTF8ResourceString(__w, 7594, 36038, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div style=""width: 18%; top: 10%; left: 34%;"" class=""divNormalMessage"">" & vbCrLf & "                Processing.. Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgress1() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            UpdateProgress1 = ctrl
            ctrl.TemplateControl = Me
            ' The template is wrapped in a CompiledTemplateBuilder, so __BuildControl__control2
            ' runs each time the template is instantiated rather than here.
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control2))
            ctrl.ID = "UpdateProgress1"
            ctrl.AssociatedUpdatePanelID = "UpdHome"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnLoadHome() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            BtnLoadHome = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "BtnLoadHome"
            ctrl.Value = "Sam"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtFdate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtFdate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtFdate"
            ctrl.Name = "txtFDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;" & vbCrLf & "                    margin-left: 5px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTdate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtTdate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtTdate"
            ctrl.Name = "txtTDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;" & vbCrLf & "                    margin-left: 5px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnshow() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            btnshow = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btnshow"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Value = "Show"
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivResultEntry() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            DivResultEntry = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivResultEntry"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: absolute; top: 65px; left: 22%; width: 39%;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span id="""" class=""UserName"" style=""cursor: default; margin-left: 10px; font-size: 12px;" & vbCrLf & "                    padding-right: 30px; font-weight: bold; color: black;"">From</span>" & vbCrLf & "                "))
            ' Each child is created and added in the same sequence the HTML appears, so the order
            ' of these calls is the order of the rendered fields.
            Dim fromDate As HtmlInputText = __BuildControltxtFdate()
            parser.AddParsedSubObject(fromDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <span id="""" class=""UserName"" style=""cursor: default; margin-left: 10px; font-size: 12px;" & vbCrLf & "                    padding-right: 30px; font-weight: bold; color: black;"">To</span>" & vbCrLf & "                "))
            Dim toDate As HtmlInputText = __BuildControltxtTdate()
            parser.AddParsedSubObject(toDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim showButton As HtmlInputButton = __BuildControlbtnshow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidLabBackDays() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hidLabBackDays = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidLabBackDays"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim item As New ListItem()
            item.Value = "BW"
            item.Text = "Bill# Wise [Alt+1]"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As ListItem
            Dim item As New ListItem()
            item.Value = "PW"
            item.Text = "Patient ID Wise [Alt+2]"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim item As New ListItem()
            item.Value = "WW"
            item.Text = "Work Order [Alt+3]"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbWiseSelection() As HtmlSelect
            Dim ctrl As New HtmlSelect()
            cmbWiseSelection = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "cmbWiseSelection"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 12%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "4")
            ' Each option is built by its own method and added through IParserAccessor, which is
            ' how the select gets its child items.
            Dim billItem As ListItem = __BuildControl__control4()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(billItem)
            Dim patientItem As ListItem = __BuildControl__control5()
            parser.AddParsedSubObject(patientItem)
            Dim workOrderItem As ListItem = __BuildControl__control6()
            parser.AddParsedSubObject(workOrderItem)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtID() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtID = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtID"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("onblur", "GetBIllNumber(this);")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 14%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Bill #")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            item.Text = "--Type--"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As ListItem
            Dim item As New ListItem()
            item.Value = "C"
            item.Text = "Cash"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As ListItem
            Dim item As New ListItem()
            item.Value = "M"
            item.Text = "Complimentary"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As ListItem
            Dim item As New ListItem()
            item.Value = "R"
            item.Text = "Credit"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As ListItem
            Dim item As New ListItem()
            item.Value = "I"
            item.Text = "Inpatient"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As ListItem
            Dim item As New ListItem()
            item.Value = "O"
            item.Text = "OP-Credit"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbType() As HtmlSelect
            Dim ctrl As New HtmlSelect()
            cmbType = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "cmbType"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 15%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "7")
            Dim noTypeItem As ListItem = __BuildControl__control7()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(noTypeItem)
            Dim cashItem As ListItem = __BuildControl__control8()
            parser.AddParsedSubObject(cashItem)
            Dim complimentaryItem As ListItem = __BuildControl__control9()
            parser.AddParsedSubObject(complimentaryItem)
            Dim creditItem As ListItem = __BuildControl__control10()
            parser.AddParsedSubObject(creditItem)
            Dim inpatientItem As ListItem = __BuildControl__control11()
            parser.AddParsedSubObject(inpatientItem)
            Dim opCreditItem As ListItem = __BuildControl__control12()
            parser.AddParsedSubObject(opCreditItem)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As ListItem
            Dim item As New ListItem()
            item.Value = "AL"
            item.Text = "--ALL--"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Value = "OP"
            item.Text = "OP"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Value = "IP"
            item.Text = "IP"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlcmbOPIP() As HtmlSelect
            Dim ctrl As New HtmlSelect()
            cmbOPIP = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "cmbOPIP"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "8")
            Dim allItem As ListItem = __BuildControl__control13()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(allItem)
            Dim opItem As ListItem = __BuildControl__control14()
            parser.AddParsedSubObject(opItem)
            Dim ipItem As ListItem = __BuildControl__control15()
            parser.AddParsedSubObject(ipItem)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDoctor() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtDoctor = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDoctor"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "AdvContent Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Radiologist")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: -1px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlCmbCategory() As DropDownList
            Dim ctrl As New DropDownList()
            CmbCategory = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "CmbCategory"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSearch() As Image
            Dim ctrl As New Image()
            btnSearch = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "top: 8px;")
            ' The "~/" prefix is resolved against the application root when the image renders, so
            ' the path holds wherever the app is mounted.
            ctrl.ImageUrl = "~/img/search.png"
            ctrl.ID = "btnSearch"
            ' TabIndex 11 follows the static advanced-search image, which has tabindex 10, and
            ' AccessKey "R" matches the "Alt+R" in the tooltip.
            ctrl.TabIndex = 11
            ctrl.AccessKey = "R"
            ctrl.ToolTip = "Search [Alt+R]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivNurseStationSel() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divNurseStationSel = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divNurseStationSel"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow  divNurseStationSel")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "left: 9px; display: none;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnNSCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnNSCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnNSCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtPatName() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtPatName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtPatName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "AdvContent Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 0px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Pat Name")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTestName() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            txtTestName = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtTestName"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "AdvContent Search")
            CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Test Name")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(43632, 2210, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""text-align: left"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control18
            Return literal
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            ' BindingContainer is the RepeaterItem that owns this literal, so the cast holds only
            ' while the literal sits inside the item template.
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' ItemIndex counts from zero, so the first row shows 1, the second 2, and so on.
            literal.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidSlno"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control19
            Return ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Gets the same one-based number as the visible row cell, so row index 4 stores "5".
            hidden.Value = Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control20
            Return literal
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' PT_NO is HTML-encoded before it goes into the cell text; a DBNull column becomes an
            ' empty string through Convert.ToString.
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidPtno"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' The raw PT_NO value goes to the field's Value property, without the HtmlEncode call
            ' used for the cell text.
            hidden.Value = Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hidBillSerial"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
            Return ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Stores the row's bmc_slno value in the hidBillSerial hidden field.
            hidden.Value = Convert.ToString(container.DataItem("bmc_slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            ctrl.ID = "hdnBmcCount"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            ' Stores bmc_cnt in hdnBmcCount; the same value also goes into the Report button's
            ' data-bmccnt attribute.
            hidden.Value = Convert.ToString(container.DataItem("bmc_cnt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(10, 9)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""tdLimit75"" style=""text-align: left"" title='")
            literal.SetStaticString(1, "'>" & vbCrLf & "                                        ")
            literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""OrdrActnce"">" & vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""tdLimit75"" style=""text-align: left;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""tdLimit100"" style=""text-align: left;"" title='")
            literal.SetStaticString(6, "'>" & vbCrLf & "                                        ")
            literal.SetStaticString(7, vbCrLf & "                                        <div style='")
            literal.SetStaticString(8, "'>" & vbCrLf & "                                            - &nbsp;")
            literal.SetStaticString(9, "</div>" & vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control24
            Return literal
        End Function

        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' PTC_NAME is bound twice, once into the cell's title attribute and once as its text,
            ' so the full name is present in both places.
            literal.SetDataBoundString(0, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PTC_NAME"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PTC_NAME"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(2, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bdc_radorderno"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(3, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bm_no"), CultureInfo.CurrentCulture)))
            ' CDate requires a real date, so a DBNull bmd_date cannot be converted here. The
            ' invariant culture with "dd/MM/yyyy" gives a fixed layout no matter the server
            ' culture: day 5 of month 3 renders as "05/03/" followed by the four-digit year.
            literal.SetDataBoundString(4, Convert.ToString(CDate(container.DataItem("bmd_date")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("pdc_desc"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(6, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("pdc_desc"), CultureInfo.CurrentCulture)))
            ' A DBNull PRODESC hides the sub-line div entirely; any other value shows it as a
            ' block at 91% font size.
            literal.SetDataBoundString(7, Convert.ToString(If(IsDBNull(container.DataItem("PRODESC")), "display:none;", "display:block;font-size: 91%;"), CultureInfo.CurrentCulture))
            ' The PRODESC text passes through TrimData before encoding, while the data- attributes
            ' and the hidden field later in the row use the untrimmed column.
            literal.SetDataBoundString(8, HttpUtility.HtmlEncode(Convert.ToString(Me.TrimData(container.DataItem("PRODESC")), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnProDesc"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
            Return ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("PRODESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTechInstns"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
            Return ctrl
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("TECHINSTNS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(36, 35)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                  <td style=""text-align: left;"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            literal.SetStaticString(2, vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                        ")
            literal.SetStaticString(4, vbCrLf & "                                        ")
            literal.SetStaticString(5, vbCrLf & "                                        <img src='../img/TreatmentSum.png' id=""btnTrSummary"" alt=""Treatment Summary"" class='NewButton PToolClick'" & vbCrLf & "                                            title='Treatment Summary' data-ptno='")
            literal.SetStaticString(6, "' style=""margin-top: 2px;" & vbCrLf & "                                            margin-left: 5px; display: inline; padding: 4px !important"" />" & vbCrLf & "                                        ")
            literal.SetStaticString(7, vbCrLf & "                                        ")
            literal.SetStaticString(8, vbCrLf & "                                        ")
            literal.SetStaticString(9, vbCrLf & "                                        ")
            literal.SetStaticString(10, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"">" & vbCrLf & "                                        <input type=""button"" data-pdcode='")
            literal.SetStaticString(11, "' data-bmno='")
            literal.SetStaticString(12, "'" & vbCrLf & "                                            data-bmcslno='")
            literal.SetStaticString(13, "' data-ptno='")
            literal.SetStaticString(14, "'" & vbCrLf & "                                            data-orderno='")
            literal.SetStaticString(15, "' data-scanno='")
            literal.SetStaticString(16, "'" & vbCrLf & "                                            data-bmccnt='")
            literal.SetStaticString(17, "' data-prodesc='")
            ' The static text puts a space after the PRODESC value, before the closing quote, so
            ' data-prodesc always ends in a space; static 29 does the same for the div.
            literal.SetStaticString(18, " '" & vbCrLf & "                                            data-clinicinfo='")
            literal.SetStaticString(19, "' data-techinstns='")
            literal.SetStaticString(20, "'" & vbCrLf & "                                            value=""Report"" class=""NewButton btnResult"" ")
            literal.SetStaticString(21, vbCrLf & "                                            id=""btnResult"" />" & vbCrLf & "                                        <div data-pdcode='")
            literal.SetStaticString(22, "' data-bmno='")
            literal.SetStaticString(23, "'" & vbCrLf & "                                            data-bmcslno='")
            literal.SetStaticString(24, "' data-ptno='")
            literal.SetStaticString(25, "'" & vbCrLf & "                                            data-orderno='")
            literal.SetStaticString(26, "' data-scanno='")
            literal.SetStaticString(27, "'" & vbCrLf & "                                            data-bmccnt='")
            literal.SetStaticString(28, "' data-prodesc='")
            literal.SetStaticString(29, " '" & vbCrLf & "                                            data-clinicinfo='")
            literal.SetStaticString(30, "' data-techinstns='")
            ' The in-progress div's title is built as this prefix followed by the BlockUser value
            ' in bound slot 31.
            literal.SetStaticString(31, "'" & vbCrLf & "                                            class=""NewButton btnResult"" title='Report is in progress by ")
            literal.SetStaticString(32, "'" & vbCrLf & "                                            ")
            literal.SetStaticString(33, ">" & vbCrLf & "                                            <img src=""Img/OpenResult.png"" />" & vbCrLf & "                                            ")
            literal.SetStaticString(34, vbCrLf & "                                        </div>" & vbCrLf & "                                        ")
            literal.SetStaticString(35, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control27
            Return literal
        End Function

        Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As EventArgs)
            ' The "=" comparisons below are late bound on Object; VB defines no "=" between DBNull
            ' and String, so each compared column needs a non-null value for binding to succeed.
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' TSC_URGENT "Y" adds an HP badge; any other value adds nothing.
            literal.SetDataBoundString(0, Convert.ToString(If(container.DataItem("TSC_URGENT") = "Y", "<div class='Legend  Priority HPSUM Type' title='High Priority Requests'><b>HP</b></div>", ""), CultureInfo.CurrentCulture))
            ' A nested If picks the badge: PTC_PTTYPE "VV" gives the VVIP image, "VI" the VIP
            ' image, and anything else none.
            literal.SetDataBoundString(1, Convert.ToString(If(container.DataItem("PTC_PTTYPE") = "VV", "<img src='../Img/vvip.png' style='float:right;margin-top: 5px;' alt='VVIP' title='VVIP' /> ", If(container.DataItem("PTC_PTTYPE") = "VI", "<img src='../Img/vip.png' style='float:right;margin-top: 5px;' alt='VIP' title='VIP' />", "")), CultureInfo.CurrentCulture))
            ' Only "OP" gives the OP badge; any other value, including "IP", gives the IP badge,
            ' so each row shows exactly one of the two.
            literal.SetDataBoundString(2, Convert.ToString(If(container.DataItem("bmc_ipopind") = "OP", "<div id='DivOP' class='OP Legend ' style='cursor: default;'>OP</div>", "<div id='DivIP' style='cursor: default;' class='IP Legend '>IP</div>"), CultureInfo.CurrentCulture))
            ' SRC_PRILIMINARY "Y" emits a PV badge, but its inline style includes display:none, so
            ' it stays hidden unless client code changes it.
            literal.SetDataBoundString(3, Convert.ToString(If(container.DataItem("SRC_PRILIMINARY") = "Y", "<div id='DivPV' class='OP Legend ' style='background:#F5CD32; float:right; margin-right:5px;display:none;'>PV</div>", ""), CultureInfo.CurrentCulture))
            ' The test is inverted: only "N" suppresses the emergency icon, so any other BMC_ER
            ' value shows it.
            literal.SetDataBoundString(4, Convert.ToString(If(container.DataItem("BMC_ER") = "N", "", "<img src='../Img/Emergency.png' title='Mark as Emergency' style='float: left;' >"), CultureInfo.CurrentCulture))
            ' PT_NO is placed in the treatment-summary image's data-ptno, so the image identifies
            ' its own patient.
            literal.SetDataBoundString(5, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(6, Convert.ToString(If(container.DataItem("insured") = "Y", "<img src='../Img/umbrella.png' id='imgInsured' alt='Treatment Summary' style='cursor: default;' class='PToolClick' title='Insured' />", ""), CultureInfo.CurrentCulture))
            ' The partial-refund icon appears when the refund is non-zero and differs from the net
            ' amount. With net 500 and refund 200 it shows; with refund 500 (the full amount) or 0
            ' it does not.
            literal.SetDataBoundString(7, Convert.ToString(If(container.DataItem("BDN_REFUNDAMT") <> 0 AndAlso container.DataItem("BMN_NETAMT") <> container.DataItem("BDN_REFUNDAMT"), "<img src='../LabResult/img/PartialRefund.png' id='imgRefund' alt='Partial Refund' style='cursor: default;' class='PToolClick' title='Partial Refund' />", ""), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(8, Convert.ToString(If(container.DataItem("BMC_MLC") = "Y", "<img src='../Img/MLC.png' style='float:right;margin-top: 5px;' alt='MLC' title='MLC' /> ", ""), CultureInfo.CurrentCulture))
            ' bmc_donor "Y" adds the donor indicator image; any other value adds nothing.
            literal.SetDataBoundString(9, Convert.ToString(If(container.DataItem("bmc_donor") = "Y", "<img style='float: unset; background-color: rgba(4, 0, 25, 0.57); border-radius: 13px;height: 20px; width: 20px;' src='../LabResult/Img/DonorIndication.png' title='Donor indication' />", ""), CultureInfo.CurrentCulture))
            ' Slots 10 to 19 put pd_code, bm_no, bmc_slno, PT_NO, order number, scan_no, bmc_cnt,
            ' PRODESC, Remarks and TECHINSTNS into the Report button's data- attributes, each
            ' HTML-encoded because it sits inside a single-quoted attribute.
            literal.SetDataBoundString(10, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("pd_code"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(11, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bm_no"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(12, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bmc_slno"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(13, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(14, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bdc_radorderno"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(15, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("scan_no"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(16, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bmc_cnt"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(17, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PRODESC"), CultureInfo.CurrentCulture)))
            ' The Remarks column is what fills data-clinicinfo.
            literal.SetDataBoundString(18, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("Remarks"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(19, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("TECHINSTNS"), CultureInfo.CurrentCulture)))
            ' A non-null BlockUser hides the Report button; slot 32 shows the in-progress div
            ' under the same condition, so for any row exactly one of the two is visible.
            literal.SetDataBoundString(20, Convert.ToString(If(Not IsDBNull(container.DataItem("BlockUser")), "style='display:none;'", "style='display:inline;'"), CultureInfo.CurrentCulture))
            ' Slots 21 to 30 repeat the same ten values in the same order on the in-progress div,
            ' so client code reads the same data- set from whichever element is visible.
            literal.SetDataBoundString(21, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("pd_code"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(22, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bm_no"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(23, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bmc_slno"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(24, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PT_NO"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(25, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bdc_radorderno"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(26, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("scan_no"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(27, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("bmc_cnt"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(28, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("PRODESC"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(29, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("Remarks"), CultureInfo.CurrentCulture)))
            literal.SetDataBoundString(30, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("TECHINSTNS"), CultureInfo.CurrentCulture)))
            ' IsDBNull guards the value before conversion, so a free row puts an empty name in the
            ' title instead of failing.
            literal.SetDataBoundString(31, HttpUtility.HtmlEncode(Convert.ToString(If(IsDBNull(container.DataItem("BlockUser")), "", container.DataItem("BlockUser")), CultureInfo.CurrentCulture)))
            ' The mirror of slot 20: BlockUser present shows the div inline in small text, absent
            ' hides it.
            literal.SetDataBoundString(32, Convert.ToString(If(Not IsDBNull(container.DataItem("BlockUser")), "style='display:inline;font-size: 10px;font-weight: 500;'", "style='display:none;'"), CultureInfo.CurrentCulture))
            ' The same BlockUser name appears again as the div's visible text, after the
            ' OpenResult image.
            literal.SetDataBoundString(33, HttpUtility.HtmlEncode(Convert.ToString(If(IsDBNull(container.DataItem("BlockUser")), "", container.DataItem("BlockUser")), CultureInfo.CurrentCulture)))
            ' SCAN_ENTERED "Y" appends a checkmark image after the in-progress div.
            literal.SetDataBoundString(34, Convert.ToString(If(container.DataItem("SCAN_ENTERED") = "Y", "<img src='../img/checkmark.png' alt='checkmark img' />", ""), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidBillingRemark"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
            Return ctrl
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(container.DataItem("BillingRemark"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            ' DataBoundLiteralControl(4, 3) renders the remarks icon's style, a hidden flayoutDiv
            ' holding the Remarks text, then a priority cell, and closes the row.
            Dim literal As New DataBoundLiteralControl(4, 3)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        <div id=""btnRemarkVal"" style='")
            literal.SetStaticString(1, " background-image: url(""img/remarksIcon.png"");" & vbCrLf & "                                            width: 20px; height: 20px; background-repeat: no-repeat;' title='' />" & vbCrLf & "                                        <div id=""flayoutDiv"" style=""display: none; text-align: left !important"">" & vbCrLf & "                                            ")
            literal.SetStaticString(2, vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    " & vbCrLf & "                                    <td>                                        " & vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control29
            Return literal
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(literal.BindingContainer, RepeaterItem)
            ' The remarks icon is hidden only when Remarks, PRODESC and BillingRemark are all
            ' DBNull; any one of them present shows it.
            literal.SetDataBoundString(0, Convert.ToString(If(IsDBNull(container.DataItem("Remarks")) AndAlso IsDBNull(container.DataItem("PRODESC")) AndAlso IsDBNull(container.DataItem("BillingRemark")), "display:none;", "display:block;"), CultureInfo.CurrentCulture))
            ' For a DBNull column, ToString gives an empty string, so Trim runs on "" and the
            ' hidden div comes out empty.
            literal.SetDataBoundString(1, HttpUtility.HtmlEncode(Convert.ToString(container.DataItem("Remarks").ToString().Trim(), CultureInfo.CurrentCulture)))
            ' IIf evaluates both branches before choosing, which does no harm here because both
            ' are constant strings; Priority "H" adds the high-priority image.
            literal.SetDataBoundString(2, Convert.ToString(IIf(container.DataItem("Priority") = "H", "<img src='../img/Priority03.png'  style='width:20px;vertical-align: bottom;'  title='High Priority' />", ""), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = __BuildControl__control18()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            Dim slnoHidden As HtmlInputHidden = __BuildControl__control19()
            parser.AddParsedSubObject(slnoHidden)
            Dim patientCell As DataBoundLiteralControl = __BuildControl__control20()
            parser.AddParsedSubObject(patientCell)
            Dim ptnoHidden As HtmlInputHidden = __BuildControl__control21()
            parser.AddParsedSubObject(ptnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim billSerialHidden As HtmlInputHidden = __BuildControl__control22()
            parser.AddParsedSubObject(billSerialHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim bmcCountHidden As HtmlInputHidden = __BuildControl__control23()
            parser.AddParsedSubObject(bmcCountHidden)
            Dim detailCells As DataBoundLiteralControl = __BuildControl__control24()
            parser.AddParsedSubObject(detailCells)
            Dim proDescHidden As HtmlInputHidden = __BuildControl__control25()
            parser.AddParsedSubObject(proDescHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim techInstnsHidden As HtmlInputHidden = __BuildControl__control26()
            parser.AddParsedSubObject(techInstnsHidden)
            Dim flagCells As DataBoundLiteralControl = __BuildControl__control27()
            parser.AddParsedSubObject(flagCells)
            Dim billingRemarkHidden As HtmlInputHidden = __BuildControl__control28()
            parser.AddParsedSubObject(billingRemarkHidden)
            Dim remarkCells As DataBoundLiteralControl = __BuildControl__control29()
            parser.AddParsedSubObject(remarkCells)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </tbody> </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptResultEntryDetails() As Repeater
            Dim ctrl As New Repeater()
            RptResultEntryDetails = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control16))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control17))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control30))
            ctrl.ID = "RptResultEntryDetails"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivRepeater() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            DivRepeater = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "DivRepeater"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 1px; box-sizing: border-box;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim repeater As Repeater = __BuildControlRptResultEntryDetails()
            parser.AddParsedSubObject(repeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivNoData() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            DivNoData = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 77%; position: absolute; margin-left: 25px; background-color: rgb(161, 168, 174);" & vbCrLf & "                        margin-top: 18px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow")
            ctrl.ID = "DivNoData"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <span style=""margin-left: 44%; font-size: medium; color: rgb(255, 255, 255);"">No Result" & vbCrLf & "                            Found</span>" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivVvipReq() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divVvipReq = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount vvipsub")
            ctrl.ID = "divVvipReq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradVvip() As RadioButton
            Dim ctrl As New RadioButton()
            radVvip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radVvip"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivVipreq() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divVipreq = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount vipSub")
            ctrl.ID = "divVipreq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradVip() As RadioButton
            Dim ctrl As New RadioButton()
            radVip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radVip"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivHpReq() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divHpReq = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount HPSub")
            ctrl.ID = "divHpReq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradHp() As RadioButton
            Dim ctrl As New RadioButton()
            radHp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radHp"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv1() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            div1 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount IPSUB")
            ctrl.ID = "div1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradIp() As RadioButton
            Dim ctrl As New RadioButton()
            radIp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radIp"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldiv2() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            div2 = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount OPSUB")
            ctrl.ID = "div2"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradOp() As RadioButton
            Dim ctrl As New RadioButton()
            radOp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radOp"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivEmerg() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divEmerg = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount emrgSUB")
            ctrl.ID = "divEmerg"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradEmergency() As RadioButton
            Dim ctrl As New RadioButton()
            radEmergency = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radEmergency"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivtotReq() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divtotReq = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount")
            ctrl.ID = "divtotReq"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            0" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlradTotal() As RadioButton
            Dim ctrl As New RadioButton()
            radTotal = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.GroupName = "Summery"
            ctrl.ID = "radTotal"
            ctrl.Checked = True
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTotTxt() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnTotTxt = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTotTxt"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSysatroPacs() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnMediwarePacs = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnSysatroPacs"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpnVip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            SpnVip = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            ctrl.ID = "SpnVip"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-top: -5px;" & vbCrLf & "                            margin-left: -3px; padding-left: 5px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpnVVip() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            SpnVVip = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            ctrl.ID = "SpnVVip"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-top: -5px;" & vbCrLf & "                            margin-left: -3px; padding-left: 5px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpnEmerg() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            SpnEmerg = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            ctrl.ID = "SpnEmerg"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-top: -5px;" & vbCrLf & "                            margin-left: -3px; padding-left: 5px;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpnOp() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            SpnOp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnOp"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: -13px; margin-left: 2px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSpnIp() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            SpnIp = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SpnIp"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: -14px;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Datacount")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("10"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivTrSummary() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("iframe")
            divTrSummary = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divTrSummary"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-style: none; border-color: inherit;" & vbCrLf & "                border-width: 0px; width: 99.8%; z-index: 20px; position: absolute; left: 2px;" & vbCrLf & "                right: 10px; display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display: none;"">" & vbCrLf & "                Refreshing...." & vbCrLf & "            </div>" & vbCrLf & "            "))
            Dim loadHomeButton As HtmlInputButton = __BuildControlBtnLoadHome()
            parser.AddParsedSubObject(loadHomeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim resultEntryDiv As HtmlGenericControl = __BuildControlDivResultEntry()
            parser.AddParsedSubObject(resultEntryDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Dim labBackDaysHidden As HtmlInputHidden = __BuildControlhidLabBackDays()
            parser.AddParsedSubObject(labBackDaysHidden)
            ' A 291-byte resource slice sits between the hidLabBackDays field and the search-mode
            ' dropdown.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(45842, 291, True))
            Dim wiseSelection As HtmlSelect = __BuildControlcmbWiseSelection()
            parser.AddParsedSubObject(wiseSelection)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim idText As HtmlInputText = __BuildControltxtID()
            parser.AddParsedSubObject(idText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim typeSelect As HtmlSelect = __BuildControlcmbType()
            parser.AddParsedSubObject(typeSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim opIpSelect As HtmlSelect = __BuildControlcmbOPIP()
            parser.AddParsedSubObject(opIpSelect)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim doctorText As HtmlInputText = __BuildControltxtDoctor()
            parser.AddParsedSubObject(doctorText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim categoryList As DropDownList = __BuildControlCmbCategory()
            parser.AddParsedSubObject(categoryList)
            ' The static advanced-search image carries tabindex 10, filling the gap between the
            ' radiologist box (9) and the search image (11).
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <img id=""imgAdvSearch"" src=""../img/ArrowDown.png"" style=""top: 8px;"" alt=""Advance Search""" & vbCrLf & "                        class=""NewButton"" title=""Click Here To Advan"" tabindex=""10"" />" & vbCrLf & "                    "))
            Dim searchImage As Image = __BuildControlbtnSearch()
            parser.AddParsedSubObject(searchImage)
            ' A 1904-byte slice at offset 46133 precedes the nurse station container.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(46133, 1904, True))
            Dim nurseStationDiv As HtmlGenericControl = __BuildControldivNurseStationSel()
            parser.AddParsedSubObject(nurseStationDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim nsCodeHidden As HtmlInputHidden = __BuildControlhdnNSCode()
            parser.AddParsedSubObject(nsCodeHidden)
            ' A 753-byte slice at offset 48037 precedes the patient name box.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48037, 753, True))
            Dim patNameText As HtmlInputText = __BuildControltxtPatName()
            parser.AddParsedSubObject(patNameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Dim testNameText As HtmlInputText = __BuildControltxtTestName()
            parser.AddParsedSubObject(testNameText)
            ' Closes three nested divs of the filter area and opens DivContent, a vertically
            ' scrolling container that holds the repeater and the no-data panel.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivContent""  style=""overflow-y: auto; box-sizing: border-box;"">" & vbCrLf & "                    "))
            Dim repeaterDiv As HtmlGenericControl = __BuildControlDivRepeater()
            parser.AddParsedSubObject(repeaterDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim noDataDiv As HtmlGenericControl = __BuildControlDivNoData()
            parser.AddParsedSubObject(noDataDiv)
            ' A 955-byte slice at offset 48790 precedes the first summary counter.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48790, 955, True))
            Dim vvipReqDiv As HtmlGenericControl = __BuildControldivVvipReq()
            parser.AddParsedSubObject(vvipReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote vvipsub'>" & vbCrLf & "                            VVIP Requests" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim vvipRadio As RadioButton = __BuildControlradVvip()
            parser.AddParsedSubObject(vvipRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class='SummaryMain VIPSUM Type'>" & vbCrLf & "                        "))
            Dim vipReqDiv As HtmlGenericControl = __BuildControldivVipreq()
            parser.AddParsedSubObject(vipReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote vipSub Type'>" & vbCrLf & "                            VIP Requests" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim vipRadio As RadioButton = __BuildControlradVip()
            parser.AddParsedSubObject(vipRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class='SummaryMain HPSUM Type'>" & vbCrLf & "                        "))
            Dim hpReqDiv As HtmlGenericControl = __BuildControldivHpReq()
            parser.AddParsedSubObject(hpReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote HPSub'>" & vbCrLf & "                            High Priority Requests" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim hpRadio As RadioButton = __BuildControlradHp()
            parser.AddParsedSubObject(hpRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class='SummaryMain IPSUM Type'>" & vbCrLf & "                        "))
            Dim ipReqDiv As HtmlGenericControl = __BuildControldiv1()
            parser.AddParsedSubObject(ipReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote IPSUB'>" & vbCrLf & "                            IP Requests" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim ipRadio As RadioButton = __BuildControlradIp()
            parser.AddParsedSubObject(ipRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class='SummaryMain OPSUM Type'>" & vbCrLf & "                        "))
            Dim opReqDiv As HtmlGenericControl = __BuildControldiv2()
            parser.AddParsedSubObject(opReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote OPSUB'>" & vbCrLf & "                            OP Requests" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim opRadio As RadioButton = __BuildControlradOp()
            parser.AddParsedSubObject(opRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div class='SummaryMain EmrgSum Type'>" & vbCrLf & "                        "))
            Dim emergReqDiv As HtmlGenericControl = __BuildControldivEmerg()
            parser.AddParsedSubObject(emergReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote emrgSUB'>" & vbCrLf & "                            Emergency Requests" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim emergencyRadio As RadioButton = __BuildControlradEmergency()
            parser.AddParsedSubObject(emergencyRadio)
            ' The Total block is the only summary block with an inline click handler,
            ' tellClickedDivTot().
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    <div onclick=""tellClickedDivTot();"" id=""DivTot"" class='SummaryMain'>" & vbCrLf & "                        "))
            Dim totalReqDiv As HtmlGenericControl = __BuildControldivtotReq()
            parser.AddParsedSubObject(totalReqDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class='SummaryNote'>" & vbCrLf & "                            <b class='DocName'>Total Requests</b>" & vbCrLf & "                        </div>" & vbCrLf & "                        "))
            Dim totalRadio As RadioButton = __BuildControlradTotal()
            parser.AddParsedSubObject(totalRadio)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim totTxtHidden As HtmlInputHidden = __BuildControlhdnTotTxt()
            parser.AddParsedSubObject(totTxtHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim pacsHidden As HtmlInputHidden = __BuildControlhdnSysatroPacs()
            parser.AddParsedSubObject(pacsHidden)
            ' A 356-byte slice at offset 49745 precedes the VIP count span.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49745, 356, True))
            Dim vipSpan As HtmlGenericControl = __BuildControlSpnVip()
            parser.AddParsedSubObject(vipSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <img src='../Img/vvip.png'  alt='VVIP' title='VVIP' />" & vbCrLf & "                        "))
            Dim vvipSpan As HtmlGenericControl = __BuildControlSpnVVip()
            parser.AddParsedSubObject(vvipSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            <img src='../Img/Emergency.png'  alt='Emergency' title='Emergency' />" & vbCrLf & "                        "))
            Dim emergSpan As HtmlGenericControl = __BuildControlSpnEmerg()
            parser.AddParsedSubObject(emergSpan)
            ' An 822-byte slice at offset 50101 precedes the OP count span.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50101, 822, True))
            Dim opSpan As HtmlGenericControl = __BuildControlSpnOp()
            parser.AddParsedSubObject(opSpan)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <div style=""cursor: default;0px !important;"" id=""DivIP"" class=""IP Legend"">" & vbCrLf & "                    IP"))
            Dim ipSpan As HtmlGenericControl = __BuildControlSpnIp()
            parser.AddParsedSubObject(ipSpan)
            ' Closes the legend area and adds a hidden PrintFrameForEntryPage iframe as static
            ' HTML, unlike divTrSummary, which is a server control.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "              " & vbCrLf & "               " & vbCrLf & "               " & vbCrLf & "                " & vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & "            <iframe id=""PrintFrameForEntryPage"" style=""width: 100%; display: none""></iframe>" & vbCrLf & "            "))
            Dim trSummaryFrame As HtmlGenericControl = __BuildControldivTrSummary()
            parser.AddParsedSubObject(trSummaryFrame)
            ' The final 493-byte slice at offset 50923 ends at 51416, so the head, the header and
            ' this template together read the resource as one contiguous run from offset 0.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50923, 493, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdHome() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            UpdHome = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control3))
            ctrl.ID = "UpdHome"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim progress As UpdateProgress = __BuildControlUpdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim panel As UpdatePanel = __BuildControlUpdHome()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As radiology_radiologyresultentry_aspx)
            __ctrl.Title = ""
            ' The master page can only be chosen before PreInit ends, and FrameworkInitialize runs
            ' before that, so assigning it here is early enough.
            __ctrl.MasterPageFile = "~/Radiology/RadiologyMaster.master"
            ' InitializeCulture runs before the content templates are registered, so any culture
            ' it sets is in place before the page continues its lifecycle.
            InitializeCulture()
            ' The names "head" and "ContentPlaceHolder1" must match ContentPlaceHolder IDs in the
            ' master page, otherwise that template has nowhere to go.
            AddContentTemplate("head", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent1)))
            AddContentTemplate("ContentPlaceHolder1", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlContent2)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            ' Points this instance at the shared resource at offset 0;
            ' CreateResourceBasedLiteralControl and WriteUTF8ResourceString read their slices from
            ' this pointer.
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Adds the eight shared file dependencies to this instance, so changes to the page,
            ' master page or user control files are tracked against it.
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation, so form, query string and cookie values are checked
            ' when they are first read during the request.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 1814730479
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
