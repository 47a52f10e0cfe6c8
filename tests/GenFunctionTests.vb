Imports Cylaza.Mediware.CAS.Core

Public Class GenFunctionTests

    <Fact>
    Public Sub ConvertToDateReadsDayMonthYear()
        Dim fn As New GenFunction
        Dim result As Date
        ' ConvertToDate reports success through its Boolean result and writes the parsed date into
        ' the ByRef argument, so the same variable is reused for each call.
        Assert.True(fn.ConvertToDate("05/01/2026", result, "dd/MM/yyyy"))
        Assert.Equal(New Date(2026, 1, 5), result)
        ' ConvertToDate returns False rather than throwing, both for a string in another layout
        ' and for a day the month does not have.
        Assert.False(fn.ConvertToDate("2026-01-05", result, "dd/MM/yyyy"))
        Assert.False(fn.ConvertToDate("31/02/2026", result, "dd/MM/yyyy"))
    End Sub
End Class
