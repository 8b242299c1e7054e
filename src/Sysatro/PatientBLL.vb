Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Sysatro.CAS.Domain

    Public Class PatientBLL

        ''' <summary>
        ''' The number that a patient's bills stand under: a transferred patient's new number where one
        ''' is recorded, else the number as given.
        ''' </summary>
        Public Function PatientNumberConvert(ByVal patientNo As String) As String
            Dim newNo As Object = Db.Scalar("SELECT PTC_NEWPTNO FROM PATIENT WHERE PT_NO = @no AND PTC_NEWPTNO <> ''", "@no", patientNo)
            Return If(newNo Is Nothing OrElse IsDBNull(newNo), patientNo, CStr(newNo))
        End Function

    End Class

End Namespace
