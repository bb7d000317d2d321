' Master page that checks the session on every load. On the first request it fills the OPD type,
' department and group dropdowns, shows the hospital name, address and module title, and builds
' the side menu HTML and the toolbar buttons. Each fill method catches its own exceptions, logs
' them through GenFunction and shows a client-side error through RunScript, so one failing source
' does not stop the others. The doctor code comes from Session("DoCode") into a hidden field.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Linq
Imports System.Web

Partial Public Class PF_PFeedBackHomeMaster
    Inherits System.Web.UI.MasterPage

#Region "DROP DOWN LIST"

    ''Declarations

    Dim objGenFun As New GenFunction

    ''' <summary>
    ''' The session is checked both before and after the first-load work. hdnType is reset to "I" on
    ''' every request, including postbacks.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ''Checking Application Session
        objGenFun.CheckSession()
        hdnType.Value = "I"

        If Len(Session("UserCode")) <= 0 Then
        End If
        ' Binding happens only on the first request, because calling DataBind again on a postback
        ' would replace the dropdown items and lose what the user selected.
        If Not IsPostBack Then
            ''If the Doctor code is not on hidden field, set it from the selected doctor from the previous page
            If hdnDocCode.Value.Trim.Length = 0 Then
                hdnDocCode.Value = CType(Session("DoCode"), String)
            End If
            fillOPDTypes()
            fillDepartments()


            FillHospitalInfo()
            LoadMenu()
            loadGroups()
            ' On a mobile device the feedback checkbox starts checked. It is only set here, so the
            ' user's later choice survives postbacks.
            If objGenFun.IsDeviceMobile Then
                chkPatientFeedBack.Checked = True
            End If


        End If

        objGenFun.CheckSession()
    End Sub


    ''' <summary>
    ''' Returns True once the dropdown is bound. On any exception it logs the error, shows an error
    ''' popup and returns False.
    ''' </summary>
    Public Function fillOPDTypes() As Boolean
        Dim dtMaster As New DataTable
        Dim objSettingsBLL As New Cylaza.Mediware.CAS.Domain.SettingsBLL
        Dim objPatientFeedbackBLL As New Cylaza.Mediware.CAS.Domain.PatientFeedBackBLL
        Dim IsSuccess As Boolean = False
        Try
            ' The second argument is a SQL condition fragment that keeps only OPD types whose
            ' status is 'Y'.
            dtMaster = objPatientFeedbackBLL.GetOPDTypes("", " AND  OPDMASTER.OPDC_STATUS = 'Y' ")

            ddlOPD.DataSource = dtMaster
            ddlOPD.DataTextField = "OPDC_DESC"
            ddlOPD.DataValueField = "OPDC_CODE"
            ddlOPD.DataBind()
            ' The placeholder is inserted after binding, so it sits at index 0 and real entries
            ' start at index 1. Its text and value are both "..Select..".
            ddlOPD.Items.Insert(0, "..Select..")

            IsSuccess = True


        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill OPD Types.');")
            IsSuccess = False
        End Try
        Return IsSuccess
    End Function

    ''' <summary>
    ''' Uses the same True/False and error pattern as fillOPDTypes.
    ''' </summary>
    Private Function loadGroups() As Boolean
        Dim dtMaster As New DataTable
        Dim objPatientFeedbackBLL As New Cylaza.Mediware.CAS.Domain.PatientFeedBackBLL
        Dim IsSuccess As Boolean = False
        Try

            ' Keeps active groups ('Y') that PFGROUPRIGHTS grants to any employee linked to the
            ' current user in USEREMPLINK. Single quotes in the user code are doubled so the value
            ' stays inside its SQL literal, for example ab'c becomes ab''c.
            dtMaster = objPatientFeedbackBLL.GetAssignedGroups("", " AND FBGROUP.GRC_STATUS = 'Y'   AND GR_CODE IN (SELECT GR_CODE FROM PFGROUPRIGHTS WHERE   EM_CODE IN (SELECT EM_CODE  FROM USEREMPLINK WHERE US_CODE = '" & Replace(CStr(Session("UserCode")), "'", "''") & "'))  ")


            ddlGroup.DataSource = dtMaster
            ddlGroup.DataTextField = "GRC_DESC"
            ddlGroup.DataValueField = "GR_CODE"
            ddlGroup.DataBind()
            ddlGroup.Items.Insert(0, "..Select..")


            IsSuccess = True


        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Groups.');")
            IsSuccess = False
        End Try
        Return IsSuccess
    End Function

    ''' <summary>
    ''' Unlike the other two fills, it passes an empty filter, so departments are not limited by
    ''' status.
    ''' </summary>
    Public Function fillDepartments() As Boolean
        Dim dtMaster As New DataTable
        Dim objSpecialityBLL As New Cylaza.Mediware.CAS.Domain.SpecialityBLL
        Dim objHouseKeeping As New Cylaza.Mediware.CAS.Domain.HouseKeepingBLL
        Dim IsSuccess As Boolean = False
        Try

            dtMaster = objHouseKeeping.GetDepartment("")

            ddlDepatrments.DataSource = dtMaster
            ddlDepatrments.DataTextField = "DPC_DESC"
            ddlDepatrments.DataValueField = "DP_CODE"
            ddlDepatrments.DataBind()
            ddlDepatrments.Items.Insert(0, "..Select..")


            IsSuccess = True


        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Fill Departments.');")
            IsSuccess = False
        End Try
        Return IsSuccess
    End Function

