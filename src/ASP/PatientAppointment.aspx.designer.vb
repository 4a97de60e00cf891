Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class frontdesk_patientappointment_aspx
    Inherits Global.FrontDesk_PatientAppointment

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/FrontDesk/PatientAppointment.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/FrontDesk/PatientAppointment.aspx"
            dependencies(1) = "~/FrontDesk/PatientAppointment.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManger1() As ScriptManager
        Dim ctrl As New ScriptManager()
        Me.ScriptManger1 = ctrl
        ctrl.ID = "ScriptManger1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim ctrl As New UpdateProgress()
        Me.UpdateProgess1 = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        ctrl.ID = "UpdateProgess1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidHeight = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidHeight"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPId() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtPId = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
        CType(ctrl, IAttributeAccessor).SetAttribute("autofocus", "")
        ctrl.Value = ""
        ctrl.Name = "txtPId"
        ctrl.ID = "txtPId"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPtName() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtPtName = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "3 characters are needed")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Patient Name")
        ctrl.Name = "txtPtName"
        ctrl.ID = "txtPtName"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMobile() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtMobile = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Mobile Number")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Mobile Number")
        ctrl.Name = "txtMobile"
        ctrl.ID = "txtMobile"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        ctrl.MaxLength = 25
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbSalutation() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.cmbSalutation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2")
        ctrl.ID = "cmbSalutation"
        ctrl.Name = "cmbSalutation"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAddress = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        ctrl.Name = "txtAddress"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient Address")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Patient Address")
        ctrl.ID = "txtAddress"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFrmAppt() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtFrmAppt = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Appointment Date From")
        ctrl.Name = "txtFrmAppt"
        ctrl.ID = "txtFrmAppt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtToAppt() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtToAppt = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Appointment Date To")
        ctrl.Name = "txtToAppt"
        ctrl.ID = "txtToAppt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbDoctor() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.cmbDoctor = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2")
        ctrl.ID = "cmbDoctor"
        ctrl.Name = "cmbDoctor"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBokDate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtBokDate = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Booking Date")
        ctrl.Name = "txtBokDate"
        ctrl.ID = "txtBokDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPhone() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtPhone = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Phone Number")
        ctrl.Name = "txtPhone"
        ctrl.ID = "txtPhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAptCancelPt() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkAptCancelPt = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "X")
        ctrl.ID = "chkAptCancelPt"
        ctrl.Name = "chkAptCancelPt"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnAppoinmentSearch() As Button
        Dim ctrl As New Button()
        Me.btnAppoinmentSearch = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnAppoinmentSearch"
        ctrl.CssClass = "NewButton"
        ctrl.Text = "Search[Alt+R]"
        ctrl.UseSubmitBehavior = True
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; height: 30px;")
        ctrl.AccessKey = "R"
        ctrl.ToolTip = "Click for Appoinment Search"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnClear = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnClear"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px;" & vbCrLf & "                                height: 30px; left: 30px; float: right; margin-right: 35px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click for Clear")
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
        ctrl.Value = "Clear[Alt+C]"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlPatientSearch() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.PatientSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "PatientSearch"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: #000; height: 100%; width: 100%;" & vbCrLf & "                    box-sizing: border-box; padding: 8px; margin-top: -20px;")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""DivLeftSelection"" class=""LGBorder"" style=""width: 100%; margin-top: 14px;" & vbCrLf & "                        background-color: rgba(133, 133, 133, 0.04); height: 100%;"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(Me.__BuildControlhidHeight())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""input_div marginp"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Patient ID</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControltxtPId())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Patient Name</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControltxtPtName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Mobile</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControltxtMobile())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Salutation</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlcmbSalutation())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 274, True))
        parser.AddParsedSubObject(Me.__BuildControltxtAddress())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Appointment Date From</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControltxtFrmAppt())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Appointment Date To</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControltxtToAppt())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Doctor</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlcmbDoctor())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(274, 279, True))
        parser.AddParsedSubObject(Me.__BuildControltxtBokDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <p>" & vbCrLf & "                                Phone</p>" & vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControltxtPhone())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(553, 309, True))
        parser.AddParsedSubObject(Me.__BuildControlchkAptCancelPt())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(862, 725, True))
        parser.AddParsedSubObject(Me.__BuildControlbtnAppoinmentSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnClear())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1587, 270, True))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(25.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As PagerSettings)
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control10
        Return ctrl
    End Function

    Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control10())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9), Nothing)
        field.HeaderText = "Sl#"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtNo"
        field.HeaderText = "Patient ID"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "PTC_PTNAME"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control14
        Return ctrl
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString(Me.Eval("Salutation").ToString().Replace(".", "") & ". " & Me.Eval("PtFullName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control14())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        field.HeaderText = " Patient Name"
        Me.__BuildControl__control15(field.HeaderStyle)
        Me.__BuildControl__control16(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As BoundField
        Dim field As New BoundField()
        field.DataField = "APPOINMENTDATE"
        field.HeaderText = "Appointment Time"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                    <label>")
        ctrl.SetStaticString(1, "</label>" & vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control20
        Return ctrl
    End Function

    Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim address As String = Me.Eval("ADDRESS").ToString().Trim()
        target.SetDataBoundString(0, address.TrimEnd(","c))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control19(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control20())
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        field.HeaderText = "Address"
        Me.__BuildControl__control21(field.HeaderStyle)
        Me.__BuildControl__control22(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtPhone"
        field.HeaderText = "Phone"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtMobile"
        field.HeaderText = "Mobile"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LastVisitedDoctor"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control27
        Return ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString("Dr. " & Me.Eval("DOCTORNAME"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control26(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        parser.AddParsedSubObject(Me.__BuildControl__control27())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26), Nothing)
        field.HeaderText = "Doctor"
        Me.__BuildControl__control28(field.HeaderStyle)
        Me.__BuildControl__control29(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As BoundField
        Dim field As New BoundField()
        field.DataField = "BOOKINGDATE"
        field.HeaderText = "Booking Time"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As BoundField
        Dim field As New BoundField()
        field.DataField = "TOKEN"
        field.HeaderText = "Token Number"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As BoundField
        Dim field As New BoundField()
        field.DataField = "USC_NAME"
        field.HeaderText = "User"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtAlertRemarks"
        field.HeaderText = "Remarks"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As BoundField
        Dim field As New BoundField()
        field.DataField = "CANCELED"
        field.HeaderText = "Status"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As BoundField
        Dim field As New BoundField()
        field.DataField = "STANDBY"
        field.HeaderText = "Stand By"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As DataControlFieldCollection)
        __ctrl.Add(Me.__BuildControl__control8())
        __ctrl.Add(Me.__BuildControl__control11())
        __ctrl.Add(Me.__BuildControl__control12())
        __ctrl.Add(Me.__BuildControl__control17())
        __ctrl.Add(Me.__BuildControl__control18())
        __ctrl.Add(Me.__BuildControl__control23())
        __ctrl.Add(Me.__BuildControl__control24())
        __ctrl.Add(Me.__BuildControl__control25())
        __ctrl.Add(Me.__BuildControl__control30())
        __ctrl.Add(Me.__BuildControl__control31())
        __ctrl.Add(Me.__BuildControl__control32())
        __ctrl.Add(Me.__BuildControl__control33())
        __ctrl.Add(Me.__BuildControl__control34())
        __ctrl.Add(Me.__BuildControl__control35())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdAppoinment() As GridView
        Dim ctrl As New GridView()
        Me.grdAppoinment = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdAppoinment"
        ctrl.CssClass = "CommonTable dataTable grdPatient"
        ctrl.BorderStyle = BorderStyle.None
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 4
        ctrl.AllowPaging = True
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 10
        ctrl.GridLines = GridLines.None
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        Me.__BuildControl__control4(ctrl.RowStyle)
        Me.__BuildControl__control5(ctrl.PagerSettings)
        Me.__BuildControl__control6(ctrl.PagerStyle)
        Me.__BuildControl__control7(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlSearchListDiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.SearchListDiv = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "SearchListDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 93%; margin: 0px; padding: 0px;" & vbCrLf & "                    box-sizing: border-box;")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divPatientGrid"" style=""box-sizing: border-box; width: 99%; padding: 0px;" & vbCrLf & "                        margin: 0px; left: 10px; overflow-x: auto; overflow-y: hidden;"">" & vbCrLf & "                        "))
        parser.AddParsedSubObject(Me.__BuildControlgrdAppoinment())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPtName() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkPtName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPtName"
        ctrl.Name = "chkPtName"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPtId() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkPtId = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPtId"
        ctrl.Name = "chkPtId"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPtAdd() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkPtAdd = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPtAdd"
        ctrl.Name = "chkPtAdd"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkAptDate() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkAptDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkAptDate"
        ctrl.Name = "chkAptDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPtPhone() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkPtPhone = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPtPhone"
        ctrl.Name = "chkPtPhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPtMobile() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkPtMobile = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPtMobile"
        ctrl.Name = "chkPtMobile"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkPtDoctor() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkPtDoctor = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkPtDoctor"
        ctrl.Name = "chkPtDoctor"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        ctrl.Checked = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkBokTime() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkBokTime = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkBokTime"
        ctrl.Name = "chkBokTime"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkTokenNumber() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkTokenNumber = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkTokenNumber"
        ctrl.Name = "chkTokenNumber"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkUser() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkUser = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkUser"
        ctrl.Name = "chkUser"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkRemarks() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkRemarks = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkRemarks"
        ctrl.Name = "chkRemarks"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkCanceled() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkCanceled = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkCanceled"
        ctrl.Name = "chkCanceled"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlchkStandBy() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        Me.chkStandBy = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        ctrl.ID = "chkStandBy"
        ctrl.Name = "chkStandBy"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "20")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnOK() As HtmlButton
        Dim ctrl As New HtmlButton()
        Me.btnOK = ctrl
        ctrl.ID = "btnOK"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "submit")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: absolute;" & vbCrLf & "                                    right: 10px; top: 7px; width: 50px;")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    OK" & vbCrLf & "                                "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtndivok() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("ul")
        Me.btndivok = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "btndivok"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        ctrl.Visible = True
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <li>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlbtnOK())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </li>" & vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlPatientSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        parser.AddParsedSubObject(Me.__BuildControlSearchListDiv())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1857, 1249, True))
        parser.AddParsedSubObject(Me.__BuildControlchkPtName())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <label for=""chkPtName"">Patient Name</label> " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkPtId())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3106, 278, True))
        parser.AddParsedSubObject(Me.__BuildControlchkPtAdd())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3384, 276, True))
        parser.AddParsedSubObject(Me.__BuildControlchkAptDate())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                            <label for=""chkAptDate"">Appointment Time</label> " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkPtPhone())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3660, 272, True))
        parser.AddParsedSubObject(Me.__BuildControlchkPtMobile())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3932, 274, True))
        parser.AddParsedSubObject(Me.__BuildControlchkPtDoctor())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4206, 308, True))
        parser.AddParsedSubObject(Me.__BuildControlchkBokTime())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                            <label for=""chkBokTime"">Booking Time</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkTokenNumber())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <label for=""chkTokenNumber"">Token Number</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkUser())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <label for=""chkUser"">User</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkRemarks())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <label for=""chkRemarks"">Remark</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkCanceled())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                <label for=""chkCanceled"">Status</label>" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        parser.AddParsedSubObject(Me.__BuildControlchkStandBy())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4514, 479, True))
        parser.AddParsedSubObject(Me.__BuildControlbtndivok())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control37() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnAppoinmentSearch"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnClear"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As UpdatePanelTriggerCollection)
        __ctrl.Add(Me.__BuildControl__control37())
        __ctrl.Add(Me.__BuildControl__control38())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        Me.UpdatePanel1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        ctrl.ID = "UpdatePanel1"
        Me.__BuildControl__control36(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnViewColumn() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnViewColumn = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnViewColumn"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Value = "Change Column Visibility"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to Show/Hide Columns")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnExportExcel() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.btnExportExcel = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnExportExcel"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Value = "Export to Excel"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to Download as Excel")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgViewSearch() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        Me.imgViewSearch = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "imgViewSearch"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;")
        ctrl.Value = "Back"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Back to Search Screen")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnDiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("ul")
        Me.btnDiv = ctrl
        ctrl.ID = "btnDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-top: 0px; text-align: right;" & vbCrLf & "                padding: 8px; background-color: #e4e4e4;")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <li>" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlbtnViewColumn())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlbtnExportExcel())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControlimgViewSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivdemmy() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.divdemmy = ctrl
        ctrl.ID = "divdemmy"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 20px; position: fixed; bottom: 23px;" & vbCrLf & "            text-align: center; width: 100%; display: none;")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        parser.AddParsedSubObject(Me.__BuildControlbtnDiv())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control41(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As PagerSettings)
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                    ")
        ctrl.SetStaticString(1, vbCrLf & "                ")
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control47
        Return ctrl
    End Function

    Public Sub __DataBind__control47(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control46(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.__BuildControl__control47())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control46), Nothing)
        field.HeaderText = "Sl#"
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As BoundField
        Dim field As New BoundField()
        field.DataField = "Salutation"
        field.HeaderText = "Salutation"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Patient"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control51
        Return ctrl
    End Function

    Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString(Me.Eval("PtFullName"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control50(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControl__control51())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control49() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control50), Nothing)
        field.HeaderText = "Patient Name"
        Me.__BuildControl__control52(field.HeaderStyle)
        Me.__BuildControl__control53(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As BoundField
        Dim field As New BoundField()
        field.DataField = "APPOINMENTDATE"
        field.HeaderText = "Appointment Time"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control55() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtAddress1"
        field.HeaderText = "Address"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control56() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtNo"
        field.HeaderText = "Patient ID"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control57() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtPhone"
        field.HeaderText = "Phone"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control58() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtMobile"
        field.HeaderText = "Mobile"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control61() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "LastVisitedDoctor"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control61
        Return ctrl
    End Function

    Public Sub __DataBinding__control61(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        target.Text = Convert.ToString("Dr. " & Me.Eval("DOCTORNAME"), CultureInfo.CurrentCulture)
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control60(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        parser.AddParsedSubObject(Me.__BuildControl__control61())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control62(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control63(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control59() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control60), Nothing)
        field.HeaderText = "Doctor"
        Me.__BuildControl__control62(field.HeaderStyle)
        Me.__BuildControl__control63(field.ItemStyle)
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control64() As BoundField
        Dim field As New BoundField()
        field.DataField = "BOOKINGDATE"
        field.HeaderText = "Booking Time"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control65() As BoundField
        Dim field As New BoundField()
        field.DataField = "TOKEN"
        field.HeaderText = "Token Number"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control66() As BoundField
        Dim field As New BoundField()
        field.DataField = "USC_NAME"
        field.HeaderText = "User"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control67() As BoundField
        Dim field As New BoundField()
        field.DataField = "PtAlertRemarks"
        field.HeaderText = "Remarks"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control68() As BoundField
        Dim field As New BoundField()
        field.DataField = "CANCELED"
        field.HeaderText = "Status"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control69() As BoundField
        Dim field As New BoundField()
        field.DataField = "STANDBY"
        field.HeaderText = "Stand By"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        field.Visible = False
        Return field
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control44(ByVal __ctrl As DataControlFieldCollection)
        __ctrl.Add(Me.__BuildControl__control45())
        __ctrl.Add(Me.__BuildControl__control48())
        __ctrl.Add(Me.__BuildControl__control49())
        __ctrl.Add(Me.__BuildControl__control54())
        __ctrl.Add(Me.__BuildControl__control55())
        __ctrl.Add(Me.__BuildControl__control56())
        __ctrl.Add(Me.__BuildControl__control57())
        __ctrl.Add(Me.__BuildControl__control58())
        __ctrl.Add(Me.__BuildControl__control59())
        __ctrl.Add(Me.__BuildControl__control64())
        __ctrl.Add(Me.__BuildControl__control65())
        __ctrl.Add(Me.__BuildControl__control66())
        __ctrl.Add(Me.__BuildControl__control67())
        __ctrl.Add(Me.__BuildControl__control68())
        __ctrl.Add(Me.__BuildControl__control69())
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlgrdDummyAppoinmentSearch() As GridView
        Dim ctrl As New GridView()
        Me.grdDummyAppoinmentSearch = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdDummyAppoinmentSearch"
        ctrl.CssClass = "CommonTable dataTable"
        ctrl.BorderStyle = BorderStyle.None
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 4
        ctrl.AllowPaging = True
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 10
        ctrl.GridLines = GridLines.None
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        ctrl.Visible = False
        Me.__BuildControl__control39(ctrl.RowStyle)
        Me.__BuildControl__control40(ctrl.AlternatingRowStyle)
        Me.__BuildControl__control41(ctrl.HeaderStyle)
        Me.__BuildControl__control42(ctrl.PagerSettings)
        Me.__BuildControl__control43(ctrl.PagerStyle)
        Me.__BuildControl__control44(ctrl.Columns)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlfrmPatientSearch() As HtmlForm
        Dim ctrl As New HtmlForm()
        Me.frmPatientSearch = ctrl
        ctrl.ID = "frmPatientSearch"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlScriptManger1())
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4993, 264, True))
        parser.AddParsedSubObject(Me.__BuildControlUpdateProgess1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControlUpdatePanel1())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        parser.AddParsedSubObject(Me.__BuildControldivdemmy())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        parser.AddParsedSubObject(Me.__BuildControlgrdDummyAppoinmentSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As frontdesk_patientappointment_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5257, 11125, True))
        parser.AddParsedSubObject(Me.__BuildControlfrmPatientSearch())
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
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
        Return 1915599298
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
