''' <summary>
''' Saves an inpatient assessment with three chosen scores, then checks that the print preview shows
''' the entry date, those scores, the total and the print call. The total is 3 + 2 + 1 = 6 because
''' the four unchosen lists save as 0. The second request uses OPIP=OP, so the lookup matches
''' VSC_SLNO rather than IP_NO and finds no row.
''' </summary>
Public Class PrintPreviewTests

    <Fact>
    Public Sub ThePreview_ShowsTheSavedScoresAndTotal_OrSaysNothingIsSaved()
        Dim ptNo As String = NewPatient()
        Dim query As String = "pt_no=" & ptNo & "&AdmitDate=2026/11/20&IpNo=IP01&DoCode=D01&type=IP"
        Save(query, OpenForm(query), "05/12/2026", "OptWeightChannge", "3", "optoedema", "2", "optdiseasestate", "1")

        Dim html As String = GetPage("/Dietary/DTPrintPreview.aspx?Page=DTGlobalAssessment&type=IP&Pt_No=" & ptNo & "&VisitNo=IP01&VisitDate=2026/11/20&DoCode=D01&OPIP=IP&Popup=Y")

        Assert.Contains("Date: 05/12/2026", html)
        Assert.Contains("<td>Weight Change</td><td>3</td>", html)
        Assert.Contains("<td>Presence Of Oedema And / Ascites</td><td>2</td>", html)
        Assert.Contains("<td>Disease State</td><td>1</td>", html)
        Assert.Contains("<th>Total Score</th><th>6</th>", html)
        Assert.Contains("window.print();", html)
        Assert.Contains("No Global Assessment Score saved", GetPage("/Dietary/DTPrintPreview.aspx?Page=DTGlobalAssessment&type=OP&Pt_No=" & ptNo & "&VisitNo=IP01&OPIP=OP&Popup=Y"))
    End Sub

End Class