#End Region


    ''' <summary>
    ''' Fills the header labels. A non-central hospital uses its own record. A central one looks up
    ''' the multi-hospital row for the session's HoCode. Either way, the address lines are joined
    ''' with ", ".
    ''' </summary>
    Private Sub FillHospitalInfo()
        Dim objDoctorBll As New DoctorBLL
        Dim objDoctorDto As New DoctorDto
        Dim objCriteria As Criteria
        Dim dt As DataTable
        Dim objHospitalDto As New HospitalDto
        Dim Hbll As New HospitalBLL
        Dim CObll As New MultiHospitalBLL
        Dim objSpecialityBL As New SpecialityBLL
        Dim objSpecialityDto As New SpecialityDto
        objCriteria = New Criteria()
        ' The criteria object has no conditions, so this takes the first hospital record returned.
        objHospitalDto = Hbll.Retrieve(objCriteria).ElementAtOrDefault(0)
        ' The alert control's ping interval comes from the hospital's login validity setting.
        alert1.PingInterval = objHospitalDto.UserLoginValidityIntervel
        If objHospitalDto.CentralHospital = False Then
            lblHospital.InnerText = objHospitalDto.HospitalName
            Dim hospAddress As String = ""
            ' Blank address lines are skipped, so the joiner only appears between non-empty parts.
            ' For example, "12 Main", "", "Town", "" gives "12 Main, Town".
            If objHospitalDto.HospitalAddress1.Trim.Length > 0 Then
                hospAddress = objHospitalDto.HospitalAddress1.Trim
            End If
            If objHospitalDto.HospitalAddress2.Trim.Length > 0 Then
                If hospAddress.Length > 0 Then
                    hospAddress = hospAddress & ", " & objHospitalDto.HospitalAddress2.Trim
                Else
                    hospAddress = objHospitalDto.HospitalAddress2.Trim
                End If

            End If
            If objHospitalDto.HospitalAddress3.Trim.Length > 0 Then
                If hospAddress.Length > 0 Then
                    hospAddress = hospAddress & ", " & objHospitalDto.HospitalAddress3.Trim
                Else
                    hospAddress = objHospitalDto.HospitalAddress3.Trim
                End If
            End If

            If objHospitalDto.HospitalAddress4.Trim.Length > 0 Then
                If hospAddress.Length > 0 Then
                    hospAddress = hospAddress & ", " & objHospitalDto.HospitalAddress4.Trim
                Else
                    hospAddress = objHospitalDto.HospitalAddress4.Trim
                End If
            End If
            lblHospitalAddress.InnerText = hospAddress
        Else
            ' The same criteria object is reused after Clear, so only the MH_Code condition
            ' applies.
            objCriteria.Clear()
            objCriteria.Add("MH_Code", "=", Me.Session.Item("HoCode").ToString, "")
            dt = CObll.RetrieveAsDt(objCriteria)
            If IsNothing(dt) = False Then
                If dt.Rows.Count > 0 Then
                    lblHospital.InnerText = dt.Rows(0).Item("MultiHospitalName")
                    Dim hospAddress As String = ""
                    ' Only DBNull columns are skipped here, so an empty string still adds a ", ".
                    If IsDBNull(dt.Rows(0).Item("MultiAddress1")) = False Then
                        hospAddress = dt.Rows(0).Item("MultiAddress1")
                    End If
                    If IsDBNull(dt.Rows(0).Item("MultiAddress2")) = False Then
                        If hospAddress.Length > 0 Then
                            hospAddress = hospAddress & ", " & dt.Rows(0).Item("MultiAddress2")
                        Else
                            hospAddress = dt.Rows(0).Item("MultiAddress2")
                        End If
                    End If
                    If IsDBNull(dt.Rows(0).Item("MultiAddress3")) = False Then
                        If hospAddress.Length > 0 Then
                            hospAddress = hospAddress & ", " & dt.Rows(0).Item("MultiAddress3")
                        Else
                            hospAddress = dt.Rows(0).Item("MultiAddress3")
                        End If

                    End If
                    If IsDBNull(dt.Rows(0).Item("MultiAddress4")) = False Then
                        If hospAddress.Length > 0 Then
                            hospAddress = hospAddress & ", " & dt.Rows(0).Item("MultiAddress4")
                        Else
                            hospAddress = dt.Rows(0).Item("MultiAddress4")
                        End If
                    End If
                    ' Removes a trailing joiner left by empty columns. For example, "A" then ""
                    ' gives "A, ". Trim makes it "A," and TrimEnd(",") gives "A".
                    lblHospitalAddress.InnerText = hospAddress.Trim.TrimEnd(",")
                End If
            End If
        End If
        Dim menubll As New MenuBLL
        ' The module title comes from the "PF" module row, and only when its MODL_NAME is not
        ' null.
        Dim dtModuleName As DataTable = menubll.GetModuleName("PF")
        If dtModuleName.Rows.Count > 0 Then
            If IsDBNull(dtModuleName.Rows(0).Item("MODL_NAME")) = False Then
                lblModuleTitle.InnerText = dtModuleName.Rows(0).Item("MODL_NAME")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the accordion menu as one HTML string and collects toolbar buttons from the user's
    ''' menu rows. On an exception it logs the error and shows a popup, leaving the container as it
    ''' was.
    ''' </summary>
    Private Sub LoadMenu()
        Dim bllobj As New MenuBLL
        Dim dtMenu = New DataTable
        Dim URLMenu As String = ""
        Dim prvgrpmenu As Integer
        Dim s As New System.Text.StringBuilder
        Dim MenuUrlTemp As String = ""
        Dim lstToolButton As New List(Of ToolBarButton)
        Dim objToolBtn As ToolBarButton
        Try


            dtMenu = bllobj.GetUserMenuData(CType(Session("HoCode"), String), CType(Session("UserCode"), String), CType(Session("UserName"), String), "PF", "E,R", "MM")

            ' The "Menu" header is written only when there is at least one row.
            If dtMenu.Rows.Count > 0 Then
                s.AppendLine("<div class='MenuToolDiv'>")
                s.AppendLine("<img src='../img/CommonMenuSeletorWhite.png' style='vertical-align: middle; height: 20px;padding: 5px;'> Menu")
                s.AppendLine("</div>")

            End If
            ' A new group block opens whenever MenuGroupId differs from the previous row's value,
            ' so rows must arrive sorted by group or a group will appear more than once.
            For Each dr As DataRow In dtMenu.Select()
                If prvgrpmenu <> dr("MenuGroupId") Then
                    ' prvgrpmenu starts at 0, so nothing is closed before the first group. Each
                    ' later change closes the previous article and div first.
                    If prvgrpmenu > 0 Then
                        s.AppendLine("</article>")
                        s.AppendLine("</div>")
                    End If
                    s.AppendLine("<div class='divMenuGroup'>")
                    ' Every group's radio input shares the name "accordion", so only one group can
                    ' be checked at a time.
                    s.AppendLine("<input id='ac-" & dr("MenuGroupId") & "' name='accordion' type='radio' />")

                    s.AppendLine("<label class='GroupTitle' for='ac-" & dr("MenuGroupId") & "'>" & dr("MenuGroup") & "</label>")

                    s.AppendLine("<article class='ac-medium'>")
                End If

                MenuUrlTemp = dr("MenuUrl")
                ' The query string uses "?" unless the URL already has one. For example, with
                ' MenuId 5, ReportCode 0, group 2 and module PF, "Feed.aspx" becomes
                ' "Feed.aspx?Nsubmenuid=5&Submenuid=2&Module=PF", while "Feed.aspx?x=1" becomes
                ' "Feed.aspx?x=1&Nsubmenuid=5&Submenuid=2&Module=PF".
                If dr("MenuUrl").ToString.IndexOf("?") > -1 Then
                    MenuUrlTemp = dr("MenuUrl") & "&"
                Else
                    MenuUrlTemp = dr("MenuUrl") & "?"
                End If

                MenuUrlTemp = MenuUrlTemp & "Nsubmenuid=" & dr("MenuId")

                ' The Code parameter is added only when ReportCode is greater than zero.
                If dr("ReportCode") > 0 Then
                    MenuUrlTemp = MenuUrlTemp & "&Code=" & dr("ReportCode")
                End If
                MenuUrlTemp = MenuUrlTemp & "&Submenuid=" & dr("MenuGroupId")
                MenuUrlTemp = MenuUrlTemp & "&Module=" & dr("Module")

                ' The ExtUrl class is added when "exturl" appears anywhere after the first
                ' character of the URL, ignoring case. The client reads the target from data-url.
                s.AppendLine("<div id='" & dr("MenuId") & "' data-url='" & MenuUrlTemp & "' class='SMenu " & IIf((MenuUrlTemp.ToLower.IndexOf("exturl") > 0), "ExtUrl", "") & "'>" & dr("MenuName") & "</div>")
                ' Only rows flagged "Y" also become toolbar buttons, reusing the same URL, id and
                ' caption.
                If dr("WMC_TOOLBUTTON") = "Y" Then
                    objToolBtn = New ToolBarButton
                    objToolBtn.ButtonCaption = dr("MenuName")
                    objToolBtn.ButtonUrl = MenuUrlTemp
                    objToolBtn.ButtonId = dr("MenuId")
                    objToolBtn.ButtonTooltip = dr("MenuName")
                    lstToolButton.Add(objToolBtn)
                End If

                prvgrpmenu = dr("MenuGroupId")

            Next
            ' Closes the last open group, which the loop never closes itself.
            If prvgrpmenu > 0 Then
                s.AppendLine("</article>")
                s.AppendLine("</div>")
            End If
            If dtMenu.Rows.Count > 0 Then
                Me.menuContainer.InnerHtml = s.ToString()
            Else
                Me.menuContainer.InnerHtml = "<div style='margin-top:10px;padding-left:10px;font-size:12px;'>There is no menu available for you. You have no rights !</div>"
            End If
            ' The list is assigned even when it is empty, so the toolbar always gets a list from
            ' this page.
            ToolBar1.ToolButtonList = lstToolButton



        Catch ex As Exception
            Dim objGenFun As New GenFunction
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Load Menu.');")
        End Try

    End Sub
    ''' <summary>
    ''' Registers a script to run on the client. When addScriptTag is True it wraps the script in a
    ''' jQuery ready handler instead.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' The key combines a timestamp with a random number, so blocks registered in the same
        ' second get different keys and are not dropped as duplicates. The final True makes
        ' ScriptManager add the script tags.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
End Class
