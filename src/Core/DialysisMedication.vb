Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>One medicine of a dialysis plan. MediSlNo 0 is a new row.</summary>
    Public Class DialysisMedication
        Public Property DialSLNo As String
        Public Property ItemCode As String
        Public Property MediRemarks As String
        Public Property MediSlNo As Integer
    End Class

End Namespace
