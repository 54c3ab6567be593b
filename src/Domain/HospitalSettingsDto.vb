Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Four text values with no checks or defaults; each is Nothing until set.
    ''' </summary>
    Public Class HospitalSettingsDto
        Public Property WebImagePath As String
        Public Property FtpImagePath As String
        Public Property FtpUserName As String
        Public Property FtpPassword As String
    End Class
End Namespace
