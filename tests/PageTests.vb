Imports Xunit

''' <summary>The page served by the host, and the script that its server calls.</summary>
Public Class PageTests

    <Fact>
    Public Sub ThePageRendersItsForm()
        Dim html As String = TestSite.SignedIn().GetHtml(TestSite.Page & "P0001")
        Assert.Contains("<form", html)
        Assert.NotEmpty(TestSite.Tag(html, "txtFirstName"))
        Assert.NotEmpty(TestSite.Tag(html, "btnSave"))
        Assert.NotEmpty(TestSite.Tag(html, "txtPassportNo"))
    End Sub

    <Fact>
    Public Sub TheFunctionsTheServerCallsAreSent()
        Dim html As String = TestSite.SignedIn().GetHtml(TestSite.Page & "P0001")
        For Each name As String In {"ShowError", "ShowErrors", "SetAge", "SetDOB", "Tabsetting", "GetSex"}
            Assert.Contains("function " & name & "(", html)
        Next
        ' The head's script ends where the server writes its date into it.
        Assert.Matches("var serverdate = new Date\('\d\d/\d\d/\d{4} [^']*'\);", html)
    End Sub
End Class
