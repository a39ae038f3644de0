' Reaches the running site over HTTP as a browser does: opens the form and posts it back.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Site

    ''' <summary>
    ''' SITE_URL overrides the default local address.
    ''' </summary>
    Public ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    ''' <summary>
    ''' Climbs four folders up from the test output folder to the site's App_Data, where the tests
    ''' reach the database and log files directly.
    ''' </summary>
    Public ReadOnly AppData As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "src", "App_Data"))

    Public Function NewPatient() As String
        ' 'T' plus the first 12 hex digits of a new GUID gives each test its own patient, so
        ' records from earlier runs don't collide.
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Public Function OpQuery(ByVal ptNo As String, ByVal visitNo As String) As String
        Return "pt_no=" & ptNo & "&VisitNo=" & visitNo & "&VisitDate=2026/12/01&DoCode=D01&type=OP"
    End Function

    Public Function GetPage(ByVal pathAndQuery As String) As String
        Using client As New WebClient With {.Encoding = Encoding.UTF8}
            Return client.DownloadString(BaseUrl & pathAndQuery)
        End Using
    End Function

    Public Function OpenForm(ByVal query As String) As String
        Return GetPage("/Dietary/DTGlobalAssessmentScoring.aspx?" & query)
    End Function

    ' Posts the form in `html` back with Save, the given list values (id, value, id, value ...) and the date.
    Public Function Save(ByVal query As String, ByVal html As String, ByVal entryDate As String, ByVal ParamArray scores() As String) As String
        Dim fields As New NameValueCollection
        ' Collects every named input, hidden or not, but only tags that end in " />". An input
        ' with no value attribute posts as an empty string.
        For Each m As Match In Regex.Matches(html, "<input (?:type=""hidden"" )?name=""(\w+)""[^>]*?(?:value=""([^""]*)"")? />")
            fields(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        ' Each list first takes the value the page shows as selected, so lists not named in scores
        ' post their current value.
        For Each id As String In {"OptWeightChannge", "optlossofsub", "optchangefudintake", "optoedema", "optgisymptoms", "optfunctionalstatus", "optdiseasestate"}
            fields(id) = Selected(html, id)
        Next
        ' scores alternates id and value, so its length must be even.
        For i As Integer = 0 To scores.Length - 1 Step 2
            fields(scores(i)) = scores(i + 1)
        Next
        fields("txt_frmDate") = entryDate
        ' Posts __EVENTTARGET as btnsave, as an ASP.NET postback from that control would.
        fields("__EVENTTARGET") = "btnsave"
        Using client As New WebClient
            Return Encoding.UTF8.GetString(client.UploadValues(BaseUrl & "/Dietary/DTGlobalAssessmentScoring.aspx?" & query, fields))
        End Using
    End Function

    Public Function Selected(ByVal html As String, ByVal id As String) As String
        Dim list As String = Regex.Match(html, "id=""" & id & """>(.*?)</select>", RegexOptions.Singleline).Groups(1).Value
        ' Only single-digit values match. A list with no selected option reads as "0".
        Dim m As Match = Regex.Match(list, "selected=""selected"" value=""(\d)""")
        Return If(m.Success, m.Groups(1).Value, "0")
    End Function

    Public Function Hidden(ByVal html As String, ByVal id As String) As String
        ' Returns "" when the id is missing or the tag has no value attribute.
        Return Regex.Match(html, "id=""" & id & """[^>]*?(?:value=""([^""]*)"")? />").Groups(1).Value
    End Function

End Module
