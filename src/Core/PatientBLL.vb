Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The patients.</summary>
    Public Class PatientBLL

        ''' <summary>Whether a disease status is recorded for the patient in the module.</summary>
        Public Function CheckDiseasesStatus(ByVal ptNo As String, ByVal moduleCode As String) As Boolean
            Return DataAccess.GetTable("SELECT 1 FROM patient_disease_status WHERE pt_no = @pt AND module_code = @module",
                                       "pt", ptNo, "module", moduleCode).Rows.Count > 0
        End Function
    End Class

End Namespace
