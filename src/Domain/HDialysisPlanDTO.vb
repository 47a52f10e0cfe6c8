Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>The dialysis plan of one visit, as the plan page fills it for saving.</summary>
    Public Class HDialysisPlanDTO
        ''' <summary>
        ''' DvSlno must be numeric text. SaveUpdateHDPlan converts it with CInt, so a non-number
        ''' ends the save with False.
        ''' </summary>
        Public Property DvSlno As String
        ''' <summary>
        ''' Measurements are saved through DataAccess.Num, so each must be an invariant decimal or
        ''' blank for NULL. AccSite, BathCond, UFGoal, HeparinFree and similar text fields are
        ''' stored as given.
        ''' </summary>
        Public Property PreWeight As String
        Public Property WeightGain As String
        Public Property SBP As String
        Public Property DBP As String
        Public Property Pulse As String
        Public Property Temp As String
        Public Property Respiration As String
        Public Property AccType As String
        Public Property AccSite As String
        Public Property AccNedleSizeA As String
        Public Property AccNedleSizeB As String
        Public Property BathCond As String
        Public Property Duration As String
        Public Property BloodFlowRate As String
        Public Property DialysateFlowRate As String
        Public Property Bolus As String
        Public Property Infusion As String
        Public Property LMWH As String
        Public Property UFGoal As String
        Public Property UFProfile As String
        Public Property HeparinFree As String
        Public Property HeparinFreeReason As String
        Public Property HeparinType As String
        Public Property Conductivity As String
        Public Property DialKplus As String
        Public Property Edema As String
        Public Property OutsideTestCount As String
        Public Property OutsideTestRemark As String
        Public Property AvcanulatedBy As String
        Public Property CatheterPrepBy As String
        Public Property PrimingDoneby As String
        ''' <summary>
        ''' None of the three lists may be Nothing when saving. lstDialMedication must be the
        ''' visit's full medication list, because stored rows whose MediSlNo is missing from it are
        ''' deleted.
        ''' </summary>
        Public Property lstDialMedication As List(Of DialysisMedication)
        ''' <summary>
        ''' Objectives are upserted per question. Comorbidities are upserted per patient and code,
        ''' and any code left out keeps its stored status.
        ''' </summary>
        Public Property lstPlanobjectives As List(Of HDialysisPlanListDTO)
        Public Property LstCommorbidities As List(Of PatientCommorbidities)
    End Class

End Namespace
