Imports System.Collections
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web.UI
Imports Xunit

''' <summary>
''' The Loan Application Request page, through the site that test.sh starts at SITE_URL from the
''' web root SITE_ROOT, with the tests' own rows in the site's database.
''' </summary>
Public Class LoanApplicationRequestTests
    ''' <summary>
    ''' Both values are read from the environment once, and every test builds its URLs or file paths
    ''' from them.
    ''' </summary>
    Private Shared ReadOnly SiteUrl As String = Environment.GetEnvironmentVariable("SITE_URL")
    Private Shared ReadOnly SiteRoot As String = Environment.GetEnvironmentVariable("SITE_ROOT")
    Private ReadOnly client As New HttpClient()

    <Fact>
    Public Sub ShowsTheWholeForm()
        Dim html As String = GetPage("CustomerID=1&SubCustID=1")
        ' Singleline lets the dot cross line breaks, so the greedy match runs from the first form
        ' tag to the last closing one.
        Dim form As String = Regex.Match(html, "<form .*</form>", RegexOptions.Singleline).Value
        ' The option texts are compared in order, so reordering or renaming an option fails this
        ' check.
        Assert.Equal({"Select", "Open New Application", "Modify Existing Application", "Delete An Application"}, OptionTexts(form, "uxdpWhatdouwanttodo"))
        Assert.Contains("<option selected=""selected"" value=""0"">", SelectList(form, "uxLoanType"))
        Assert.Contains("name=""ctl00$CPH_HelpDesk$uxApplicationDate$uxDate""", form)
        Assert.Contains("name=""ctl00$CPH_HelpDesk$uxExpiryDate$uxDate""", form)
        For Each button As String In {"Submit", "Update", "Delete", "Cancel"}
            Assert.Matches("<input type=""submit"" [^>]*value=""" & button & """", form)
        Next
        ' This link appears only because the master's head is a server control that the theme
        ' writes into.
        Assert.Contains("<link href=""App_Themes/bank_theme1/bank_theme1.css""", html)
        ' Page_Load hides the message label on every request, and a hidden server control renders
        ' no markup, so not even its ID appears.
        Assert.DoesNotContain("uxMessageInfo", html)
    End Sub

    <Fact>
    Public Sub FirstLoadKeepsTheApplicationsAppIdAndLogsPageLoaded()
        ' Deleting customer 9001's rows first makes the row added next the only match, whatever
        ' earlier runs left behind.
        Sql("DELETE FROM CustomerApplication WHERE CustomerID = @p0", 9001)
        Dim appId As Integer = AddApplication(9001, 1, "LA")
        Dim logged As Integer = PageLoadedLines()
        Dim html As String = GetPage("CustomerID=9001&SubCustID=1")
        Assert.Equal(appId, ViewStateValue(html, "AppID"))
        ' Page_Load puts the connection string in Session, not view state, so searching the view
        ' state finds nothing.
        Assert.Null(ViewStateValue(html, "Connection"))
        Assert.Equal(logged + 1, PageLoadedLines())
    End Sub

    <Fact>
    Public Sub PostbackKeepsTheAppIdWithoutAnotherLookUpOrLogLine()
        ' The row is deleted after the first GET. A postback that asked the database again would
        ' get 0, so getting appId back shows the value came from view state.
        Dim appId As Integer = AddApplication(9002, 1, "LA")
        Dim url As String = SiteUrl & "/LoanApplicationRequest.aspx?CustomerID=9002&SubCustID=1"
        Dim html As String = GetPage("CustomerID=9002&SubCustID=1")
        Dim logged As Integer = PageLoadedLines()
        Sql("DELETE FROM CustomerApplication WHERE CustomerID = @p0", 9002)
        Dim fields As New Dictionary(Of String, String) From {
            {"__VIEWSTATE", HiddenField(html, "__VIEWSTATE")},
            {"__EVENTVALIDATION", HiddenField(html, "__EVENTVALIDATION")},
            {"__EVENTTARGET", "ctl00$CPH_HelpDesk$uxPeriod"},
            {"ctl00$CPH_HelpDesk$uxPeriod", "12"}}
        Dim response As HttpResponseMessage = client.PostAsync(url, New FormUrlEncodedContent(fields)).Result
        Dim posted As String = response.Content.ReadAsStringAsync().Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        ' The posted value 12 comes back in the text box, which shows the postback was processed
        ' and rendered.
        Assert.Matches("value=""12""[^>]* name=""ctl00\$CPH_HelpDesk\$uxPeriod""", posted)
        Assert.Equal(appId, ViewStateValue(posted, "AppID"))
        ' IsPostBack is true on this request, so ErrorLog is not called and the line count stays
        ' the same.
        Assert.Equal(logged, PageLoadedLines())
    End Sub

    <Fact>
    Public Sub GetAppIdAnswersTheNewestMatchOrZero()
        ' Customer 9003 gets two LA rows for sub-customer 1, the second with the larger AppID, so
        ' ORDER BY AppID DESC LIMIT 1 picks it. Sub-customer 2 has only code XX and sub-customer 3
        ' has no rows, so both read 0. The 9004 row is never matched.
        Sql("DELETE FROM CustomerApplication WHERE CustomerID IN (@p0, @p1)", 9003, 9004)
        AddApplication(9003, 1, "LA")
        Dim newest As Integer = AddApplication(9003, 1, "LA")
        AddApplication(9003, 2, "XX")
        AddApplication(9004, 1, "LA")
        Assert.Equal(newest, ViewStateValue(GetPage("CustomerID=9003&SubCustID=1"), "AppID"))
        Assert.Equal(0, ViewStateValue(GetPage("CustomerID=9003&SubCustID=2"), "AppID"))
        Assert.Equal(0, ViewStateValue(GetPage("CustomerID=9003&SubCustID=3"), "AppID"))
    End Sub

    <Fact>
    Public Sub MissingIdsReadAsZero()
        ' Missing query values are Nothing, which converts to 0 for an Integer. The lookup then
        ' runs for customer 0 and sub-customer 0, and 0 is expected when no row matches them.
        Assert.Equal(0, ViewStateValue(GetPage(""), "AppID"))
    End Sub

    <Fact>
    Public Sub NonNumericIdIsAnError()
        ' "abc" cannot convert to an Integer, so Page_Load throws on its first line and the error
        ' page names InvalidCastException.
        Dim response As HttpResponseMessage = client.GetAsync(SiteUrl & "/LoanApplicationRequest.aspx?CustomerID=abc&SubCustID=1").Result
        Assert.Equal(HttpStatusCode.InternalServerError, response.StatusCode)
        Assert.Contains("InvalidCastException", response.Content.ReadAsStringAsync().Result)
    End Sub

    <Fact>
    Public Sub PostedMarkupIsRefused()
        ' Markup in a posted field is rejected by request validation when the form is read, before
        ' the page's own code sees the value.
        Dim fields As New Dictionary(Of String, String) From {{"ctl00$CPH_HelpDesk$uxLoanAmount", "<b>1</b>"}}
        Dim response As HttpResponseMessage = client.PostAsync(SiteUrl & "/LoanApplicationRequest.aspx?CustomerID=1&SubCustID=1", New FormUrlEncodedContent(fields)).Result
        Assert.Equal(HttpStatusCode.InternalServerError, response.StatusCode)
        Assert.Contains("HttpRequestValidationException", response.Content.ReadAsStringAsync().Result)
    End Sub

    Private Function GetPage(ByVal query As String) As String
        Dim response As HttpResponseMessage = client.GetAsync(SiteUrl & "/LoanApplicationRequest.aspx?" & query).Result
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
        Return response.Content.ReadAsStringAsync().Result
    End Function

    Private Shared Function SelectList(ByVal form As String, ByVal id As String) As String
        ' Controls render their id with underscores but their name with dollar signs. The lazy .*?
        ' stops at the first closing select tag.
        Return Regex.Match(form, "<select [^>]*id=""ctl00_CPH_HelpDesk_" & id & """.*?</select>", RegexOptions.Singleline).Value
    End Function

    Private Shared Function OptionTexts(ByVal form As String, ByVal id As String) As String()
        ' Only option text with no nested tags is captured.
        Return (From m As Match In Regex.Matches(SelectList(form, id), "<option[^>]*>([^<]*)</option>") Select m.Groups(1).Value).ToArray()
    End Function

    Private Shared Function HiddenField(ByVal html As String, ByVal name As String) As String
        ' This relies on the attributes being rendered in the order name, id, value. When nothing
        ' matches, the result is an empty string.
        Return Regex.Match(html, "name=""" & name & """ id=""" & name & """ value=""([^""]*)""").Groups(1).Value
    End Function

    ''' <summary>
    ''' The value that the page keeps in its view state under key.
    ''' </summary>
    Private Shared Function ViewStateValue(ByVal html As String, ByVal key As String) As Object
        ' LosFormatter turns the hidden field back into nested Pair, Triplet, list and dictionary
        ' objects, which FindInState then walks.
        Return FindInState(New LosFormatter().Deserialize(HiddenField(html, "__VIEWSTATE")), key)
    End Function

    Private Shared Function FindInState(ByVal state As Object, ByVal key As String) As Object
        Dim parts As IEnumerable
        ' The search is depth-first and the first dictionary holding the key wins. A key whose
        ' value is Nothing reads the same as a missing key.
        If TypeOf state Is IDictionary AndAlso CType(state, IDictionary).Contains(key) Then
            Return CType(state, IDictionary)(key)
        ElseIf TypeOf state Is IDictionary Then
            parts = CType(state, IDictionary).Values
        ElseIf TypeOf state Is Pair Then
            parts = {CType(state, Pair).First, CType(state, Pair).Second}
        ElseIf TypeOf state Is Triplet Then
            parts = {CType(state, Triplet).First, CType(state, Triplet).Second, CType(state, Triplet).Third}
        ElseIf TypeOf state Is IList Then
            parts = CType(state, IList)
        Else
            Return Nothing
        End If
        For Each part As Object In parts
            Dim found As Object = FindInState(part, key)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Shared Function PageLoadedLines() As Integer
        Dim log As String = Path.Combine(SiteRoot, "App_Data", "Logs", "ErrorLog.txt")
        If Not File.Exists(log) Then Return 0
        ' Only lines ending with exactly " Page Loaded" are counted, and a log file that does not
        ' exist yet counts as 0.
        Return File.ReadAllLines(log).Count(Function(line) line.EndsWith(" Page Loaded"))
    End Function

    ''' <summary>
    ''' Adds an application of the given customer, sub-customer and code, and answers its AppID.
    ''' </summary>
    Private Shared Function AddApplication(ByVal customerId As Integer, ByVal subCustId As Integer, ByVal appCode As String) As Integer
        ' last_insert_rowid answers the new row's AppID as a 64-bit value, which CInt narrows to
        ' an Integer.
        Return CInt(Sql("INSERT INTO CustomerApplication (CustomerID, SubCustID, AppCode) VALUES (@p0, @p1, @p2); SELECT last_insert_rowid()", customerId, subCustId, appCode))
    End Function

    Private Shared Function Sql(ByVal commandText As String, ByVal ParamArray values() As Object) As Object
        ' Each statement opens a fresh connection to the site's own CRM.db through the SQLite
        ' provider.
        Using conn As DbConnection = DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
            conn.ConnectionString = "Data Source=" & Path.Combine(SiteRoot, "App_Data", "CRM.db")
            conn.Open()
            Using cmd As DbCommand = conn.CreateCommand()
                cmd.CommandText = commandText
                ' Values bind as @p0, @p1 and so on in argument order, so the SQL must use those
                ' names.
                For i As Integer = 0 To values.Length - 1
                    Dim parameter As DbParameter = cmd.CreateParameter()
                    parameter.ParameterName = "@p" & i
                    parameter.Value = values(i)
                    cmd.Parameters.Add(parameter)
                Next
                ' ExecuteScalar returns the first column of the first row, or Nothing for a
                ' statement with no result set, such as DELETE.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Class
