' Supports a patient-editing page. A shared web method reads an XML file that an earlier step left
' in the site's Documents\Temp folder, and returns selected card fields to the client as one
' "#"-joined string. Two postback handlers set the gender from the chosen title, show the card
' photo and match the nationality. FileUploadEIDA names a local file after the first-name field
' and a timestamp, keeps that name in ViewState("SaveFileName"), makes the FTP folder with
' FolderCreateEIDA, sends the file with UploadFileEIDA and then deletes the local copy.
' DeleteFtpFileEIDA removes one file from an FTP folder.
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.IO

Imports System.Net
Imports System.Web

Partial Public Class OP_PatientEditing
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' As a WebMethod it is Shared and has no page instance, so it reaches the server only through
    ''' HttpContext.Current. Any failure returns "", whether it is a missing "filename" key, a
    ''' missing file or too few child nodes.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function EIDAInterfaceGet(ByVal paramData As Dictionary(Of String, String)) As String


        Dim cardDetail As String = ""
        Dim xmlData As System.Xml.XmlDocument
        Try

            xmlData = New System.Xml.XmlDocument
            ' With XmlResolver set to Nothing, Load does not fetch external entities or DTDs that
            ' the file names.
            xmlData.XmlResolver = Nothing
            ' GetFullPath on both the folder and the file collapses any ".." carried by the
            ' "filename" value, so the StartsWith check compares real locations. A value such as
            ' "..\x" resolves outside Temp, and the method returns "".
            Dim tempFolder As String = Path.GetFullPath(HttpContext.Current.Server.MapPath("..") & "\Documents\Temp\")
            Dim filePath As String = Path.GetFullPath(tempFolder & "EID_" & paramData("filename") & ".xml")
            If Not filePath.StartsWith(tempFolder, StringComparison.OrdinalIgnoreCase) Then
                Return ""
            End If
            xmlData.Load(filePath)

            ' Child nodes 1 to 7 and 9 of the root EmiratesID element are joined in that order,
            ' skipping 0 and 8. The client gets eight "#"-separated fields by position, so any
            ' change in the file's child order shifts every field.
            cardDetail = xmlData("EmiratesID").ChildNodes(1).InnerText & "#" & xmlData("EmiratesID").ChildNodes(2).InnerText & "#" & xmlData("EmiratesID").ChildNodes(3).InnerText & "#" & xmlData("EmiratesID").ChildNodes(4).InnerText & "#" & xmlData("EmiratesID").ChildNodes(5).InnerText & "#" & xmlData("EmiratesID").ChildNodes(6).InnerText & "#" & xmlData("EmiratesID").ChildNodes(7).InnerText & "#" & xmlData("EmiratesID").ChildNodes(9).InnerText
        Catch ex As Exception
            cardDetail = ""
        End Try
        Return cardDetail
    End Function

    Protected Sub btSex_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSex.ServerClick
        Dim dt As New DataTable()
        Try
            ' The SAC_SEX column of the lookup's first row becomes the gender selection. An empty
            ' result throws at Rows(0) and is only logged, so the gender stays as it was.
            dt = _registrationBLL.GetSalutationForRegistration(cmbtitle.SelectedValue)
            cmbGender.SelectedValue = dt.Rows(0)("SAC_SEX").ToString
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    Protected Sub btEIDAimg_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btEIDAimg.ServerClick
        ' The hidden field must already hold the photo path when this postback arrives; the path
        ' is copied to the image unchanged.
        imgPhoto.Src = hidEIDAimgpath.Value
        Dim dsCode As New DataTable()
        ' The typed nationality is replaced by the looked-up Ncc_Nation, and the hidden field gets
        ' Nc_Code. With no matching row both stay unchanged, and a DBNull column becomes "".
        If txtNationality.Value <> "" Then
            dsCode = _registrationBLL.GetNationalityDetailsForEIDA(txtNationality.Value)
            If dsCode.Rows.Count > 0 Then
                txtNationality.Value = IIf(IsDBNull(dsCode.Rows(0)("Ncc_Nation")), "", dsCode.Rows(0)("Ncc_Nation").ToString)
                hidNationality.Value = IIf(IsDBNull(dsCode.Rows(0)("Nc_Code")), "", dsCode.Rows(0)("Nc_Code").ToString)
            End If
        End If

    End Sub
    ''' <summary>
    ''' The upload name comes from the first-name field, not from FileName. For example, first name
    ''' "A-1 b" and source "x.jpg" give "A_1_b_", then day, month, year, hour, minute and second
    ''' digits, then ".jpg".
    ''' </summary>
    Private Function FileUploadEIDA(ByVal FtpUserName As String, ByVal FtpPassword As String, ByVal FileName As String, ByVal sFilePath As String, ByVal sFtpPath As String) As Boolean
        Dim sFlName As String
        Try
            Dim nameParts As String() = Path.GetFileName(FileName).Split("."c)
            ' Each character of the first name that is not a letter, digit or underscore becomes "_",
            ' so the name stays one file inside the FTP folder.
            sFlName = System.Text.RegularExpressions.Regex.Replace(txtFirstName.Value, "\W", "_") + "_" & DateTime.Now.ToString("ddMMyyyyhhmmss")
            If nameParts.Length > 1 Then
                ' The part of the file's name after its last dot is kept as the extension, so
                ' "scan.front.jpg" gives "jpg".
                sFlName = sFlName & "." & nameParts(nameParts.Length - 1)
            End If
            ' The name is stored before the upload runs, so ViewState holds it even when the
            ' upload then fails.
            ViewState("SaveFileName") = sFlName
            If FolderCreateEIDA(sFtpPath, FtpUserName, FtpPassword) = True Then
                UploadFileEIDA(FileName, sFtpPath + sFlName, FtpUserName, FtpPassword)
            End If
            ' An upload error never reaches this delete, because the rethrown exception jumps
            ' straight to the Catch, which returns False.
            File.Delete(FileName)
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
        Return True
    End Function

    Private Function FolderCreateEIDA(ByVal ftpPath As String, ByVal userName As String, ByVal pass As String) As Boolean
        Dim request As FtpWebRequest
        Dim response As FtpWebResponse

        Try
            request = CType(WebRequest.Create(ftpPath), FtpWebRequest)
            request.Credentials = New NetworkCredential(userName, pass)
            request.Method = WebRequestMethods.Ftp.MakeDirectory
            ' KeepAlive False closes the control connection after this single command.
            request.KeepAlive = False
            response = CType(request.GetResponse, FtpWebResponse)
            response.Close()
            Return True
        Catch e As WebException
            Dim errWebResponse As FtpWebResponse = CType(e.Response, FtpWebResponse)
            ' 550 is taken to mean the folder already exists. Other errors, and no reply at all, are
            ' logged, yet the function still returns True.
            If errWebResponse IsNot Nothing AndAlso errWebResponse.StatusCode = FtpStatusCode.ActionNotTakenFileUnavailable Then
                errWebResponse.Close()
                Return True
            Else
                If errWebResponse IsNot Nothing Then errWebResponse.Close()
                _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & e.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, e, "", "")
            End If
        End Try
        Return True
    End Function
    Private Function UploadFileEIDA(ByVal SourceFile As String, ByVal FtpFileName As String, ByVal ftpUserName As String, ByVal ftpPassword As String) As Boolean
        Try
            Dim ftpRequest As FtpWebRequest = CType(FtpWebRequest.Create(FtpFileName), FtpWebRequest)
            ftpRequest.Method = WebRequestMethods.Ftp.UploadFile
            ftpRequest.Credentials = New NetworkCredential(ftpUserName, ftpPassword)
            ftpRequest.UsePassive = True
            ftpRequest.UseBinary = True
            ftpRequest.KeepAlive = False
            Dim Bytecontent() As Byte
            Using fs As FileStream = New FileStream(SourceFile, FileMode.Open)
                ' The whole file is read into one buffer sized from its length, and ContentLength
                ' is set to match before the request stream is opened.
                ReDim Bytecontent(CInt(fs.Length) - 1)
                fs.Read(Bytecontent, 0, CInt(fs.Length))
                fs.Flush()
                fs.Close()
            End Using
            ftpRequest.ContentLength = Bytecontent.Length
            Dim requestStream As Stream = ftpRequest.GetRequestStream
            requestStream.Write(Bytecontent, 0, Bytecontent.Length)
            requestStream.Close()
            Dim ftpResponse As FtpWebResponse = CType(ftpRequest.GetResponse, FtpWebResponse)
            ftpResponse.Close()
            Return True
        Catch e As WebException
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & e.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, e, "", "")
            ' The exception is logged and then rethrown, so FileUploadEIDA's Catch returns False.
            ' Other errors, such as a missing source file, pass up without being logged here.
            Throw
        End Try
    End Function
    ''' <summary>
    ''' ftpUrl and FileName are joined with "/", so a trailing slash on ftpUrl gives a doubled
    ''' slash. Any exception, including a refusal from the server, returns False.
    ''' </summary>
    Private Function DeleteFtpFileEIDA(ByVal ftpUrl As String, ByVal UserName As String, ByVal Password As String, ByVal FileName As String) As Boolean
        Try
            Dim requestFileDelete As FtpWebRequest = CType(WebRequest.Create(ftpUrl + "/" & FileName), FtpWebRequest)
            requestFileDelete.Method = WebRequestMethods.Ftp.DeleteFile
            requestFileDelete.Credentials = New NetworkCredential(UserName, Password)
            Dim responseFileDelete As FtpWebResponse = CType(requestFileDelete.GetResponse(), FtpWebResponse)
            responseFileDelete.Close()
            ' StatusCode is read from the response that was already received, so the earlier Close
            ' does not affect it.
            If responseFileDelete.StatusCode = FtpStatusCode.FileActionOK Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
