Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>One answer of the plan: a dialysis objective or an access-status question, "Y" or "N".</summary>
    Public Class HDialysisPlanListDTO
        Public Property DvSlno As String
        Public Property QuestionId As String
        Public Property Value As String
    End Class

End Namespace
