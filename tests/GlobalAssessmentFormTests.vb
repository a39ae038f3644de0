''' <summary>
''' Opens the scoring form over HTTP, once with an outpatient query and once with an inpatient
''' query, and checks the markup that comes back. The theory expects seven select lists and a hidden
''' minimum date taken from the visit or admit date. It also expects a maximum date of tomorrow in
''' yyyy/M/dd form and a date box prefilled with today. The fact collapses whitespace so it can
''' check that each label cell sits directly before its control, that both print URL branches are
''' present, and that the table closes before the save button.
''' </summary>
Public Class GlobalAssessmentFormTests

    <Theory>
    <InlineData("pt_no=P001&VisitNo=V001&VisitDate=2026/12/01&DoCode=D01&type=OP", "2026/12/01")>
    <InlineData("pt_no=P001&AdmitDate=2026/11/20&IpNo=IP01&DoCode=D01&type=IP", "2026/11/20")>
    Public Sub OpeningTheForm_ShowsTheSevenListsAndBoundsTheDate(ByVal query As String, ByVal minDate As String)
        Dim html As String = OpenForm(query)

        Assert.Equal(7, Regex.Matches(html, "<select name=""\w+"" id=""\w+"">").Count)
        Assert.Equal(minDate, Hidden(html, "hdnMinDate"))
        ' "M" has no leading zero, so 5 March 2026 gives "2026/3/05".
        Assert.Equal(DateTime.Now.AddDays(1).ToString("yyyy/M/dd", Globalization.CultureInfo.InvariantCulture), Hidden(html, "hdnMaxDate"))
        Assert.Contains("$('#txt_frmDate').val('" & DateTime.Today.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "');", html)
    End Sub

    <Fact>
    Public Sub TheView_PutsEachLabelBeforeItsListAndClosesBothPrintBranches()
        ' Collapsing every whitespace run to one space lets the expected fragments use single
        ' spaces between tags.
        Dim html As String = Regex.Replace(OpenForm("pt_no=P001&AdmitDate=2026/11/20&IpNo=IP01&DoCode=D01&type=IP"), "\s+", " ")

        For Each pair As String() In {
            New String() {"Weight Change", "OptWeightChannge"}, New String() {"Loss Of Subcutaneous Fat And / Or Muscle Wasting", "optlossofsub"},
            New String() {"Change In Food Intake", "optchangefudintake"}, New String() {"Presence Of Oedema And / Ascites", "optoedema"},
            New String() {"Gastrointestinal Symptoms", "optgisymptoms"}, New String() {"Functional Status", "optfunctionalstatus"},
            New String() {"Disease State", "optdiseasestate"}, New String() {"Total Score", "txttotalscore"}}
            Assert.Matches("<td colspan=""2""> " & Regex.Escape(pair(0)) & "</td> <td> <(select|input) name=""" & pair(1) & """", html)
        Next
        Assert.Contains("'&DoCode=' + 'D01' + '&OPIP=OP&Popup=Y';", html)
        Assert.Contains("'&DoCode=' + 'D01' + '&OPIP=IP&Popup=Y'; } window.open(url, '_blank');", html)
        Assert.Matches("</table> </div> <input type=""button"" name=""btnsave""", html)
    End Sub

End Class
