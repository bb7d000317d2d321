Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' The master page's jobs, through the site that ./run-tests serves (PF_URL) from the folder
''' PF_ROOT: each test signs in through the stand-in, fetches PF/Default.aspx and reads the HTML. A
''' test that changes the database puts it back.
''' </summary>
Public Class MasterPageTests

    ''' <summary>
    ''' The base URL ends in "/", since the tests append paths such as "stubs/Login.aspx" with no
    ''' leading slash.
    ''' </summary>
    Private Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("PF_URL"), "http://127.0.0.1:8080/")
    ''' <summary>
    ''' This must be the folder the server runs from; otherwise Execute and the log check touch
    ''' files that the pages never read.
    ''' </summary>
    Private Shared ReadOnly Root As String = If(Environment.GetEnvironmentVariable("PF_ROOT"), "../src")
    Private Const User As String = "UserCode=U001&UserName=admin&UserRealName=john%20smith&Designation=feedback%20officer&HoCode=1&DoCode=D7"
    ''' <summary>
    ''' This user agent holds none of the tokens in GenFunction's mobile pattern.
    ''' </summary>
    Private Const Desktop As String = "Mozilla/5.0 (X11; Linux x86_64) Firefox/128.0"

    Private Shared Function Fetch(ByVal url As String, ByVal cookies As CookieContainer, Optional ByVal userAgent As String = Desktop) As HttpWebResponse
        Dim request As HttpWebRequest = CType(WebRequest.Create(Site & url), HttpWebRequest)
        request.CookieContainer = cookies
        ' With redirects off, the session check's 302 can be read, and the sign-in's Set-Cookie
        ' stays in the container for the next request.
        request.AllowAutoRedirect = False
        request.UserAgent = userAgent
        ' GetResponse throws a WebException on a status of 400 or above; a 302 comes back as a
        ' response.
        Return CType(request.GetResponse(), HttpWebResponse)
    End Function

    ''' <summary>Signs in with the given session values, then returns the HTML of PF/Default.aspx.</summary>
    Private Shared Function Page(Optional ByVal signIn As String = User, Optional ByVal query As String = "", Optional ByVal userAgent As String = Desktop) As String
        Dim cookies As New CookieContainer
        ' The sign-in response is closed unread; only the session cookie it leaves in cookies
        ' matters.
        Fetch("stubs/Login.aspx?" & signIn, cookies).Close()
        ' The query is appended right after the page name, so it must start with "?".
        Using response As HttpWebResponse = Fetch("PF/Default.aspx" & query, cookies, userAgent), reader As New StreamReader(response.GetResponseStream())
            Return reader.ReadToEnd()
        End Using
    End Function

    Private Shared Function Text(ByVal html As String, ByVal id As String) As String
        ' Controls inside the master get the ctl00_ prefix. The capture stops at the first "<", so
        ' it only reads elements that hold plain text. A missing id gives "".
        Return Regex.Match(html, "id=""ctl00_" & id & """[^>]*>([^<]*)<").Groups(1).Value.Trim()
    End Function

    Private Shared Function Options(ByVal html As String, ByVal id As String) As String()
        ' Singleline lets .*? cross line breaks, and the lazy match stops at the first </select>
        ' after the id, so options of later lists are left out.
        Dim list As String = Regex.Match(html, "id=""ctl00_" & id & """.*?</select>", RegexOptions.Singleline).Value
        Return Regex.Matches(list, "<option[^>]*>([^<]*)</option>").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    Private Shared Sub Execute(ByVal sql As String)
        ' Each call opens its own connection to the file, so a change is in the database before
        ' the next page request reads it.
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(Root, "App_Data", "Hospital.db"))
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Header_ShowsHospitalModuleTitleLogoFooterAndDate()
        Dim html As String = Page()
        Assert.Equal("City General Hospital", Text(html, "lblHospital"))
        Assert.Equal("12 Main Street, Riverside, Springfield 12345", Text(html, "lblHospitalAddress"))
        Assert.Equal("Patient Feedback System", Text(html, "lblModuleTitle"))
        Assert.Contains("<img src=""../Img/PFLogo.png""", html)
        Assert.Matches("<div id=""FooterDiv"" class='Licensed'>\s*<p>\s*Patient Feedback. All rights reserved.", html)
        Assert.Contains(DateTime.Today.ToString("dd dddd, MMM yyyy", CultureInfo.InvariantCulture), html)
    End Sub

    <Fact>
    Public Sub Header_OfACentralHospitalComesFromTheMultiHospitalRowOfTheSession()
        ' This changes every HOSPITAL row. The Finally block sets 'N' back even when an assertion
        ' fails, so other tests see a hospital that is not central.
        Execute("UPDATE HOSPITAL SET HO_CENTRAL = 'Y'")
        Try
            Dim html As String = Page()
            ' These names come from the MULTIHOSPITAL row, not from HOSPITAL.
            Assert.Equal("City General North Wing", Text(html, "lblHospital"))
            Assert.Equal("1 North Road, Northside", Text(html, "lblHospitalAddress"))
        Finally
            Execute("UPDATE HOSPITAL SET HO_CENTRAL = 'N'")
        End Try
    End Sub

    <Fact>
    Public Sub UserBlock_ShowsTheRealNameInProperCase_OrTheUserNameWhenItIsBlank()
        Dim html As String = Page()
        ' "john smith" and "feedback officer" come out as "John Smith" and "Feedback Officer".
        Assert.Matches("<span class=""UserName"">John Smith</span><br />\s*<span class=""TextNormal"">\s*Feedback Officer</span>", html)
        Assert.Contains("<span class=""LoggedUser"">John Smith</span>", html)
        ' A real name of two spaces counts as blank, so the user name is shown instead; "ward
        ' ADMIN" becomes "Ward Admin", which shows that the rest of each word is lowered.
        html = Page(User.Replace("UserName=admin&UserRealName=john%20smith", "UserName=ward%20ADMIN&UserRealName=%20%20"))
        Assert.Contains("<span class=""UserName"">Ward Admin</span>", html)
    End Sub

    <Fact>
    Public Sub FilterLists_HoldActiveOpdTypesAllDepartmentsAndTheUsersActiveGroups()
        Dim html As String = Page()
        ' Each list starts with the "..Select.." placeholder; the id is spelled ddlDepatrments, as
        ' the page writes it.
        Assert.Equal({"..Select..", "General OPD", "Specialist OPD"}, Options(html, "ddlOPD"))
        Assert.Equal({"..Select..", "Cardiology", "Orthopaedics", "Paediatrics"}, Options(html, "ddlDepatrments"))
        Assert.Equal({"..Select..", "Nursing Care", "Housekeeping"}, Options(html, "ddlGroup"))
        Assert.Equal({"All", "Pending", "Verified", "Unverified", "Cancelled", "Closed"}, Options(html, "cmbStatus"))
        Assert.Contains("id=""ctl00_ddlGroup"" tabindex=""3""", html)
        ' User U002 has no active groups, so only the placeholder is left.
        Assert.Equal({"..Select.."}, Options(Page(User.Replace("U001", "U002")), "ddlGroup"))
    End Sub

    <Fact>
    Public Sub Menu_ListsTheUsersItemsWithTheirUrls_AndTheToolbarButton()
        Dim html As String = Page()
        Assert.Contains("<label class='GroupTitle' for='ac-1'>Feedback</label>", html)
        Assert.Contains("<label class='GroupTitle' for='ac-2'>Reports</label>", html)
        ' Each data-url is the item's URL plus Nsubmenuid (the item id), Submenuid (the group id)
        ' and Module. Item 2's URL already holds "?Mode=V", so the values join with "&". Item 3's
        ' report code 5 appears as Code=5.
        Assert.Contains("<div id='1' data-url='FeedbackEntry.aspx?Nsubmenuid=1&Submenuid=1&Module=PF' class='SMenu '>Feedback Entry</div>", html)
        Assert.Contains("<div id='2' data-url='FeedbackList.aspx?Mode=V&Nsubmenuid=2&Submenuid=1&Module=PF' class='SMenu '>Verify Feedback</div>", html)
        Assert.Contains("<div id='3' data-url='FeedbackReport.aspx?Nsubmenuid=3&Code=5&Submenuid=2&Module=PF' class='SMenu '>Feedback Summary</div>", html)
        ' An external item points at ../Common/ExtUrl.aspx and gets the extra class ExtUrl.
        Assert.Contains("<div id='4' data-url='../Common/ExtUrl.aspx?Link=Survey&Nsubmenuid=4&Submenuid=2&Module=PF' class='SMenu ExtUrl'>Survey Portal</div>", html)
        Assert.DoesNotContain("Audit Trail", html)
        ' Only item 1 is a toolbar button. Its href shows &amp; because attribute values are
        ' HTML-encoded.
        Assert.Matches("<div id=""ctl00_ToolBar1"" class=""ToolBar ToolBarAutoHide"">\s*<a id=""1"" href=""FeedbackEntry.aspx\?Nsubmenuid=1&amp;Submenuid=1&amp;Module=PF"" title=""Feedback Entry"">Feedback Entry</a>\s*</div>", html)
        html = Page(User.Replace("U001", "U002"))
        Assert.Contains("There is no menu available for you. You have no rights !", html)
        ' The toolbar renders nothing for an empty button list, so even its id is absent.
        Assert.DoesNotContain("ctl00_ToolBar1", html)
    End Sub

    <Fact>
    Public Sub FailingLists_AreLoggedAndReportedOnce_WhileThePageRenders()
        Dim log As String = Path.Combine(Root, "App_Data", "ErrorLog.txt")
        ' Counting the lines first means only the lines written by this request are checked; a
        ' missing file counts as 0.
        Dim before As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)
        Dim html As String
        ' Renaming the two tables makes their list queries fail. The Finally block renames them
        ' back before any assertion, so a failed assertion never leaves the database broken.
        Execute("ALTER TABLE OPDMASTER RENAME TO OPDMASTER_GONE; ALTER TABLE DEPARTMENT RENAME TO DEPARTMENT_GONE")
        Try
            html = Page()
        Finally
            Execute("ALTER TABLE OPDMASTER_GONE RENAME TO OPDMASTER; ALTER TABLE DEPARTMENT_GONE RENAME TO DEPARTMENT")
        End Try
        Assert.Equal("City General Hospital", Text(html, "lblHospital"))
        Dim added As String() = File.ReadAllLines(log).Skip(before).ToArray()
        ' There is one line for each failing list. AddToLogFile folds line breaks into spaces, so
        ' each exception takes exactly one line.
        Assert.Equal(2, added.Length)
        Assert.Contains(added, Function(line) line.Contains("Method : fillOPDTypes , Exception:"))
        Assert.Contains(added, Function(line) line.Contains("Method : fillDepartments , Exception:"))
        Assert.Equal(1, Regex.Matches(html, Regex.Escape("ShowError('Error','Failed to Fill OPD Types.');")).Count)
        Assert.Equal(1, Regex.Matches(html, Regex.Escape("ShowError('Error','Failed to Fill Departments.');")).Count)
    End Sub

    <Fact>
    Public Sub SessionCheck_SendsToTheSignInPage_ThenThePageCarriesTheDoctorCodes()
        ' An empty container carries no session, so CheckSession redirects.
        Using response As HttpWebResponse = Fetch("PF/Default.aspx?DoCode=7", New CookieContainer)
            Assert.Equal(HttpStatusCode.Found, response.StatusCode)
            ' UrlEncode gives lowercase hex: "/" becomes %2f, "?" becomes %3f and "=" becomes %3d.
            Assert.Equal("/stubs/Login.aspx?ReturnUrl=%2fPF%2fDefault.aspx%3fDoCode%3d7", response.Headers("Location"))
        End Using
        ' The query value decodes to D"7'&x.
        Dim html As String = Page(query:="?DoCode=D%227%27%26x")
        ' The hidden field takes DoCode from the session, "D7", not from the query.
        Assert.Matches("id=""ctl00_hdnDocCode"" type=""hidden"" value=""D7""", html)
        Dim head As String = html.Substring(0, html.IndexOf("</head>"))
        ' The query value appears twice in the head, HTML-encoded: the double quote as &quot;, the
        ' apostrophe as &#39; and the ampersand as &amp;.
        Assert.Equal(2, Regex.Matches(head, Regex.Escape("'D&quot;7&#39;&amp;x'")).Count)
    End Sub

    <Fact>
    Public Sub FeedbackCheckbox_IsTickedForAPhoneBrowserOnly()
        Dim ticked As String = "id=""ctl00_chkPatientFeedBack""[^>]*checked"
        Assert.Matches(ticked, Page(userAgent:="Mozilla/5.0 (iPhone; CPU iPhone OS 17_0 like Mac OS X) Mobile/15E148 Safari/604.1"))
        Assert.DoesNotMatch(ticked, Page())
    End Sub

    <Fact>
    Public Sub ContentPage_FillsTheHeadAndTheFormPlaceholders()
        Dim html As String = Page()
        ' A missing title gives an index of -1, which is outside the range, so the test fails.
        Assert.InRange(html.IndexOf("<title>Patient Feedback</title>"), 0, html.IndexOf("</head>"))
        Assert.InRange(html.IndexOf("<h3 id=""PFHome"">"), html.IndexOf("<form"), html.IndexOf("</form>"))
    End Sub

    <Fact>
    Public Sub Alerts_PingAtTheHospitalsInterval_AndNotAtAllForZero()
        Dim html As String = Page()
        Assert.Contains("<div id=""ctl00_alert1"" class=""AlertBox"" data-module=""PF"">", html)
        ' HO_LOGINVALIDITY 20 gives "20 * 60000", a ping every 1,200,000 ms.
        Assert.Contains("}, 20 * 60000);</script>", html)
        Execute("UPDATE HOSPITAL SET HO_LOGINVALIDITY = 0")
        Try
            Assert.DoesNotContain("setInterval", Page())
        Finally
            ' The value is put back to 20, the one that the earlier assertion expects.
            Execute("UPDATE HOSPITAL SET HO_LOGINVALIDITY = 20")
        End Try
    End Sub

End Class
