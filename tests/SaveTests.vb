Imports Xunit

''' <summary>Saving (btnSave_ServerClick through Editpatient) and choosing a title (btSex).</summary>
Public Class SaveTests

    Private Shared Function NothingWritten() As Boolean
        ' True when neither patient_edit_log nor app_log holds a row; UNION ALL keeps every row,
        ' so any single row makes the count nonzero.
        Return TestSite.Rows("SELECT edl_id FROM patient_edit_log UNION ALL SELECT apl_id FROM app_log").Count = 0
    End Function

    <Fact>
    Public Sub ASaveLogsOnlyTheChangedFields()
        ' Each test resets the database first, so that the row counts and old values below start
        ' from known data.
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        ' Replays the fetched form with btnSave as the clicked control, overriding only the
        ' surname.
        Dim html As String = site.PostBack(TestSite.Page & "P0001", site.GetHtml(TestSite.Page & "P0001"), "btnSave", "txtSurname", "HASSANI")
        Assert.Contains("ShowError('Info', 'Patient information saved successfully');", html)
        Assert.Equal({"HASSANI"}, TestSite.Rows("SELECT ptc_lastname FROM op_patient WHERE pt_no = 'P0001'"))
        ' Only the surname changed, so the detail holds exactly one row: list P, column LASTNAME,
        ' old value HASSAN, new value HASSANI.
        Assert.Equal({"P LASTNAME HASSAN HASSANI"}, TestSite.Rows("SELECT edc_list || ' ' || edc_column || ' ' || edc_valueold || ' ' || edc_valuenew FROM patient_edit_log_detail"))
        ' One application log row records module OP, the patient number, the edit action, the
        ' signed-in user TESTER, hospital H1 and the source WEBMODULE.
        Assert.Equal({"OP P0001 PATIENT EDIT M TESTER H1 WEBMODULE"}, TestSite.Rows("SELECT concat_ws(' ', apc_module, apc_docno, apc_type, apc_action, us_code, apc_mhcode, apc_modulefrom) FROM app_log"))
    End Sub

    <Fact>
    Public Sub OneSaveWritesThePatientBothLogListsAndTheApplicationLog()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        ' With from=PHBill in the address, the success message arrives through ShowErrors instead
        ' of ShowError.
        Dim path As String = TestSite.Page & "P0002&from=PHBill"
        Dim html As String = site.PostBack(path, site.GetHtml(path), "btnSave", "txtFirstName", "PRIYANKA", "txtPassportNo", "K7654321", "txtExpDate", "")
        Assert.Contains("ShowErrors('Info', 'Patient information saved successfully');", html)
        Assert.Equal({"PRIYANKA"}, TestSite.Rows("SELECT ptc_firstname FROM op_patient WHERE pt_no = 'P0002'"))
        ' The emptied expiry date comes back empty through coalesce, so the row ends in a single
        ' space.
        Assert.Equal({"K7654321 "}, TestSite.Rows("SELECT passno || ' ' || coalesce(passportexpiry::text, '') FROM patient_passport WHERE pt_no = 'P0002'"))
        ' The passport's nationality is unchanged; its edit date becomes today.
        Assert.Equal({"C CFC_PASSPORTNO K7654321", "C CFD_EDDATE " & Date.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), "C CFD_PASSPORTEXPIRY ", "P FIRSTNAME PRIYANKA"},
                     TestSite.Rows("SELECT edc_list || ' ' || edc_column || ' ' || edc_valuenew FROM patient_edit_log_detail ORDER BY 1"))
        ' The save writes one application log row, for P0002.
        Assert.Equal({"P0002"}, TestSite.Rows("SELECT pt_no FROM app_log"))
    End Sub

    <Fact>
    Public Sub AFailedSaveWarnsAndWritesNothing()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        ' The issued place holds 40 characters: the passport's part of the save fails.
        Dim html As String = site.PostBack(TestSite.Page & "P0002", site.GetHtml(TestSite.Page & "P0002"), "btnSave",
                                           "txtFirstName", "PRIYANKA", "txtIssuedPlace", New String("X"c, 60))
        Assert.Contains("ShowError('Warning', 'Cannot update patient details');", html)
        ' The first name keeps its earlier value PRIYA, so the failed passport part leaves the
        ' patient row unchanged too.
        Assert.Equal({"PRIYA"}, TestSite.Rows("SELECT ptc_firstname FROM op_patient WHERE pt_no = 'P0002'"))
        ' An empty age box stops the save with the same warning.
        html = site.PostBack(TestSite.Page & "P0002", site.GetHtml(TestSite.Page & "P0002"), "btnSave", "txtAgeYears", "")
        Assert.Contains("ShowError('Warning', 'Cannot update patient details');", html)
        ' Neither failed save left a row in either log.
        Assert.True(NothingWritten())
    End Sub

    <Fact>
    Public Sub AnEmptyMandatoryFieldStopsTheSaveOnItsTab()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        ' Emptying Languages Spoken stops the save with a warning, sets hdntabid to "second" and
        ' writes a Tabsetting() call so that the browser shows the tab that holds the field.
        Dim html As String = site.PostBack(TestSite.Page & "P0001", site.GetHtml(TestSite.Page & "P0001"), "btnSave", "txtLangSpoken", "")
        Assert.Contains("ShowError('Warning','Please enter Languages Spoken.');", html)
        Assert.Equal("second", TestSite.Value(html, "hdntabid"))
        Assert.Contains("Tabsetting();", html)
        ' Visa status "0" counts as not selected.
        html = site.PostBack(TestSite.Page & "P0001", site.GetHtml(TestSite.Page & "P0001"), "btnSave", "cmbvisastat", "0")
        Assert.Contains("ShowError('Warning','Please select Visa Status.');", html)
        Assert.True(NothingWritten())
    End Sub

    <Fact>
    Public Sub NoFirstNameGenderOrValidDobStopsTheSave()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        Dim form As String = site.GetHtml(TestSite.Page & "P0001")
        ' Every post replays the same form from a single GET and blanks one field, so each message
        ' comes from that one field.
        Assert.Contains("ShowError('Info', 'Enter first name');", site.PostBack(TestSite.Page & "P0001", form, "btnSave", "txtFirstName", ""))
        Assert.Contains("ShowError('Info', 'Select Gender');", site.PostBack(TestSite.Page & "P0001", form, "btnSave", "cmbGender", ""))
        Assert.Contains("ShowError('Info', 'Enter date of Birth/Age');", site.PostBack(TestSite.Page & "P0001", form, "btnSave", "txtDOB", ""))
        ' 31/02/1990 is not a real date, so the page answers as it does for an empty one.
        Assert.Contains("ShowError('Info', 'Enter date of Birth/Age');", site.PostBack(TestSite.Page & "P0001", form, "btnSave", "txtDOB", "31/02/1990"))
        Assert.True(NothingWritten())
    End Sub

    <Fact>
    Public Sub ChoosingATitleSetsItsGender()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        ' The btSex postback with MRS selected picks F in cmbGender and saves nothing.
        Dim html As String = site.PostBack(TestSite.Page & "P0001", site.GetHtml(TestSite.Page & "P0001"), "btSex", "cmbtitle", "MRS")
        Assert.Equal("MRS", TestSite.Selected(html, "cmbtitle"))
        Assert.Equal("F", TestSite.Selected(html, "cmbGender"))
        Assert.True(NothingWritten())
    End Sub
End Class
