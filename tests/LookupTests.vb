Imports System.Net.Http
Imports System.Text

Public Class LookupTests

    ''' <summary>
    ''' Each row names a lookup web method, a search text and the only JSON array expected back, one
    ''' code-and-name pair per match.
    ''' </summary>
    <Theory>
    <InlineData("GetMedicines", "sucrose", "[[""M003"",""Iron Sucrose 100 mg""]]")>
    <InlineData("GetStaff", "thom", "[[""S01"",""Sara Thomas""]]")>
    <InlineData("GetMachines", "nipro", "[[""EQ2"",""Nipro Surdial""]]")>
    <InlineData("GetDialyzerBrands", "fres", "[[""DB1"",""Fresenius""]]")>
    <InlineData("GetDialyserTypes", "low", "[[""DT2"",""Low Flux""]]")>
    Public Sub EachLookupAnswersTheMatchingEntries(ByVal method As String, ByVal text As String, ByVal expected As String)
        ' ASP.NET script services wrap the result in a "d" property, and a text matching nothing
        ' gives an empty array.
        Assert.Equal("{""d"":" & expected & "}", Lookup(method, text))
        Assert.Equal("{""d"":[]}", Lookup(method, "zzz"))
    End Sub

    Private Shared Function Lookup(ByVal method As String, ByVal text As String) As String
        Using client As New HttpClient()
            Dim body As New StringContent("{""text"":""" & text & """}", Encoding.UTF8, "application/json")
            ' This blocks on .Result, and the reply body is returned whatever the status code, so
            ' a failing call shows up as a mismatch in the assertion.
            Dim response As HttpResponseMessage = client.PostAsync(SiteSession.SiteUrl & "/Webservice/DialysisLookup.asmx/" & method, body).Result
            Return response.Content.ReadAsStringAsync().Result
        End Using
    End Function
End Class
