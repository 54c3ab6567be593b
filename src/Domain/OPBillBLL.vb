Namespace Cylaza.Mediware.CAS.Domain
    Public Class OPBillBLL

        ''' <summary>The visa types (vt_code, vtc_desc); all of them for "".</summary>
        Public Function GetVisaStat(ByVal vtCode As String) As DataTable
            Return DataAccess.GetTable("SELECT vt_code, vtc_desc FROM visa_type WHERE @code = '' OR vt_code = @code ORDER BY vtc_desc",
                                       DataAccess.Param("code", vtCode))
        End Function

        ''' <summary>The countries of residence (nc_code, NCC_COUNTRY); all of them for "".</summary>
        Public Function GetCOR(ByVal ncCode As String) As DataTable
            Return DataAccess.GetTable("SELECT nc_code, ncc_country FROM nationality WHERE @code = '' OR nc_code = @code ORDER BY ncc_country",
                                       DataAccess.Param("code", ncCode))
        End Function
    End Class
End Namespace
