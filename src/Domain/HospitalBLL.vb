Namespace Cylaza.Sysatro.CAS.Domain
    Public Class HospitalBLL
        ' The hospitals that the user works in: MH_CODE and MHC_DESC. No further condition is applied.
        Public Function GetMultiHospital(ByVal UserCode As String, ByVal Condition As String) As DataTable
            Return GetDataTable("SELECT h.mh_code, h.mhc_desc FROM hospital h JOIN user_hospital u ON u.mh_code = h.mh_code" &
                                " WHERE u.user_code = @user ORDER BY h.mhc_desc", "user", UserCode)
        End Function
    End Class
End Namespace
