Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class frontdesk_roomtariff_aspx
    Inherits Global.FrontDesk_RoomTariff

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/FrontDesk/RoomTariff.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/FrontDesk/RoomTariff.aspx"
            dependencies(1) = "~/FrontDesk/RoomTariff.aspx.vb"
            __fileDependencies = GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManger1() As ScriptManager
        Dim ctrl As New ScriptManager()
        ScriptManger1 = ctrl
        ctrl.ID = "ScriptManger1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlLoadMessageTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivLoadMessage() As UpdateProgress
        Dim ctrl As New UpdateProgress()
        divLoadMessage = ctrl
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlLoadMessageTemplate))
        ctrl.ID = "divLoadMessage"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbRoomCatType() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        cmbRoomCatType = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_single2")
        ctrl.ID = "cmbRoomCatType"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnRoomSearch() As Button
        Dim ctrl As New Button()
        btnRoomSearch = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnRoomSearch"
        ctrl.AccessKey = "R"
        ctrl.CssClass = "NewButton"
        ctrl.Text = "Search[Alt+R]"
        ctrl.ToolTip = "Search Room"
        ctrl.UseSubmitBehavior = True
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px;" & vbCrLf & "                                    height: 30px;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnClear() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btnClear = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnClear"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px;" & vbCrLf & "                                    height: 30px; ")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click for Clear")
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
        ctrl.Value = "Clear[Alt+C]"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidHeight() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidHeight = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidHeight"
        ctrl.Value = ""
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddecimalcount() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hiddecimalcount = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hiddecimalcount"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlPatientSearch() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        PatientSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "PatientSearch"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; box-sizing: border-box;height:70px;" & vbCrLf & "                    padding: 8px; margin-top: 32px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 343, True))
        Dim roomCatType As HtmlSelect = __BuildControlcmbRoomCatType()
        parser.AddParsedSubObject(roomCatType)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        <div class=""input_div"">" & vbCrLf & "                            <div class="""">" & vbCrLf & "                                <p>&nbsp</p>" & vbCrLf & "                                "))
        Dim roomSearch As Button = __BuildControlbtnRoomSearch()
        parser.AddParsedSubObject(roomSearch)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        Dim clear As HtmlInputButton = __BuildControlbtnClear()
        parser.AddParsedSubObject(clear)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </div>" & vbCrLf & "                            </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        Dim height As HtmlInputHidden = __BuildControlhidHeight()
        parser.AddParsedSubObject(height)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim decimalCount As HtmlInputHidden = __BuildControlhiddecimalcount()
        parser.AddParsedSubObject(decimalCount)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divMessage"" class=""divLoadStatus"" style=""display: none"">" & vbCrLf & "                    </div>" & vbCrLf & "                    <div class=""clear"">" & vbCrLf & "                    </div>" & vbCrLf & "                "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlRowStyle(ByVal style As TableItemStyle)
        style.Height = New Unit(25.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlPagerSettings(ByVal settings As PagerSettings)
        settings.Mode = PagerButtons.NumericFirstLast
        settings.FirstPageText = "First"
        settings.NextPageText = "Next"
        settings.PreviousPageText = "Prev."
        settings.LastPageText = "Last"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlPagerStyle(ByVal style As TableItemStyle)
        style.CssClass = "pgr"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSerialLiteral() As DataBoundLiteralControl
        Dim ctrl As New DataBoundLiteralControl(2, 1)
        ctrl.TemplateControl = Me
        ctrl.SetStaticString(0, vbCrLf & "                                        ")
        ctrl.SetStaticString(1, vbCrLf & "                                    ")
        AddHandler ctrl.DataBinding, AddressOf __DataBindSerialLiteral
        Return ctrl
    End Function

    Public Sub __DataBindSerialLiteral(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, Convert.ToString(container.DataItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlSerialTemplate(ByVal container As Control)
        Dim serial As DataBoundLiteralControl = __BuildControlSerialLiteral()
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(serial)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSerialField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlSerialTemplate), Nothing)
        field.HeaderText = "Sl#"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRoomTypeField() As BoundField
        Dim field As New BoundField()
        field.DataField = "ROOMTYPE"
        field.HeaderText = "Room Type"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRoomCategoryField() As BoundField
        Dim field As New BoundField()
        field.DataField = "RCC_DESC"
        field.HeaderText = "Room Category"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlChargeTypeField() As BoundField
        Dim field As New BoundField()
        field.DataField = "CHARGETYPE"
        field.HeaderText = "Charge Type"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblDailyRent() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblDailyRent"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align:right !important;")
        AddHandler ctrl.DataBinding, AddressOf __DataBindinglblDailyRent
        Return ctrl
    End Function

    Public Sub __DataBindinglblDailyRent(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(FormatNumber(container.DataItem("RDN_AMOUNT"), CInt(hiddecimalcount.Value), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlDailyRentTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                        "))
        Dim dailyRent As Label = __BuildControllblDailyRent()
        parser.AddParsedSubObject(dailyRent)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDailyRentField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlDailyRentTemplate), Nothing)
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Right
        field.HeaderStyle.CssClass = "headerstyle right1"
        field.ItemStyle.CssClass = "rateItemStyle rateSyle"
        field.HeaderStyle.HorizontalAlign = HorizontalAlign.Right
        field.HeaderText = "Daily Rent"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblhrlyRent() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "lblhrlyRent"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "text-align:right !important;")
        AddHandler ctrl.DataBinding, AddressOf __DataBindinglblhrlyRent
        Return ctrl
    End Function

    Public Sub __DataBindinglblhrlyRent(ByVal sender As Object, ByVal e As EventArgs)
        Dim target As Label = CType(sender, Label)
        Dim container As IDataItemContainer = CType(target.BindingContainer, IDataItemContainer)
        target.Text = Convert.ToString(FormatNumber(container.DataItem("RDN_HOURRATE"), CInt(hiddecimalcount.Value), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlHourlyRateTemplate(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        " & vbCrLf & "                                        "))
        Dim hourlyRent As Label = __BuildControllblhrlyRent()
        parser.AddParsedSubObject(hourlyRent)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlHourlyRateField() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlHourlyRateTemplate), Nothing)
        field.ItemStyle.HorizontalAlign = HorizontalAlign.Right
        field.HeaderStyle.CssClass = "headerstyle pad1"
        field.ItemStyle.CssClass = "rateItemStyle rateSyle"
        field.HeaderText = "Hourly Rate"
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlGridColumns(ByVal columns As DataControlFieldCollection)
        Dim serialField As TemplateField = __BuildControlSerialField()
        columns.Add(serialField)
        Dim roomTypeField As BoundField = __BuildControlRoomTypeField()
        columns.Add(roomTypeField)
        Dim roomCategoryField As BoundField = __BuildControlRoomCategoryField()
        columns.Add(roomCategoryField)
        Dim chargeTypeField As BoundField = __BuildControlChargeTypeField()
        columns.Add(chargeTypeField)
        Dim dailyRentField As TemplateField = __BuildControlDailyRentField()
        columns.Add(dailyRentField)
        Dim hourlyRateField As TemplateField = __BuildControlHourlyRateField()
        columns.Add(hourlyRateField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrdRoomSearch() As GridView
        Dim ctrl As New GridView()
        grdRoomSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdRoomSearch"
        ctrl.CssClass = "CommonTable dataTable grdPatient"
        ctrl.BorderStyle = BorderStyle.None
        ctrl.CellSpacing = 0
        ctrl.CellPadding = 4
        ctrl.AllowPaging = True
        ctrl.AutoGenerateColumns = False
        ctrl.PageSize = 10
        ctrl.GridLines = GridLines.None
        ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        __BuildControlRowStyle(ctrl.RowStyle)
        __BuildControlPagerSettings(ctrl.PagerSettings)
        __BuildControlPagerStyle(ctrl.PagerStyle)
        __BuildControlGridColumns(ctrl.Columns)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlUpdatePanelContent(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl("                " & vbCrLf & "                "))
        Dim patientSearchDiv As HtmlGenericControl = __BuildControlPatientSearch()
        parser.AddParsedSubObject(patientSearchDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(343, 342, True))
        Dim grid As GridView = __BuildControlgrdRoomSearch()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlSearchTrigger() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnRoomSearch"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlClearTrigger() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnClear"
        trigger.EventName = "ServerClick"
        Return trigger
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlUpdatePanelTriggers(ByVal triggers As UpdatePanelTriggerCollection)
        Dim searchTrigger As AsyncPostBackTrigger = __BuildControlSearchTrigger()
        triggers.Add(searchTrigger)
        Dim clearTrigger As AsyncPostBackTrigger = __BuildControlClearTrigger()
        triggers.Add(clearTrigger)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        UpdatePanel1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControlUpdatePanelContent))
        ctrl.ID = "UpdatePanel1"
        __BuildControlUpdatePanelTriggers(ctrl.Triggers)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnExportExcel() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btnExportExcel = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnExportExcel"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Value = "Export to Excel"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to Download as Excel")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnExit() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btnExit = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btnExit"
        ctrl.Value = "Close [Alt+O]"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Click to close")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnDiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("ul")
        btnDiv = ctrl
        ctrl.ID = "btnDiv"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ftr_btn")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border-top: 0px; text-align: right;" & vbCrLf & "                padding: 8px; background-color: #e4e4e4;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <li>" & vbCrLf & "                    "))
        Dim exportExcel As HtmlInputButton = __BuildControlbtnExportExcel()
        parser.AddParsedSubObject(exportExcel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "                <li>" & vbCrLf & "                    "))
        Dim exitButton As HtmlInputButton = __BuildControlbtnExit()
        parser.AddParsedSubObject(exitButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </li>" & vbCrLf & "            "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivdemmy() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divdemmy = ctrl
        ctrl.ID = "divdemmy"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 20px; position: fixed; bottom: 23px;" & vbCrLf & "            text-align: center; width: 100%; display: none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Dim buttonList As HtmlGenericControl = __BuildControlbtnDiv()
        parser.AddParsedSubObject(buttonList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlfrmDoctorSearch() As HtmlForm
        Dim ctrl As New HtmlForm()
        frmDoctorSearch = ctrl
        ctrl.ID = "frmDoctorSearch"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim scriptManager As ScriptManager = __BuildControlScriptManger1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(685, 584, True))
        Dim progress As UpdateProgress = __BuildControldivLoadMessage()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim panel As UpdatePanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim footer As HtmlGenericControl = __BuildControldivdemmy()
        parser.AddParsedSubObject(footer)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>        " & vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal page As frontdesk_roomtariff_aspx)
        InitializeCulture()
        Dim form As HtmlForm = __BuildControlfrmDoctorSearch()
        Dim parser As IParserAccessor = page
        parser.AddParsedSubObject(form)
        page.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderPage))
    End Sub

    Private Sub __RenderPage(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(writer, 1269, 1875, True)
        writer.Write(System.Web.HttpUtility.HtmlEncode(Request("Module")))
        Me.WriteUTF8ResourceString(writer, 3144, 3392, True)
        parameterContainer.Controls(0).RenderControl(writer)
        writer.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -2012647095
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
