Imports System.Globalization
Imports System.Threading
Imports Npgsql
Imports OpenQA.Selenium
Imports Xunit

' The jobs of /Pharmacy/PendingDepartmentRequest.aspx, run in the browser against the started site. Each test
' has a hospital, pharmacy and outlet of its own, so that no test sees another's rows.
Public Class PendingDepartmentRequestTests
    Implements IClassFixture(Of Browser)

    ''' <summary>
    ''' SITE_URL and SITE_DB override these defaults when set.
    ''' </summary>
    Private Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Private Shared ReadOnly Database As String = If(Environment.GetEnvironmentVariable("SITE_DB"),
                                                   "Host=127.0.0.1;Port=5433;Database=pharmacy;Username=postgres")
    Private ReadOnly driver As IWebDriver
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own 12-hex-character code,
    ''' and every row it inserts carries it.
    ''' </summary>
    Private ReadOnly code As String = Guid.NewGuid().ToString("N").Substring(0, 12)

    Public Sub New(ByVal browser As Browser)
        driver = browser.Driver
        ' Outlet W+code gives the "Ward " text the grid shows, and the pharmacy row pairs P+code
        ' with O+code, the OU code SignIn sends by default.
        Sql("INSERT INTO OUCODEMAST VALUES ('W' || @code, 'Ward ' || @code); " &
            "INSERT INTO PHARMACYMAST VALUES ('P' || @code, 'O' || @code)")
    End Sub

    Private Sub Sql(ByVal text As String, ParamArray ByVal parameters() As NpgsqlParameter)
        Using connection As New NpgsqlConnection(Database)
            connection.Open()
            Using command As New NpgsqlCommand(text, connection)
                ' Every statement gets @code bound here, so callers add only their own parameters.
                command.Parameters.AddWithValue("code", code)
                command.Parameters.AddRange(parameters)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ' A request of this test's hospital and pharmacy, named by its day (days from today) unless named.
    Private Sub AddRequest(ByVal day As Integer, Optional ByVal name As String = Nothing, Optional ByVal priority As String = "Normal",
                           Optional ByVal hospital As String = "H", Optional ByVal pharmacy As String = "P", Optional ByVal served As Boolean = False)
        ' The default prefixes match what SignIn stores: hospital H+code and pharmacy P+code.
        ' Passing "X" makes a row of another hospital or pharmacy that is still unique to this
        ' test, and the default name for day -5 is "D-5".
        Sql("INSERT INTO STRMEDMAST (SR_NO, SRD_DATE, SRD_PRIORITY, SRC_MHCODE, SRC_PHACODE, SRC_OUCODE, SRC_REQUEST, SRC_SERVED) " &
            "VALUES (@name, @day, @priority, @hospital || @code, @pharmacy || @code, 'W' || @code, 'Nurse', @served)",
            New NpgsqlParameter("name", If(name, "D" & day)), New NpgsqlParameter("day", Date.Today.AddDays(day)),
            New NpgsqlParameter("priority", priority), New NpgsqlParameter("hospital", hospital),
            New NpgsqlParameter("pharmacy", pharmacy), New NpgsqlParameter("served", served))
    End Sub

    ''' <summary>
    ''' Today plus the offset, in the dd/MM/yyyy form the page's date boxes hold.
    ''' </summary>
    Private Shared Function Day(ByVal offset As Integer) As String
        Return Date.Today.AddDays(offset).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Deleting cookies drops the old session before the sign-in handler stores H+code and the OU
    ''' code and redirects to the pending page. An OU code such as "NoPharmacy" has no pharmacy row.
    ''' </summary>
    Private Sub SignIn(Optional ByVal ouCode As String = "O")
        driver.Manage().Cookies.DeleteAllCookies()
        driver.Navigate().GoToUrl(SiteUrl & "/Login.aspx?HoCode=H" & code & "&PHCode=" & ouCode & code)
    End Sub

    Private Function Find(ByVal id As String) As IWebElement
        ' Matches on the end of the id because rendered ids carry container prefixes before the
        ' server id.
        Return driver.FindElement(By.CssSelector("[id$=" & id & "]"))
    End Function

    Private Function Rows() As String
        ' These are the request numbers joined in grid order, for example "D-5,D-2", or an empty
        ' string when the grid has no data rows.
        Return String.Join(",", driver.FindElements(By.CssSelector("[id$=grdpharmacy] tbody span[id*=_Label1_]")).Select(Function(e) e.Text))
    End Function

    Private Shared Sub WaitUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(15)
        Do Until condition()
            ' The check is polled every 100 ms, and after 15 seconds TimeoutException fails the
            ' test.
            If Date.Now > deadline Then Throw New TimeoutException()
            Thread.Sleep(100)
        Loop
    End Sub

    ' The text of the message dialog, once it shows.
    Private Function DialogText() As String
        WaitUntil(Function() driver.FindElements(By.CssSelector(".ui-dialog")).Any(Function(e) e.Displayed))
        ' Text is read only once a .ui-dialog is displayed, and it includes the dialog's title and
        ' buttons.
        Return driver.FindElement(By.CssSelector(".ui-dialog")).Text
    End Function

    ' Types the dates as a user does and clicks Search; returns when the async postback has replaced the grid.
    Private Sub Search(ByVal fromDate As String, ByVal toDate As String)
        ' The grid is taken before the click so that its detaching marks the postback's end.
        Dim grid As IWebElement = Find("grdpharmacy")
        For Each box In {Find("txtFDate"), Find("txtTDate")}
            box.Clear()
        Next
        Find("txtFDate").SendKeys(fromDate)
        ' Escape is sent with the To date to close the date picker before Search is clicked.
        Find("txtTDate").SendKeys(toDate & Keys.Escape)
        Find("btnSearch").Click()
        WaitUntil(Function()
                      Try
                          ' While the old grid is attached this stays False, and once it is
                          ' replaced the read throws StaleElementReferenceException, which ends
                          ' the wait.
                          Return grid.TagName Is Nothing
                      Catch ex As StaleElementReferenceException
                          Return True
                      End Try
                  End Function)
    End Sub

    <Fact>
    Public Sub WithoutSessionThePageSendsToSignInWhichSendsBack()
        driver.Manage().Cookies.DeleteAllCookies()
        driver.Navigate().GoToUrl(SiteUrl & "/Pharmacy/PendingDepartmentRequest.aspx")
        ' With no session the page redirects to sign-in, whose form submits by GET back through
        ' the handler.
        Assert.EndsWith("/Login.aspx", driver.Url)

        driver.FindElement(By.Name("HoCode")).SendKeys("H" & code)
        driver.FindElement(By.Name("PHCode")).SendKeys("O" & code & Keys.Enter)
        WaitUntil(Function() driver.Url.EndsWith("/Pharmacy/PendingDepartmentRequest.aspx"))
        ' Reaching the page with a session fills From with today.
        Assert.Equal(Day(0), Find("txtFDate").GetAttribute("value"))
    End Sub

    <Fact>
    Public Sub FirstLoadListsTodaysPendingRequestsOfTheHospitalAndPharmacy()
        AddRequest(0, "Today")
        AddRequest(-1)
        AddRequest(0, "OtherHospital", hospital:="X")
        AddRequest(0, "OtherPharmacy", pharmacy:="X")
        ' Of these five rows only "Today" qualifies. Yesterday is outside the default range, and
        ' the others belong to another hospital or pharmacy or are served.
        AddRequest(0, "Served", served:=True)
        SignIn()

        Assert.Equal(Day(0), Find("txtFDate").GetAttribute("value"))
        Assert.Equal(Day(0), Find("txtTDate").GetAttribute("value"))
        Assert.Equal("Sl#,Req #,Date,Outlet,Requested By,Priority",
                     String.Join(",", driver.FindElements(By.CssSelector("[id$=grdpharmacy] th")).Select(Function(e) e.Text)))
        Assert.Equal("Today", Rows())
        ' The outlet column shows the OUCODEMAST description joined on W+code.
        Assert.Contains("Ward " & code, Find("grdpharmacy").Text)
    End Sub

    <Fact>
    Public Sub OuCodeWithoutPharmacyListsEveryPharmacyOfTheHospital()
        AddRequest(0, "OtherPharmacy", pharmacy:="X")
        ' This OU code has no pharmacy row, so the hospital's requests of every pharmacy show,
        ' including pharmacy X.
        SignIn("NoPharmacy")
        Assert.Equal("OtherPharmacy", Rows())
    End Sub

    <Fact>
    Public Sub SearchListsTheRequestsOfTheDateRange()
        For Each offset In {-10, -5, -2, 0}
            AddRequest(offset)
        Next
        SignIn()
        Search(Day(-5), Day(-2))
        ' Both ends are inclusive and rows come in date order: -5 and -2 are inside the range,
        ' while -10 and 0 are out.
        Assert.Equal("D-5,D-2", Rows())
    End Sub

    ' From only, To only, From after To (From becomes To), and an unreadable From or To (blanked, the other alone applies).
    <Theory>
    <InlineData(-5, Nothing, "D-5,D-2,D0", -5)>
    <InlineData(Nothing, -5, "D-10,D-5", Nothing)>
    <InlineData(-2, -5, "D-5", -5)>
    <InlineData(99, -5, "D-10,D-5", Nothing)>
    <InlineData(-5, 99, "D-5,D-2,D0", -5)>
    Public Sub DateRulesOfTheSearch(ByVal fromDay As Integer?, ByVal toDay As Integer?, ByVal expected As String, ByVal fromAfter As Integer?)
        For Each offset In {-10, -5, -2, 0}
            AddRequest(offset)
        Next
        SignIn()
        ' An offset of 99 becomes text with month 31, which cannot parse, and Nothing leaves the
        ' box empty.
        Search(If(fromDay = 99, "31/31/2026", If(fromDay.HasValue, Day(fromDay.Value), "")),
               If(toDay = 99, "31/31/2026", If(toDay.HasValue, Day(toDay.Value), "")))
        Assert.Equal(expected, Rows())
        ' fromAfter is what From holds after the search. From -2 with To -5 leaves Day(-5), and an
        ' unreadable From leaves it empty.
        Assert.Equal(If(fromAfter.HasValue, Day(fromAfter.Value), ""), Find("txtFDate").GetAttribute("value"))
    End Sub

    <Fact>
    Public Sub SearchWithoutCriteriaWarnsAndEmptiesTheGrid()
        AddRequest(0)
        SignIn()
        Search("", "")
        Assert.Equal("", Rows())
        ' The emptied grid still renders its six header cells.
        Assert.Equal(6, driver.FindElements(By.CssSelector("[id$=grdpharmacy] th")).Count)
        Assert.Contains("Enter any search criteria", DialogText())
    End Sub

    ' With no pharmacy OU code in the session the search fails; the page says so rather than showing an empty list.
    <Fact>
    Public Sub FailedSearchShowsAnError()
        driver.Manage().Cookies.DeleteAllCookies()
        ' Without PHCode the handler stores Nothing for the pharmacy, then redirects to the
        ' pending page, whose first load fails.
        driver.Navigate().GoToUrl(SiteUrl & "/Login.aspx?HoCode=H" & code)
        Assert.Contains("could not be loaded", DialogText())
    End Sub

    <Fact>
    Public Sub HighPriorityIsRedAndThePriorityColumnHidden()
        ' High is inserted first so that it is expected in the first grid row.
        AddRequest(0, "High", "High")
        AddRequest(0, "Normal")
        SignIn()
        Dim gridRows = driver.FindElements(By.CssSelector("[id$=grdpharmacy] tbody tr"))
        ' Computed colours come back in rgba form, and this value is pure red.
        Assert.Equal("rgba(255, 0, 0, 1)", gridRows(0).GetCssValue("color"))
        Assert.NotEqual("rgba(255, 0, 0, 1)", gridRows(1).GetCssValue("color"))
        ' Six cells per row match the six headers, so the priority value has no visible column.
        Assert.All(gridRows, Sub(row) Assert.Equal(6, row.FindElements(By.TagName("td")).Count))
    End Sub

    <Fact>
    Public Sub ClearEmptiesBothDatesAndTheyStayEmpty()
        SignIn()
        Find("btnClear").Click()
        ' The fixed wait lets any postback or page script run, so the check is that the dates stay
        ' empty and are not refilled with today.
        Thread.Sleep(2000)
        Assert.Equal("", Find("txtFDate").GetAttribute("value"))
        Assert.Equal("", Find("txtTDate").GetAttribute("value"))
    End Sub

    <Fact>
    Public Sub DatePickersAndRowCountOnLoadAndAfterSearch()
        SignIn()
        ' hidHeight must parse to an integer above 1 after the first load and again after the
        ' async search.
        Assert.True(Integer.Parse(Find("hidHeight").GetAttribute("value")) > 1)
        Search(Day(-1), Day(0))
        Find("txtFDate").Click()
        ' Picking day 1 after the postback shows that the picker is still bound to the replaced
        ' From box.
        driver.FindElement(By.CssSelector("#ui-datepicker-div a[data-date='1']")).Click()
        Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, 1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture),
                     Find("txtFDate").GetAttribute("value"))
        Assert.True(Integer.Parse(Find("hidHeight").GetAttribute("value")) > 1)
        ' Severe console errors fail the test, except those mentioning favicon.ico.
        Assert.Empty(driver.Manage().Logs.GetLog(LogType.Browser).Where(
                     Function(entry) entry.Level = LogLevel.Severe AndAlso Not entry.Message.Contains("favicon.ico")))
    End Sub
End Class
