Namespace Cylaza.Mediware.CAS.Core

    Public Class HospitalBLL

        ''' <summary>The hospital's settings; the decimals of its amounts.</summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In Db.Query("SELECT HS_DECIMAL FROM HOSPITAL").Rows
                hospitals.Add(New HospitalDto With {.HospitalDecimal = CInt(row("HS_DECIMAL"))})
            Next
            Return hospitals
        End Function

        ''' <summary>The write-off limit (MHN_WRTOFFLIMIT) of the user in the hospital.</summary>
        Public Function GetMultiHospital(ByVal userCode As String, ByVal multiHospitalCode As String) As DataTable
            Return Db.Query("SELECT MHN_WRTOFFLIMIT FROM USERHOSPITAL WHERE MHN_USERCODE = @user AND MHN_MHCODE = @mh", "@user", userCode, "@mh", multiHospitalCode)
        End Function

    End Class

End Namespace
