Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Web
Imports Npgsql

''' <summary>A user of the running site (SITE_URL), signed in through the stand-in, driving the plan page as a browser
''' would: it keeps the cookies, reads the form's fields and posts them back with the view state.</summary>
Public Class SiteSession
    ''' <summary>
    ''' SITE_URL, when set, replaces the default address; it is read once, when the class is first
    ''' used.
    ''' </summary>
    Public Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Const Database As String = "Host=127.0.0.1;Database=dialysis;Username=dialysis;Password=dialysis"

    Private ReadOnly _client As HttpClient
    ''' <summary>
    ''' Open sets this and every PostBack reuses it, so a page must be opened before posting; posts
    ''' go to the page's own URL.
    ''' </summary>
    Private _url As String
    Public Html As String
    ''' <summary>
    ''' These are the name-to-value pairs a browser would submit, rebuilt by Load from each reply;
    ''' tests change them before PostBack.
    ''' </summary>
    Public Fields As New Dictionary(Of String, String)

    ''' <summary>Signs the user in; Nothing leaves the session without a signed-in user.</summary>
    Public Sub New(ByVal userCode As String)
        ' The cookie container carries the sign-in cookie, and any session cookie, into every
        ' later request.
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
        If userCode IsNot Nothing Then _client.GetAsync(SiteUrl & "/SignIn.axd?UserCode=" & userCode & "&UserName=" & userCode & "&HoCode=H1&ReturnUrl=/Img/OK.png").Result.EnsureSuccessStatusCode()
    End Sub

    Public Sub Open(ByVal ptNo As String, ByVal visitNo As Integer, Optional ByVal extra As String = "")
        _url = SiteUrl & "/Dialysis/DialysisPlan.aspx?Pt_No=" & ptNo & "&VisitNo=" & visitNo & extra
        ' A fresh GET rebuilds Fields from the new page, dropping any earlier edits.
        Load(_client.GetAsync(_url).Result)
    End Sub

    ''' <summary>Posts the form back as the control eventTarget does (a button, or an image button with ".x").</summary>
    Public Sub PostBack(ByVal eventTarget As String, Optional ByVal argument As String = "")
        ' Fields is copied so that the click markers added below are not left in it for later
        ' posts.
        Dim data As New Dictionary(Of String, String)(Fields)
        If eventTarget.EndsWith(".x") Then
            ' Image buttons are posted as a click at name.x and name.y; other controls use
            ' __EVENTTARGET and __EVENTARGUMENT, as the ASP.NET postback script would set them.
            data(eventTarget) = "5" : data(eventTarget.Replace(".x", ".y")) = "5"
        Else
            data("__EVENTTARGET") = eventTarget : data("__EVENTARGUMENT") = argument
        End If
        Load(_client.PostAsync(_url, New FormUrlEncodedContent(data)).Result)
    End Sub

    Private Sub Load(ByVal response As HttpResponseMessage)
        Html = response.Content.ReadAsStringAsync().Result
        ' The page body is the failure message, so an error page shows its text.
        Assert.True(response.StatusCode = HttpStatusCode.OK, Html)
        Fields.Clear()
        ' Inputs are read as a browser submits them: unnamed and disabled ones are skipped, boxes
        ' count only when checked, and buttons and other types never count.
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim type As String = If(Attr(m.Value, "type"), "text")
            If Attr(m.Value, "name") Is Nothing OrElse Attr(m.Value, "disabled") IsNot Nothing Then Continue For
            If type = "checkbox" OrElse type = "radio" Then
                If Attr(m.Value, "checked") IsNot Nothing Then Fields(Attr(m.Value, "name")) = If(Attr(m.Value, "value"), "on")
            ElseIf type = "text" OrElse type = "hidden" Then
                Fields(Attr(m.Value, "name")) = If(Attr(m.Value, "value"), "")
            End If
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b([^>]*)>(.*?)</select>", RegexOptions.Singleline)
            If Attr(m.Groups(1).Value, "disabled") IsNot Nothing Then Continue For
            Dim options = Regex.Matches(m.Groups(2).Value, "<option\b[^>]*>").Cast(Of Match)().Select(Function(o) o.Value).ToList()
            ' With no option marked selected the first one is used, as a browser would do; an
            ' empty select is left out.
            Dim chosen As String = If(options.FirstOrDefault(Function(o) Attr(o, "selected") IsNot Nothing), options.FirstOrDefault())
            If chosen IsNot Nothing Then Fields(Attr(m.Groups(1).Value, "name")) = Attr(chosen, "value")
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b([^>]*)>(.*?)</textarea>", RegexOptions.Singleline)
            ' The text is HTML-decoded, and leading line breaks from the markup are trimmed.
            If Attr(m.Groups(1).Value, "disabled") Is Nothing Then Fields(Attr(m.Groups(1).Value, "name")) = HttpUtility.HtmlDecode(m.Groups(2).Value).TrimStart(ControlChars.Cr, ControlChars.Lf)
        Next
    End Sub

    Private Shared Function Attr(ByVal tag As String, ByVal name As String) As String
        ' Only attributes written as name="value" after whitespace are found; a missing one gives
        ' Nothing.
        Dim m As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(m.Success, HttpUtility.HtmlDecode(m.Groups(1).Value), Nothing)
    End Function

    ''' <summary>The field whose name ends with the control's id (repeater rows: "ctl01$hdnMedicode").</summary>
    Public Function Key(ByVal idSuffix As String) As String
        ' Single throws unless exactly one submitted field matches, so an id repeated across grid
        ' rows needs a full name from InputNames.
        Return Fields.Keys.Single(Function(k) k = idSuffix OrElse k.EndsWith("$" & idSuffix))
    End Function

    Public Sub SetValue(ByVal idSuffix As String, ByVal value As String)
        Fields(Key(idSuffix)) = value
    End Sub

    ''' <summary>The names of the inputs (buttons and unticked boxes too) of the control id, in page order.</summary>
    Public Function InputNames(ByVal idSuffix As String) As List(Of String)
        ' Unlike Fields, this scans every named input, including disabled ones, unticked boxes and
        ' buttons.
        Return Regex.Matches(Html, "<input\b[^>]*>").Cast(Of Match)().Select(Function(m) Attr(m.Value, "name")) _
            .Where(Function(n) n IsNot Nothing AndAlso (n = idSuffix OrElse n.EndsWith("$" & idSuffix))).ToList()
    End Function

    ''' <summary>The whole tag of the element with this id.</summary>
    Public Function Tag(ByVal id As String) As String
        Dim m As Match = Regex.Match(Html, "<\w+\b[^>]*\sid=""" & id & """[^>]*>")
        Assert.True(m.Success, "no element " & id)
        Return m.Value
    End Function

    Public Function Value(ByVal id As String) As String
        ' A missing value attribute reads as an empty string.
        Return If(Attr(Tag(id), "value"), "")
    End Function

    Public Function IsDisabled(ByVal id As String) As Boolean
        Return Attr(Tag(id), "disabled") IsNot Nothing
    End Function

    ''' <summary>A new open visit of the patient, the latest of that patient's visits.</summary>
    Public Shared Function NewVisit(ByVal ptNo As String) As Integer
        ' The visit is dated one day after the patient's latest, so the new one becomes the
        ' latest; RETURNING hands back its generated number.
        Return CInt(Scalar("INSERT INTO dialysis_visit (pt_no, dvd_visitdate) SELECT @pt, max(dvd_visitdate) + 1 FROM dialysis_visit " &
                           "WHERE pt_no = @pt RETURNING dv_slno", "pt", ptNo))
    End Function

    Public Shared Function Scalar(ByVal sql As String, ByVal ParamArray args() As Object) As Object
        ' This takes the first column of the first row; no rows gives Nothing, and a database NULL
        ' is turned into Nothing too.
        Dim value As Object = Rows(sql, args).Select(Function(r) r(0)).FirstOrDefault()
        Return If(TypeOf value Is DBNull, Nothing, value)
    End Function

    Public Shared Function Rows(ByVal sql As String, ByVal ParamArray args() As Object) As List(Of Object())
        Using conn As New NpgsqlConnection(Database)
            conn.Open()
            Using cmd As New NpgsqlCommand(sql, conn)
                ' args alternate name and value, so ("v", visit) binds @v; an odd trailing item is
                ' never bound.
                For i As Integer = 0 To args.Length - 2 Step 2
                    cmd.Parameters.AddWithValue(CStr(args(i)), args(i + 1))
                Next
                Dim result As New List(Of Object())
                Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                    While reader.Read()
                        ' Each row is copied into its own array, so the results stay usable after
                        ' the connection closes.
                        Dim row(reader.FieldCount - 1) As Object
                        reader.GetValues(row)
                        result.Add(row)
                    End While
                End Using
                Return result
            End Using
        End Using
    End Function
End Class
