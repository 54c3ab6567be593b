Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL

        ''' <summary>
        ''' Returns the patient_passport rows for pt_no, or an empty table for an unknown patient;
        ''' editdate is the time Editpatient last wrote the row.
        ''' </summary>
        Public Function LoadPassportDetails(ByVal ptNo As String) As DataTable
            Return DataAccess.GetTable("SELECT nationality, passno, issueplace, issueddate, passportexpiry, docno, docissue, docdate, docexpiry, remarks, editdate FROM patient_passport WHERE pt_no = @ptno",
                                       DataAccess.Param("ptno", ptNo))
        End Function

        ''' <summary>Records a photo of the patient uploaded to the photo store; True when written.</summary>
        Public Function UpdatePatientPhoto(ByVal ptNo As String, ByVal fileName As String, ByVal userCode As String) As Boolean
            ' True only when exactly one row is inserted; a database error is not caught here, so
            ' it reaches the caller as an exception rather than as False.
            Return DataAccess.Execute("INSERT INTO patient_photo (pt_no, ptc_filename, us_code) VALUES (@ptno, @file, @user)",
                                      DataAccess.Param("ptno", ptNo), DataAccess.Param("file", fileName), DataAccess.Param("user", userCode)) = 1
        End Function
    End Class
End Namespace
