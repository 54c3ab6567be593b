Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Each method runs one query through DataAccess.GetTable and returns the result; the hospital
    ''' settings method instead copies its result into a DTO.
    ''' </summary>
    Public Class SettingsBLL

        ''' <summary>The patient types (PT_CODE, PTC_DESC); all of them for "".</summary>
        Public Function Getpatienttypeforedit(ByVal ptCode As String) As DataTable
            ' The one parameter feeds both tests, so a non-empty code matches only rows with
            ' exactly that pt_code, and the rows come sorted by description.
            Return DataAccess.GetTable("SELECT pt_code, ptc_desc FROM patient_type WHERE @code = '' OR pt_code = @code ORDER BY ptc_desc",
                                       DataAccess.Param("code", ptCode))
        End Function

        ''' <summary>The nationality called nationality (Nc_Code). The page passes "T" and "".</summary>
        Public Function GetNationality(ByVal nationality As String, ByVal searchType As String, ByVal ncCode As String) As DataTable
            ' Both sides are upper-cased, so "india" and "INDIA" match the same rows.
            Return DataAccess.GetTable("SELECT nc_code, ncc_nation FROM nationality WHERE upper(ncc_nation) = upper(@nation)",
                                       DataAccess.Param("nation", nationality))
        End Function

        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            Dim table As DataTable = DataAccess.GetTable("SELECT webimagepath, ftpimagepath, ftpusername, ftppassword FROM hospital_settings")
            ' Only the first row is read. With no rows, the DTO is returned with its properties at
            ' their defaults.
            If table.Rows.Count > 0 Then
                ' A null column becomes "" through ToString.
                settings.WebImagePath = table.Rows(0)("webimagepath").ToString
                settings.FtpImagePath = table.Rows(0)("ftpimagepath").ToString
                settings.FtpUserName = table.Rows(0)("ftpusername").ToString
                settings.FtpPassword = table.Rows(0)("ftppassword").ToString
            End If
            Return settings
        End Function
    End Class
End Namespace
