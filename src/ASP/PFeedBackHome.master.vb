' Builds and renders the control tree of a master page for a feedback module. The constructor
' loads a shared string resource once and registers two content placeholders. FrameworkInitialize
' then points the page at that resource and calls __BuildControlTree, which builds the Masterhead
' placeholder and the form; the form builder calls one builder per child control and installs a
' render delegate. Each render delegate writes resource slices, literal markup and child controls,
' picking children by position, so the order in which a builder adds children must match the
' indexes its renderer uses. Templates supplied by a content page fill the two placeholders, and
' default whitespace fills them otherwise.
Imports Microsoft.VisualBasic
Imports System.Web.UI
Imports System.Web
Imports System.Web.HttpRequest
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP
''' <summary>
''' Master page class whose builders store each created control in a same-named member, such as
''' Masterhead, form1 or ddlOPD, so other members can reach the control by name once the tree is
''' built.
''' </summary>
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class pf_pfeedbackhome_master
    Inherits PF_PFeedBackHomeMaster

    ''' <summary>
    ''' Template for the Masterhead placeholder. It is set through the property or taken from
    ''' ContentTemplates when the placeholder is built, and stays Nothing when neither supplies one.
    ''' </summary>
    Private __Template_Masterhead As Global.System.Web.UI.ITemplate
    ''' <summary>
    ''' Template for the DoctorContentPlaceHolder placeholder, filled the same way as the Masterhead
    ''' template.
    ''' </summary>
    Private __Template_DoctorContentPlaceHolder As Global.System.Web.UI.ITemplate
    ''' <summary>
    ''' Shared by every instance, so the string resource is read on first construction only and
    ''' reused afterwards.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Resource holding the static markup. Every WriteUTF8ResourceString call reads byte slices
    ''' from it after FrameworkInitialize hands it over through SetStringResourcePointer.
    ''' </summary>
    Private Shared __stringResource As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ' TemplateControl uses this path to resolve relative and "~" URLs for controls owned by
        ' this master.
        Me.AppRelativeVirtualPath = "~/PF/PFeedBackHome.master"
        ' Only the first instance pays for ReadStringResource, and later instances find
        ' __initialized already True.
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __initialized = True
        End If
        ' Registers the placeholder names that Content controls on a content page may target. The
        ' two names are registered in lowercase.
        Me.ContentPlaceHolders.Add("masterhead")
        Me.ContentPlaceHolders.Add("doctorcontentplaceholder")
    End Sub

    ''' <summary>
    ''' TemplateInstance.Single makes the template instantiate once, so controls inside it can be
    ''' reached as members. TemplateContainer types the data-binding container as MasterPage.
    ''' </summary>
    <TemplateInstanceAttribute(TemplateInstance.Single), TemplateContainer(GetType(MasterPage))> _
    Public Overridable Property [Template_Masterhead]() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_Masterhead
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_Masterhead = value
        End Set
    End Property

    ''' <summary>
    ''' Same template contract as Template_Masterhead, applied to the doctor content area.
    ''' </summary>
    <TemplateInstanceAttribute(TemplateInstance.Single), TemplateContainer(GetType(MasterPage))> _
    Public Overridable Property [Template_DoctorContentPlaceHolder]() As Global.System.Web.UI.ITemplate
        Get
            Return Me.__Template_DoctorContentPlaceHolder
        End Get
        Set(ByVal value As Global.System.Web.UI.ITemplate)
            Me.__Template_DoctorContentPlaceHolder = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlMasterhead() As ContentPlaceHolder
        Dim __ctrl As ContentPlaceHolder = New ContentPlaceHolder()
        Me.Masterhead = __ctrl
        __ctrl.ID = "Masterhead"
        ' If ContentTemplates exists, its entry replaces whatever the property held. When the key
        ' is absent, the lookup yields Nothing and an earlier property value is discarded.
        If Me.ContentTemplates IsNot Nothing Then
            Me.__Template_Masterhead = CType(Me.ContentTemplates("Masterhead"), ITemplate)
        End If
        ' A supplied template is instantiated inside the placeholder. Otherwise the placeholder
        ' keeps a whitespace literal as its default content.
        If Me.__Template_Masterhead IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(__ctrl, Me.__Template_Masterhead)
        Else
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager_Master1() As ScriptManager
        ' The ScriptManager is added as the form's first child, ahead of the UpdatePanel that
        ' depends on it.
        Dim __ctrl As ScriptManager = New ScriptManager()
        Me.ScriptManager_Master1 = __ctrl
        __ctrl.ID = "ScriptManager_Master1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlalert1() As uicomponents_alerts_ascx
        Dim __ctrl As uicomponents_alerts_ascx = New uicomponents_alerts_ascx()
        Me.alert1 = __ctrl
        ' Attaches the user control to the page before its properties are set, so it joins the
        ' page lifecycle like a declared control.
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "alert1"
        ' Tells the alerts control which module it serves. "PF" is passed as a fixed value here.
        __ctrl.CurrentModule = "PF"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblUserName() As Label
        Dim __ctrl As Label = New Label()
        Me.lblUserName = __ctrl
        ' The skin is applied before the ID and other properties are set, so any value assigned
        ' afterwards overrides the skin.
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "lblUserName"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtPassword() As HtmlInputPassword
        Dim __ctrl As HtmlInputPassword = New HtmlInputPassword()
        Me.txtPassword = __ctrl
        ' Writes the type attribute explicitly so the rendered input carries type="password".
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "password")
        __ctrl.ID = "txtPassword"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnContinue() As HtmlButton
        Dim __ctrl As HtmlButton = New HtmlButton()
        Me.btnContinue = __ctrl
        __ctrl.ID = "btnContinue"
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' The button's caption is a literal child, rendered as the button's inner content.
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Continue"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnIdleTime() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnIdleTime = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnIdleTime"
        ' The hidden idle-time field starts empty on every build. Any value comes from a postback
        ' or from code that runs later.
        __ctrl.Value = ""
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblHospital() As HtmlGenericControl
        ' Renders as an h1 whose literal child is the default text. Code that sets InnerText or
        ' InnerHtml replaces that literal.
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("h1")
        Me.lblHospital = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "HospName")
        __ctrl.ID = "lblHospital"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px; margin-top: 5px;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Hospital Name"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblHospitalAddress() As HtmlGenericControl
        ' An h2 for the address. It is explicitly Visible, so it renders unless code turns it off
        ' later.
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("h2")
        Me.lblHospitalAddress = __ctrl
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "HospAddress")
        __ctrl.ID = "lblHospitalAddress"
        __ctrl.Visible = True
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px;margin-left: 10px;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Address, City, State. 12345678"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblModuleTitle() As HtmlGenericControl
        ' An h1 that holds the module title. Its default text remains unless replaced.
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("h1")
        Me.lblModuleTitle = __ctrl
        __ctrl.ID = "lblModuleTitle"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ModuleName")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Patient Feedback"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlspnFrom() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.spnFrom = __ctrl
        ' Controls built inside the UpdatePanel template get TemplateControl set explicitly, so
        ' they resolve URLs and resources against this master rather than the template container.
        __ctrl.TemplateControl = Me
        __ctrl.ID = "spnFrom"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName DateSearch")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0px;" & vbCrLf & "                        padding-right: 0px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Plain caption for the "from" part of the date search; the date inputs themselves are not
        ' among these children.
        __parser.AddParsedSubObject(New LiteralControl("From"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.Span1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Span1"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName DateSearch")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0px;" & vbCrLf & "                        padding-right: 0px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        ' Caption for the "to" part of the date search. It shares its class and style with
        ' spnFrom.
        __parser.AddParsedSubObject(New LiteralControl("To"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpnOPD() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.SpnOPD = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "SpnOPD"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName filter")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 0px; padding-right: 0px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("OPD"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlddlOPD() As DropDownList
        ' Filter list with no items here, so any options must be added by other code before it
        ' shows choices.
        Dim __ctrl As DropDownList = New DropDownList()
        Me.ddlOPD = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ddlOPD"
        __ctrl.CssClass = "filter"
        ' The 3S short literal gives the same tab index as the other filter lists, so browsers
        ' order them by their position in the document.
        __ctrl.TabIndex = 3S
        ' Width is a Unit, so it renders as a 10% inline width.
        __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpnSpecialty() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.SpnSpecialty = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "SpnSpecialty"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName filter")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default;" & vbCrLf & "                        margin-left: 0px; padding-right: 3px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Department"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlddlDepatrments() As DropDownList
        ' Department filter list, built empty like ddlOPD.
        Dim __ctrl As DropDownList = New DropDownList()
        Me.ddlDepatrments = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ddlDepatrments"
        __ctrl.CssClass = "filter"
        __ctrl.TabIndex = 3S
        ' Width goes through a raw style attribute rather than the Width property. It renders as
        ' inline style but cannot be read back through Width.
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 10%;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpan2() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.Span2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Span2"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px;" & vbCrLf & "                        padding-right: 25px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Status"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSpan3() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("span")
        Me.Span3 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "Span3"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName Action")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl("Group"))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlddlGroup() As DropDownList
        ' Group filter list, built empty. It uses the "Action" class instead of "filter".
        Dim __ctrl As DropDownList = New DropDownList()
        Me.ddlGroup = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "ddlGroup"
        __ctrl.CssClass = "Action"
        __ctrl.TabIndex = 3S
        __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control4() As ListItem
        ' Only Text is set, and ListItem.Value falls back to Text, so this item posts back the
        ' value "All".
        Dim __ctrl As ListItem = New ListItem()
        __ctrl.Text = "All"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control5() As ListItem
        Dim __ctrl As ListItem = New ListItem()
        __ctrl.Text = "Pending"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As ListItem
        Dim __ctrl As ListItem = New ListItem()
        __ctrl.Text = "Verified"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As ListItem
        Dim __ctrl As ListItem = New ListItem()
        __ctrl.Text = "Unverified"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As ListItem
        Dim __ctrl As ListItem = New ListItem()
        __ctrl.Text = "Cancelled"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As ListItem
        Dim __ctrl As ListItem = New ListItem()
        __ctrl.Text = "Closed"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As ListItemCollection)
        Dim allItem As ListItem = Me.__BuildControl__control4()
        __ctrl.Add(allItem)
        Dim pendingItem As ListItem = Me.__BuildControl__control5()
        __ctrl.Add(pendingItem)
        Dim verifiedItem As ListItem = Me.__BuildControl__control6()
        __ctrl.Add(verifiedItem)
        Dim unverifiedItem As ListItem = Me.__BuildControl__control7()
        __ctrl.Add(unverifiedItem)
        Dim cancelledItem As ListItem = Me.__BuildControl__control8()
        __ctrl.Add(cancelledItem)
        Dim closedItem As ListItem = Me.__BuildControl__control9()
        __ctrl.Add(closedItem)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlcmbStatus() As DropDownList
        ' Status filter list. Unlike the other lists it gets its six items at build time.
        Dim __ctrl As DropDownList = New DropDownList()
        Me.cmbStatus = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me.Page)
        __ctrl.ID = "cmbStatus"
        __ctrl.TabIndex = 3S
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 90px")
        ' Items are added after the skin is applied, so the skin cannot override them.
        Me.__BuildControl__control3(__ctrl.Items)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlchkPatientFeedBack() As HtmlInputCheckBox
        Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
        Me.chkPatientFeedBack = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        __ctrl.ID = "chkPatientFeedBack"
        ' Inline percentage margins place the checkbox relative to its container width.
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-right: 1%;vertical-align: middle;margin-left: 2%;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnDocCode() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnDocCode = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnDocCode"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControldivReportMenuSelector() As HtmlGenericControl
        ' An empty div apart from whitespace literals, serving as a container for menu content.
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        Me.divReportMenuSelector = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "divReportMenuSelector"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "CommonMenuSelector LGBorder LGShadow ac-container")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnType() As HtmlInputHidden
        Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
        Me.hdnType = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnType"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim fromSpan As HtmlGenericControl = Me.__BuildControlspnFrom()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(fromSpan)
        Dim toSpan As HtmlGenericControl = Me.__BuildControlSpan1()
        __parser.AddParsedSubObject(toSpan)
        Dim opdSpan As HtmlGenericControl = Me.__BuildControlSpnOPD()
        __parser.AddParsedSubObject(opdSpan)
        Dim opdList As DropDownList = Me.__BuildControlddlOPD()
        __parser.AddParsedSubObject(opdList)
        Dim specialtySpan As HtmlGenericControl = Me.__BuildControlSpnSpecialty()
        __parser.AddParsedSubObject(specialtySpan)
        Dim departmentList As DropDownList = Me.__BuildControlddlDepatrments()
        __parser.AddParsedSubObject(departmentList)
        Dim statusSpan As HtmlGenericControl = Me.__BuildControlSpan2()
        __parser.AddParsedSubObject(statusSpan)
        Dim groupSpan As HtmlGenericControl = Me.__BuildControlSpan3()
        __parser.AddParsedSubObject(groupSpan)
        Dim groupList As DropDownList = Me.__BuildControlddlGroup()
        __parser.AddParsedSubObject(groupList)
        Dim statusList As DropDownList = Me.__BuildControlcmbStatus()
        __parser.AddParsedSubObject(statusList)
        Dim feedbackCheck As HtmlInputCheckBox = Me.__BuildControlchkPatientFeedBack()
        __parser.AddParsedSubObject(feedbackCheck)
        Dim docCodeHidden As HtmlInputHidden = Me.__BuildControlhdnDocCode()
        __parser.AddParsedSubObject(docCodeHidden)
        Dim menuSelectorDiv As HtmlGenericControl = Me.__BuildControldivReportMenuSelector()
        __parser.AddParsedSubObject(menuSelectorDiv)
        Dim typeHidden As HtmlInputHidden = Me.__BuildControlhdnType()
        __parser.AddParsedSubObject(typeHidden)
        ' Replaces the container's default child rendering with __Render__control2, so children
        ' appear only where that method places them.
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
    End Sub

    ''' <summary>
    ''' Writes the panel content by interleaving resource slices and literals with children by
    ''' index. The slices are contiguous, with each offset equal to the previous offset plus its
    ''' length: 0+596=596, 596+400=996, 996+357=1353, 1353+307=1660 and so on. Inserting or removing
    ''' a slice therefore shifts every later offset. The last argument marks the slice as
    ''' ASCII-only.
    ''' </summary>
    Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 0, 596, True)
        parameterContainer.Controls(0).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 596, 400, True)
        parameterContainer.Controls(1).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 996, 357, True)
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(" ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(9).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 1353, 307, True)
        parameterContainer.Controls(10).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 1660, 1056, True)
        ' The display name is UserRealName when its trimmed length is above zero, otherwise
        ' UserName, in proper case. IIf evaluates both branches, so both session values are read
        ' every time.
        __w.Write(StrConv(CStr(IIf(Session("UserRealName").ToString().Trim().Length > 0, Session("UserRealName"), Session("UserName"))), VbStrConv.ProperCase, 0))
        __w.Write("</span><br />" & vbCrLf & "                            <span class=""TextNormal"">" & vbCrLf & "                                ")
        ' The designation is proper-cased as well, so a value of "WARD NURSE" is written as "Ward
        ' Nurse".
        __w.Write(StrConv(CStr(Session("Designation")), VbStrConv.ProperCase, 0))
        Me.WriteUTF8ResourceString(__w, 2716, 638, True)
        ' The same name expression runs again because the name appears in a second place in the
        ' markup.
        __w.Write(StrConv(CStr(IIf(Session("UserRealName").ToString().Trim().Length > 0, Session("UserRealName"), Session("UserName"))), VbStrConv.ProperCase, 0))
        __w.Write("</span>" & vbCrLf & "                    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "                </div>" & vbCrLf & "                <div id=""DivServerTime"" style=""right: 13%"">" & vbCrLf & "                     <span id='spnServerDate' class='ServerDate'>")
        ' The date is written with a two-digit day, full weekday name, abbreviated month and
        ' four-digit year. The invariant culture keeps English names whatever the server's
        ' culture.
        __w.Write(DateTime.Today.ToString("dd dddd, MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
        __w.Write("  </span>        " & vbCrLf & "                     <span id='spnServerTime' class='ServerTime'>")
        ' Twelve-hour time with an AM/PM designator, fixed at render time. The text only changes
        ' when the panel renders again.
        __w.Write(DateTime.Now.ToString("hh:mm tt", System.Globalization.CultureInfo.InvariantCulture))
        Me.WriteUTF8ResourceString(__w, 3354, 464, True)
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
        parameterContainer.Controls(13).RenderControl(__w)
        __w.Write(vbCrLf & "                <input type=""button"" id=""btnShow0"" class=""NewButton"" value=""Generate All"" tabindex=""4""" & vbCrLf & "                    style=""display: none"" />" & vbCrLf & "                " & vbCrLf & "            ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatepanel_Master1() As UpdatePanel
        Dim __ctrl As UpdatePanel = New UpdatePanel()
        Me.Updatepanel_Master1 = __ctrl
        ' The panel's content is a CompiledTemplateBuilder over __BuildControl__control2. The
        ' filter controls are therefore created when the panel instantiates its template, not in
        ' this method.
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        __ctrl.ID = "Updatepanel_Master1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlmenuContainer() As HtmlGenericControl
        Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("section")
        Me.menuContainer = __ctrl
        ' The section carries the same ac-container class as divReportMenuSelector and starts with
        ' only whitespace inside.
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ac-container")
        __ctrl.ID = "menuContainer"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlToolBar1() As uicomponents_toolbar_ascx
        Dim __ctrl As uicomponents_toolbar_ascx = New uicomponents_toolbar_ascx()
        Me.ToolBar1 = __ctrl
        __ctrl.InitializeAsUserControl(Me.Page)
        __ctrl.ID = "ToolBar1"
        ' The toolbar is configured to hide automatically and to show captions. These settings are
        ' assigned after InitializeAsUserControl, like the alert control's.
        __ctrl.Autohide = True
        __ctrl.ShowCaption = True
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlDoctorContentPlaceHolder() As ContentPlaceHolder
        ' Mirrors __BuildControlMasterhead, including the rule that a ContentTemplates lookup
        ' overrides any template set earlier.
        Dim __ctrl As ContentPlaceHolder = New ContentPlaceHolder()
        Me.DoctorContentPlaceHolder = __ctrl
        __ctrl.ID = "DoctorContentPlaceHolder"
        If Me.ContentTemplates IsNot Nothing Then
            Me.__Template_DoctorContentPlaceHolder = CType(Me.ContentTemplates("DoctorContentPlaceHolder"), ITemplate)
        End If
        If Me.__Template_DoctorContentPlaceHolder IsNot Nothing Then
            Me.InstantiateInContentPlaceHolder(__ctrl, Me.__Template_DoctorContentPlaceHolder)
        Else
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        ' Adds the form's children at fixed indexes: ScriptManager 0, alert1 1, lblUserName 2,
        ' txtPassword 3, btnContinue 4, hdnIdleTime 5, lblHospital 6, lblHospitalAddress 7,
        ' lblModuleTitle 8, Updatepanel_Master1 9, menuContainer 10, ToolBar1 11 and
        ' DoctorContentPlaceHolder 12. __Renderform1 renders them by these positions.
        Dim __ctrl As HtmlForm = New HtmlForm()
        Me.form1 = __ctrl
        __ctrl.ID = "form1"
        Dim scriptManager As ScriptManager = Me.__BuildControlScriptManager_Master1()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(scriptManager)
        Dim alertControl As uicomponents_alerts_ascx = Me.__BuildControlalert1()
        __parser.AddParsedSubObject(alertControl)
        Dim userNameLabel As Label = Me.__BuildControllblUserName()
        __parser.AddParsedSubObject(userNameLabel)
        Dim passwordInput As HtmlInputPassword = Me.__BuildControltxtPassword()
        __parser.AddParsedSubObject(passwordInput)
        Dim continueButton As HtmlButton = Me.__BuildControlbtnContinue()
        __parser.AddParsedSubObject(continueButton)
        Dim idleTimeHidden As HtmlInputHidden = Me.__BuildControlhdnIdleTime()
        __parser.AddParsedSubObject(idleTimeHidden)
        Dim hospitalHeading As HtmlGenericControl = Me.__BuildControllblHospital()
        __parser.AddParsedSubObject(hospitalHeading)
        Dim hospitalAddressHeading As HtmlGenericControl = Me.__BuildControllblHospitalAddress()
        __parser.AddParsedSubObject(hospitalAddressHeading)
        Dim moduleTitleHeading As HtmlGenericControl = Me.__BuildControllblModuleTitle()
        __parser.AddParsedSubObject(moduleTitleHeading)
        Dim updatePanel As UpdatePanel = Me.__BuildControlUpdatepanel_Master1()
        __parser.AddParsedSubObject(updatePanel)
        Dim menuSection As HtmlGenericControl = Me.__BuildControlmenuContainer()
        __parser.AddParsedSubObject(menuSection)
        Dim toolBar As uicomponents_toolbar_ascx = Me.__BuildControlToolBar1()
        __parser.AddParsedSubObject(toolBar)
        Dim doctorPlaceHolder As ContentPlaceHolder = Me.__BuildControlDoctorContentPlaceHolder()
        __parser.AddParsedSubObject(doctorPlaceHolder)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Renderform1))
        Return __ctrl
    End Function

    ''' <summary>
    ''' Renders the form body. Its resource slices continue the chain from the panel renderer, for
    ''' example 3818+450=4268, 4268+262=4530 and 4530+409=4939.
    ''' </summary>
    Private Sub __Renderform1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 3818, 450, True)
        parameterContainer.Controls(2).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 4268, 262, True)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                    </td>" & vbCrLf & "                </tr>" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        ")
        parameterContainer.Controls(4).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 4530, 409, True)
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "        <div id=""DivProductLogo"">" & vbCrLf & "            <img src=""../Img/")
        ' The logo file name is appended to "../Img/", so the image path is resolved relative to
        ' the requesting page's URL.
        __w.Write(AssemblyInfo.GetProductLogo())
        __w.Write(""" style=""height: 57px; padding-left: 7px;"" border=""0"" />" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""DivHospitalInfo"">" & vbCrLf & "            ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "            ")
        parameterContainer.Controls(8).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 4939, 445, True)
        parameterContainer.Controls(9).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 5384, 513, True)
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "    </div>" & vbCrLf & "    ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "    ")
        parameterContainer.Controls(12).RenderControl(__w)
        __w.Write(vbCrLf & "    <div id=""FooterDiv"" class='")
        ' The license type becomes the footer div's CSS class, so styling can differ per license.
        __w.Write(AssemblyInfo.GetLicenseType())
        __w.Write("'>" & vbCrLf & "        <p>" & vbCrLf & "            ")
        ' The footer note is written as returned, without encoding.
        __w.Write(AssemblyInfo.GetApplicationFooterNote())
        __w.Write(vbCrLf & "        </p>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""divShorcuts"" style=""display: none"">" & vbCrLf & "    </div>" & vbCrLf & "    ")
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As pf_pfeedbackhome_master)
        Dim masterheadPlaceHolder As ContentPlaceHolder = Me.__BuildControlMasterhead()
        Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        __parser.AddParsedSubObject(masterheadPlaceHolder)
        Dim mainForm As HtmlForm = Me.__BuildControlform1()
        __parser.AddParsedSubObject(mainForm)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        ' The first slice, 25727 bytes long, is the only one written with the ASCII-only flag
        ' False. The following slices start at 5897+25727=31624 and 31624+956=32580.
        Me.WriteUTF8ResourceString(__w, 5897, 25727, False)
        ' Request("DoCode") searches the query string, form, cookies and server variables in turn.
        ' The value is HTML-encoded so characters such as < and quotes are written as entities,
        ' and a missing value writes nothing.
        __w.Write(HttpUtility.HtmlEncode(Me.Request("DoCode")))
        Me.WriteUTF8ResourceString(__w, 31624, 956, True)
        __w.Write(HttpUtility.HtmlEncode(Me.Request("DoCode")))
        Me.WriteUTF8ResourceString(__w, 32580, 32693, True)
        ' The Masterhead content is rendered at the end of the head, after all of the head's
        ' static markup.
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</head>" & vbCrLf & "<body id='FullPage'>" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    <p>" & vbCrLf & "        &nbsp;</p>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    ''' <summary>
    ''' Page_Load is wired by Handles, so automatic wire-up stays off; otherwise it would run twice.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        ' The base initialization runs first. The resource pointer is set before the tree is
        ' built, so every render delegate can read its slices.
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        ' The full control tree exists after this call, before the page runs its Init and Load
        ' events.
        Me.__BuildControlTree(Me)
    End Sub

End Class

End Namespace
