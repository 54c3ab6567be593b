Imports System.IO
Imports Xunit

''' <summary>Importing from the ID card reader (EIDAInterfaceGet, btEIDAimg) and the photo upload.</summary>
Public Class CardTests

    ''' <summary>
    ''' Posts a fixed set of card fields, with only the nationality varying, to the card reader
    ''' handler, which writes EID_(session id).xml and a photo file under Documents/Temp for this
    ''' signed-in session. It then loads patient P0001's page, so the caller can read that session
    ''' id back from hidEIDsessionid.
    ''' </summary>
    Private Shared Function InsertCard(ByVal site As TestSite, ByVal nationality As String) As String
        site.Post("/Stubs/CardReader.ashx", New Dictionary(Of String, String) From {
            {"CardNumber", "112233"}, {"IDNumber", "784-1990-7654321-2"}, {"FullName", "JOHN PETER SMITH"}, {"Sex", "M"},
            {"Nationality", nationality}, {"DateOfBirth", "01/02/1990"}, {"Mobile", "050-1112223"}, {"Emirate", "DUBAI"}, {"ExpiryDate", "01/01/2030"}})
        Return site.GetHtml(TestSite.Page & "P0001")
    End Function

    Private Shared Function CardOf(ByVal site As TestSite, ByVal fileName As String) As String
        ' Calls the page method EIDAInterfaceGet as JSON, with the card file's name under
        ' paramData.filename, and returns the raw reply with its result wrapped in "d".
        Return site.PostJson("/OP/PatientEditing.aspx/EIDAInterfaceGet", "{""paramData"":{""filename"":""" & fileName & """}}")
    End Function

    <Fact>
    Public Sub TheCardOfTheSessionIsReadAndItsNationalityMapped()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        Dim html As String = InsertCard(site, "IND")
        Dim session As String = TestSite.Value(html, "hidEIDsessionid")
        ' The reply joins the card's fields with "#" in this order: IDNumber, FullName, Sex,
        ' Nationality, DateOfBirth, Mobile, Emirate, then the photo's file name; CardNumber and
        ' ExpiryDate are left out.
        Assert.Equal("{""d"":""784-1990-7654321-2#JOHN PETER SMITH#M#IND#01/02/1990#050-1112223#DUBAI#EID_" & session & ".png""}", CardOf(site, session))
        ' A name that climbs out of the temp folder and a session with no card file both give an
        ' empty string.
        Assert.Equal("{""d"":""""}", CardOf(site, "../../Logs/x"))
        Assert.Equal("{""d"":""""}", CardOf(site, "NOSUCHSESSION"))

        ' Clicking btEIDAimg with the code IND makes the page show the nationality's name, keep
        ' the code in hidNationality and point imgPhoto at the path held in hidEIDAimgpath.
        html = site.PostBack(TestSite.Page & "P0001", html, "btEIDAimg", "txtNationality", "IND", "hidEIDAimgpath", "../Documents/Temp/EID_" & session & ".png")
        Assert.Equal("INDIAN", TestSite.Value(html, "txtNationality"))
        Assert.Equal("IND", TestSite.Value(html, "hidNationality"))
        Assert.Equal("../Documents/Temp/EID_" & session & ".png", TestSite.Attribute(TestSite.Tag(html, "imgPhoto"), "src"))
    End Sub

    <Fact>
    Public Sub ASaveAfterAnImportSendsThePhotoToThePhotoStore()
        TestSite.ResetDatabase()
        Dim site As TestSite = TestSite.SignedIn()
        Dim html As String = InsertCard(site, "IND")
        Dim photo As String = "../Documents/Temp/EID_" & TestSite.Value(html, "hidEIDsessionid") & ".png"
        ' The first name's "/" stays out of the photo's path on the FTP server.
        html = site.PostBack(TestSite.Page & "P0001", html, "btnSave", "txtFirstName", "JOHN/PAUL", "hidEIDAimgpath", photo)
        Assert.Contains("Patient information saved successfully", html)

        ' Example: first name JOHN/PAUL is stored as JOHN_PAUL_ followed by 14 digits and .png.
        Dim stored As String = TestSite.Rows("SELECT ptc_patientimagename FROM op_patient WHERE pt_no = 'P0001'").Single()
        Assert.Matches("^JOHN_PAUL_\d{14}\.png$", stored)
        Assert.True(File.Exists(Path.Combine(TestSite.SiteFolder, "PhotoStore", "PatientPhoto", stored)))
        ' Substring(3) drops the leading "../" so that the path is relative to the site folder;
        ' the imported temp photo is gone after the save.
        Assert.False(File.Exists(Path.Combine(TestSite.SiteFolder, photo.Substring(3))))
        Assert.Equal({"P0001 " & stored}, TestSite.Rows("SELECT pt_no || ' ' || ptc_filename FROM patient_photo"))
        Assert.Equal("http://127.0.0.1:8080/PhotoStore/PatientPhoto/" & stored, TestSite.Attribute(TestSite.Tag(html, "imgPhoto"), "src"))
        Dim reopened As String = site.GetHtml(TestSite.Page & "P0001")
        ' The reopened page's address uses backslashes between the folder names, unlike the
        ' forward slashes shown just after the save; the test expects both forms as they are.
        Assert.Equal("http://127.0.0.1:8080/PhotoStore\PatientPhoto\" & stored, TestSite.Attribute(TestSite.Tag(reopened, "imgPhoto"), "src"))
    End Sub
End Class
