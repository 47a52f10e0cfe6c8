''' <summary>
''' Checks that opening a visit as a signed-in user returns the fully rendered page, with the visit
''' and patient fields filled in and the title, tab, script and update panel markup present.
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub SignedInUserOpensAVisitFromTheCompiledPage()
        Dim user As New SiteSession("NURSE1")
        user.Open("P1001", 2)
        Assert.Equal("2", user.Value("txtSlNo"))
        Assert.Equal("Ravi Kumar", user.Value("txtpatName"))
        Assert.Contains("class=""TitleDisplay""", user.Html)
        Assert.Contains("id=""tab_1_contents""", user.Html)
        Assert.Contains("<script type=""text/javascript"" src=""DialysisPlan.js""></script>", user.Html)
        Assert.Matches("<div id=""updatepanel2"" style=""height: 100%;"">", user.Html)
    End Sub
End Class
