Namespace Cylaza.Mediware.CAS.Core

    Public Class BillingBLL

        ''' <summary>The hospital's billing settings: MHC_USERCASHSHIFT.</summary>
        Public Function GetAssameBillType(ByVal multiHospitalCode As String) As DataTable
            Return Db.Query("SELECT MHC_USERCASHSHIFT FROM MULTIHOSPITAL WHERE MH_CODE = @mh", "@mh", multiHospitalCode)
        End Function

        ''' <summary>"0" when the user has a cash shift open in the hospital at that time, else the message to show.</summary>
        Public Function CheckUserShift(ByVal atTime As Date, ByVal userCode As String, ByVal multiHospitalCode As String) As String
            Dim open As Long = CLng(Db.Scalar("SELECT COUNT(*) FROM CASHSHIFT WHERE CS_USERCODE = @user AND CS_MHCODE = @mh AND CS_START <= @at AND (CS_END IS NULL OR CS_END >= @at)",
                                              "@user", userCode, "@mh", multiHospitalCode, "@at", Db.DateText(atTime)))
            Return If(open > 0, "0", "No cash shift is open for this user. Open a shift first.")
        End Function

    End Class

End Namespace
