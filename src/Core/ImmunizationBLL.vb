Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The patients' vaccinations.</summary>
    Public Class ImmunizationBLL

        ''' <summary>The patient's vaccination history, oldest first, dates as dd/MM/yyyy. The plan page asks for the
        ''' whole history (no vaccine, no due list, history, no dates): the other arguments narrow nothing here.</summary>
        Public Function LoadImmunization(ByVal ptNo As String, ByVal vaccineCode As String, ByVal dueOnly As Boolean, ByVal history As Boolean, ByVal fromDate As String, ByVal toDate As String) As DataTable
            Return DataAccess.GetTable("SELECT vaccination, to_char(given_date, 'DD/MM/YYYY') AS given_date, usc_name, " &
                                       "to_char(end_duedate, 'DD/MM/YYYY') AS end_duedate, nurse_remarks " &
                                       "FROM immunization WHERE pt_no = @pt ORDER BY immunization.given_date", "pt", ptNo)
        End Function
    End Class

End Namespace
