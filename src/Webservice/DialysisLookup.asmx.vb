Imports System.Web.Script.Services
Imports System.Web.Services

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The lookups of the plan page's pickers, as JSON: POST {"text": "..."} to
    ''' ../Webservice/DialysisLookup.asmx/&lt;Method&gt;; the answer, in msg.d, is a list of [code, name] pairs whose name
    ''' contains the text.</summary>
    <WebService(Namespace:="http://tempuri.org/")>
    <ScriptService()>
    Public Class DialysisLookup
        Inherits WebService

        ''' <summary>
        ''' Each picker search matches case-insensitively anywhere in the name, and % or _ typed in
        ''' the text act as wildcards.
        ''' </summary>
        <WebMethod()>
        Public Function GetMedicines(ByVal text As String) As List(Of String())
            Return Pairs(New DialysisBLL().GetMedicines(text))
        End Function

        <WebMethod()>
        Public Function GetStaff(ByVal text As String) As List(Of String())
            ' An empty code searches by name only. Unlike the other lookups, a null text returns
            ' no rows here, because Nothing is not turned into "".
            Return Pairs(New DialysisBLL().GetDialysisStaff("", text))
        End Function

        <WebMethod()>
        Public Function GetMachines(ByVal text As String) As List(Of String())
            Return Pairs(New DialysisBLL().GetMachines(text))
        End Function

        <WebMethod()>
        Public Function GetDialyzerBrands(ByVal text As String) As List(Of String())
            Return Pairs(New DialysisBLL().GetDialyzerBrands(text))
        End Function

        <WebMethod()>
        Public Function GetDialyserTypes(ByVal text As String) As List(Of String())
            Return Pairs(New DialysisBLL().GetDialyserTypes(text))
        End Function

        ''' <summary>
        ''' Each pair is the row's first two columns, code then name, in the query's order. A DBNull
        ''' value becomes an empty string.
        ''' </summary>
        Private Shared Function Pairs(ByVal dt As DataTable) As List(Of String())
            Return dt.Rows.Cast(Of DataRow)().Select(Function(r) New String() {r(0).ToString(), r(1).ToString()}).ToList()
        End Function
    End Class

End Namespace
