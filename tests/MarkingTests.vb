Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Net

''' <summary>
''' Each test creates its own issue through Db, so no test depends on rows left by another. All
''' tests run against the live site and database named in the config.
''' </summary>
Public Class MarkingTests
    ''' <summary>
    ''' Signs in as "tester" when the instance is built. xUnit builds a new instance for each test,
    ''' so each test gets a fresh session.
    ''' </summary>
    Private ReadOnly _Site As New Site(True)

    <Fact>
    Public Sub OpenShowsTheIssueHeaderRowsAndMrpAtTheHospitalDigits()
        Dim iSlNo As Integer = Db.CreateIssue(2)
        Dim iDigits As Integer = CInt(Db.Scalar("SELECT hospital_decimal FROM hospital ORDER BY hospital_id LIMIT 1"))
        Dim html As String = _Site.GetHtml("?ReqNo=" & iSlNo)
        Assert.Contains("value=""TEST""", html)
        Assert.Contains("value=""01/12/2026""", html)
        Assert.Contains("value=""Tester""", html)
        Assert.Contains("value=""Main Store""", html)
        ' Splitting on the row-box class gives one more piece than there are matches, so two rows
        ' leave three pieces.
        Assert.Equal(2, html.Split(New String() {"class=""childcheck"""}, StringSplitOptions.None).Length - 1)
        ' With hospital_decimal 2 the MRP 12.5 must appear as 12.50. The expected text is
        ' formatted with the invariant culture so that no comma is used as the decimal separator.
        Assert.Contains(">" & (12.5D).ToString("F" & iDigits, CultureInfo.InvariantCulture) & "</span>", html)
        Assert.Contains("src=""StoreIssueMarkingDetails.js""", html)
        Assert.Contains("DrawMaster();", html)
    End Sub

    <Fact>
    Public Sub TickingEveryRowMarksThemAllAndFlagsTheIssue()
        Dim iSlNo As Integer = Db.CreateIssue(3)
        ' Rows 1, 2 and 3 become the form names ctl01 to ctl03, which are items T1, T2 and T3 in
        ' the page's order.
        Dim html As String = _Site.Save("?ReqNo=" & iSlNo, 1, 2, 3)
        Assert.Contains("ShowError('Info','Items Marked Successfully');", html)
        Assert.Contains("setTimeout(function(){ParentDialogClose();},1000);", html)
        ' ItemMarks orders the marks by it_code, which matches the page's row order.
        Assert.Equal("YYY", Db.ItemMarks(iSlNo))
        Assert.Equal("Y", Db.IssueMark(iSlNo))
    End Sub

    <Fact>
    Public Sub TickingSomeRowsMarksOnlyThoseAndLeavesTheIssueOpen()
        Dim iSlNo As Integer = Db.CreateIssue(3)
        Assert.Contains("Items Marked Successfully", _Site.Save("?ReqNo=" & iSlNo, 1, 3))
        ' Leaving row 2 unticked leaves T2 unmarked, and without every row the issue stays "N".
        Assert.Equal("YNY", Db.ItemMarks(iSlNo))
        Assert.Equal("N", Db.IssueMark(iSlNo))
    End Sub

    <Fact>
    Public Sub SavingRowsAlreadyMarkedAnswersNoItemsForMarking()
        Dim iSlNo As Integer = Db.CreateIssue(2)
        _Site.Save("?ReqNo=" & iSlNo, 1)
        ' Row 1 is already "Y", so the update changes nothing and the page warns instead.
        Dim html As String = _Site.Save("?ReqNo=" & iSlNo, 1)
        Assert.Contains("ShowError('Warning','No Items for marking');", html)
        Assert.Contains("setTimeout(function(){ParentDialogClose();},1000);", html)
        Assert.Equal("YN", Db.ItemMarks(iSlNo))
    End Sub

    <Fact>
    Public Sub SaveWithNothingTickedWarnsAndMarksNothing()
        Dim iSlNo As Integer = Db.CreateIssue(2)
        Dim html As String = _Site.Save("?ReqNo=" & iSlNo)
        Assert.Contains("ShowError('Warning','Please Select Any Medicine');", html)
        Assert.DoesNotContain("ParentDialogClose", html)
        Assert.Equal("NN", Db.ItemMarks(iSlNo))
    End Sub

    <Fact>
    Public Sub ARequestWithNoSignedInUserIsSentToTheSignInPage()
        ' Nothing puts a UserId in this session. AllowAutoRedirect is off, so the 302 itself is
        ' returned.
        Dim response = New Site(False).Get("?ReqNo=1")
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' The expected target is /Login.aspx, with the requested path and query URL-encoded as
        ' ReturnUrl.
        Assert.Equal("/Login.aspx?ReturnUrl=" & WebUtility.UrlEncode(Site.PagePath & "?ReqNo=1"), response.Headers.Location.OriginalString, ignoreCase:=True)
    End Sub

    <Fact>
    Public Sub AnEmptyReqNoLeavesThePageEmptyAndAMissingOneIsLogged()
        Dim html As String = _Site.GetHtml("?ReqNo=")
        Assert.Contains("<input type=""text"" readonly=""ReadOnly"" name=""txtReqno""", html)
        Assert.DoesNotContain("childcheck", html)

        Dim sMarker As String = Guid.NewGuid().ToString("N")
        Dim sLog As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("SiteLogFile"))
        ' The random marker makes this request's log line unique among older entries in the shared
        ' log.
        _Site.GetHtml("?marker=" & sMarker)
        Assert.Contains("Method : FillRepeater , Exception: Object reference not set to an instance of an object Exception Path : " & Site.PagePath & "?marker=" & sMarker, File.ReadAllText(sLog))
    End Sub
End Class
