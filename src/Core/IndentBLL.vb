Namespace Cylaza.Mediware.CAS.Core

    Public Class IndentBLL

        Public Function GetHospitalSettings() As IndentHospitalSettingsDto
            ' GetFinantialYear builds a date from this value as a month, so HS_FINSTARTMONTH must
            ' lie between 1 and 12.
            Return New IndentHospitalSettingsDto With {.FinYearStartingMonth = CInt(Db.Scalar("SELECT HS_FINSTARTMONTH FROM HOSPITAL"))}
        End Function

        ''' <summary>The hospitals (MH_CODE, MHC_DESC).</summary>
        Public Function GetMultiHospitalList(ByVal multiHospitalCode As String, ByVal description As String, ByVal userCode As String) As DataTable
            ' Lists every MULTIHOSPITAL row, sorted by description.
            Return Db.Query("SELECT MH_CODE, MHC_DESC FROM MULTIHOSPITAL ORDER BY MHC_DESC")
        End Function

    End Class

End Namespace
