Namespace Cylaza.Mediware.CAS.Core

    Public Class EClaimBLL

        ''' <summary>"Y" when several hospitals share the program.</summary>
        Public Function GetMultihosp() As String
            Return CStr(Db.Scalar("SELECT HS_MULTIHOSP FROM HOSPITAL"))
        End Function

    End Class

End Namespace
