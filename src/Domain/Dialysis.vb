Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The visit's figures that the plan page keeps: serology, the last dialysis and the machine used now.</summary>
    Public Class Dialysis
        Public Property ANTIHBSABRESULT As String
        Public Property Subjective As String
        ''' <summary>
        ''' Preweight, PostWeight and the four BP figures are saved through DataAccess.Num. They
        ''' must be invariant decimal text such as "72.5", or blank for NULL; any other text fails
        ''' the whole save.
        ''' </summary>
        Public Property Preweight As String
        Public Property PostWeight As String
        Public Property BloodGroup As String
        ''' <summary>
        ''' StartBP and EndBP are saved as the last dialysis's systolic and diastolic pressures.
        ''' StartPreBP and EndPreBP are saved as its pre-dialysis pair.
        ''' </summary>
        Public Property StartBP As String
        Public Property EndBP As String
        Public Property StartPreBP As String
        Public Property EndPreBP As String
        ''' <summary>
        ''' Machine, DialyzerBrand and Dialyser are stored as given, so "" stays text. The Post...
        ''' codes below are trimmed, and blank ones are saved as NULL.
        ''' </summary>
        Public Property Machine As String
        Public Property DialyzerBrand As String
        Public Property Dialyser As String
        Public Property ReUseNo As String
        Public Property BloodTubings As String
        Public Property FBV As String
        Public Property HBsAb As String
        Public Property HepatitisB As String
        Public Property HepatitisC As String
        Public Property HIV As String
        ''' <summary>
        ''' When saved, a Nothing date becomes NULL.
        ''' </summary>
        Public Property HepBDate As Date?
        Public Property HepCDate As Date?
        Public Property HivDate As Date?
        Public Property HbsAbDate As Date?
        Public Property DialLastVisitDate As Date?
        Public Property PostMachine As String
        Public Property PostDialyzerBrand As String
        Public Property PostDialyserType As String
        Public Property PostReuseNo As String
    End Class

End Namespace
