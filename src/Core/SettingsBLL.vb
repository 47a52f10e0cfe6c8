Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The hospital's settings.</summary>
    Public Class SettingsBLL

        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            ' Only the first row is read. With no row, DefaultUnitOfTemp stays Nothing. A NULL
            ' column gives an empty string, since DBNull.ToString returns one.
            Dim dt As DataTable = DataAccess.GetTable("SELECT default_unit_of_temp FROM hospital_settings")
            If dt.Rows.Count > 0 Then settings.DefaultUnitOfTemp = dt.Rows(0)("default_unit_of_temp").ToString()
            Return settings
        End Function
    End Class

End Namespace
