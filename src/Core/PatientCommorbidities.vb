Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Whether a patient has one comorbidity: CommStat "Y" or "N".</summary>
    Public Class PatientCommorbidities
        Public Property CommorbidityCode As String
        Public Property PatientNo As String
        Public Property CommStat As String
        Public Property UserCode As String
    End Class

End Namespace
