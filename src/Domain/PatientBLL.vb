Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL

        Public Function LoadPassportDetails(ByVal ptNo As String) As DataTable
            Return DataAccess.GetTable("SELECT nationality, passno, issueplace, issueddate, passportexpiry, docno, docissue, docdate, docexpiry, remarks, editdate FROM patient_passport WHERE pt_no = @ptno",
                                       DataAccess.Param("ptno", ptNo))
        End Function

        ''' <summary>Records a photo uploaded to the photo store; True when written.</summary>
        Public Function UpdatePatientPhoto(ByVal name As String, ByVal fileName As String, ByVal userCode As String) As Boolean
            Return DataAccess.Execute("INSERT INTO patient_photo (ptc_name, ptc_filename, us_code) VALUES (@name, @file, @user)",
                                      DataAccess.Param("name", name), DataAccess.Param("file", fileName), DataAccess.Param("user", userCode)) = 1
        End Function
    End Class
End Namespace
