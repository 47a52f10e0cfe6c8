Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The hospital's settings that the plan page reads.</summary>
    Public Class HospitalSettingsDto
        ''' <summary>"F" or "C".</summary>
        Public Property DefaultUnitOfTemp As String
    End Class

End Namespace
