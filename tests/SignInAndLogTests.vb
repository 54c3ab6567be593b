Imports System.IO
Imports Cylaza.Mediware.CAS.Core
Imports Xunit

''' <summary>The sign-in gate (GenFunction.CheckSession), the error log and date parsing.</summary>
Public Class SignInAndLogTests

    ''' <summary>
    ''' The new TestSite has no session cookie, so the page redirects to the sign-in stub with a
    ''' ReturnUrl, and LastUrl records where the redirect ended.
    ''' </summary>
    <Fact>
    Public Sub ARequestWithoutSessionIsSentToSignInAndComesBack()
        Dim site As New TestSite
        Dim html As String = site.GetHtml(TestSite.Page & "P0001")
        Assert.Contains("/Stubs/SignIn.ashx?ReturnUrl=", site.LastUrl)
        ' Tag returns "" when no element carries that id, so the sign-in answer holds no patient
        ' form at all.
        Assert.Empty(TestSite.Tag(html, "txtFirstName"))

        ' LastUrl is absolute, so the address is cut off to leave the path Post prepends again;
        ' signing in there sets the session and redirects back to the requested patient page.
        html = site.Post(site.LastUrl.Substring(TestSite.Address.Length), New Dictionary(Of String, String) From {{"UserCode", "TESTER"}, {"HoCode", "H1"}})
        Assert.EndsWith(TestSite.Page & "P0001", site.LastUrl)
        Assert.Equal("AHMED", TestSite.Value(html, "txtFirstName"))
    End Sub

    <Fact>
    Public Sub ASavePostedWithoutSessionSavesNothing()
        ' The reset gives fixed seed rows and empty log tables, whatever earlier tests saved.
        TestSite.ResetDatabase()
        ' The form comes from a signed-in session so it holds everything a real page posts; only
        ' the stranger posting it lacks the cookie.
        Dim form As String = TestSite.SignedIn().GetHtml(TestSite.Page & "P0001")
        Dim stranger As New TestSite
        stranger.PostBack(TestSite.Page & "P0001", form, "btnSave", "txtFirstName", "INTRUDER")
        Assert.Contains("/Stubs/SignIn.ashx", stranger.LastUrl)
        Assert.Equal({"AHMED"}, TestSite.Rows("SELECT ptc_firstname FROM op_patient WHERE pt_no = 'P0001'"))
        ' UNION ALL over both log tables: no row may exist in either.
        Assert.Empty(TestSite.Rows("SELECT edl_id FROM patient_edit_log UNION ALL SELECT apl_id FROM app_log"))
    End Sub

    <Fact>
    Public Sub AFailedRequestIsWrittenToTheErrorLog()
        Dim log As String = Path.Combine(TestSite.SiteFolder, "Logs", "ErrorLog.txt")
        ' Only text written after the log's previous length is read, so earlier entries are
        ' ignored; a missing log counts as length 0.
        Dim before As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        ' Without a Pt_No value the page is expected to fail in Page_Load with a
        ' NullReferenceException.
        TestSite.SignedIn().GetHtml("/OP/PatientEditing.aspx")
        Dim entry As String = File.ReadAllText(log).Substring(CInt(before))
        Assert.Contains("Method : Page_Load", entry)
        Assert.Contains("NullReferenceException", entry)
    End Sub

    <Fact>
    Public Sub ConvertToDateTakesOnlyTheExactFormat()
        Dim helper As New GenFunction
        ' A known starting value lets the test see what each call leaves in result.
        Dim result As Date = #1/1/2000#
        Assert.True(helper.ConvertToDate("31/12/2020", result, "dd/MM/yyyy"))
        Assert.Equal(#12/31/2020#, result)
        ' Year-first text and the empty string both fail against "dd/MM/yyyy", and the final check
        ' shows a failed parse leaves result at 31/12/2020.
        Assert.False(helper.ConvertToDate("2020/12/30", result, "dd/MM/yyyy"))
        Assert.False(helper.ConvertToDate("", result, "dd/MM/yyyy"))
        Assert.Equal(#12/31/2020#, result)
    End Sub
End Class
