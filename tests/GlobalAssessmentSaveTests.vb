''' <summary>
''' Drives the save round trip against the running site. Each test uses a fresh patient, posts the
''' form with chosen list values, then reopens the form to read back what was stored. Together they
''' cover the first insert, refusal when nothing is chosen, a second save updating the same key,
''' separate records for two visits of one patient, and a failed save being reported and logged.
''' </summary>
Public Class GlobalAssessmentSaveTests

    <Fact>
    Public Sub SavingANewAssessment_StoresItAndShowsItAgain()
        Dim query As String = OpQuery(NewPatient(), "V001")

        ' Lists not named here re-post what the page shows, which is "0" for a new patient, so
        ' optoedema reads back as 0.
        Dim response As String = Save(query, OpenForm(query), "05/12/2026", "OptWeightChannge", "2", "optdiseasestate", "3")

        Assert.Contains("ShowSuccess();", response)
        Dim html As String = OpenForm(query)
        Assert.Equal("2", Selected(html, "OptWeightChannge"))
        Assert.Equal("3", Selected(html, "optdiseasestate"))
        Assert.Equal("0", Selected(html, "optoedema"))
        Assert.Equal("05/12/2026", Hidden(html, "txt_frmDate"))
        Assert.Contains("name=""btnPrint""", html)
    End Sub

    <Fact>
    Public Sub SavingWithNothingChosen_SaysNoChangesAndStoresNothing()
        Dim query As String = OpQuery(NewPatient(), "V001")

        Assert.Contains("ShowError('Error','No changes found');", Save(query, OpenForm(query), "05/12/2026"))
        Dim html As String = OpenForm(query)
        ' An empty hidden key means no row was stored, and no print button is offered.
        Assert.Equal("", Hidden(html, "hdnsacslno"))
        Assert.DoesNotContain("name=""btnPrint""", html)
    End Sub

    <Fact>
    Public Sub SavingAgain_ChangesTheSameRecord()
        Dim query As String = OpQuery(NewPatient(), "V001")
        Save(query, OpenForm(query), "05/12/2026", "optgisymptoms", "1")
        Dim first As String = OpenForm(query)

        Assert.Contains("ShowSuccess();", Save(query, first, "06/12/2026", "optgisymptoms", "3", "optlossofsub", "2"))

        Dim html As String = OpenForm(query)
        ' An unchanged hdnsacslno shows that the second post updated the row rather than inserting
        ' a new one.
        Assert.Equal(Hidden(first, "hdnsacslno"), Hidden(html, "hdnsacslno"))
        Assert.Equal("3", Selected(html, "optgisymptoms"))
        Assert.Equal("2", Selected(html, "optlossofsub"))
        Assert.Equal("06/12/2026", Hidden(html, "txt_frmDate"))
    End Sub

    <Fact>
    Public Sub TwoVisitsOfOnePatient_KeepTheirOwnRecords()
        Dim ptNo As String = NewPatient()
        Save(OpQuery(ptNo, "V001"), OpenForm(OpQuery(ptNo, "V001")), "05/12/2026", "optfunctionalstatus", "1")

        ' The response from the first V002 save is reused as the page for the next post, so its
        ' hidden fields carry that record's key.
        Dim second As String = Save(OpQuery(ptNo, "V002"), OpenForm(OpQuery(ptNo, "V002")), "06/12/2026", "optfunctionalstatus", "3")
        Save(OpQuery(ptNo, "V002"), second, "06/12/2026", "optfunctionalstatus", "2")

        Assert.Equal("1", Selected(OpenForm(OpQuery(ptNo, "V001")), "optfunctionalstatus"))
        Assert.Equal("2", Selected(OpenForm(OpQuery(ptNo, "V002")), "optfunctionalstatus"))
    End Sub

    <Fact>
    Public Sub AFailedSave_IsLoggedAndReported()
        Dim query As String = OpQuery(NewPatient(), "V001")
        Dim html As String = OpenForm(query)
        Dim db As String = Path.Combine(AppData, "Dietary.db")
        Dim log As String = Path.Combine(AppData, "ErrorLog.txt")
        ' Only log text appended after this offset is checked, so older entries can't satisfy the
        ' assertion.
        Dim logSize As Long = If(File.Exists(log), New FileInfo(log).Length, 0)
        Dim response As String

        ' Moving the database file aside makes the save fail. Finally moves it back even if the
        ' post throws, so later tests still find it.
        File.Move(db, db & ".away")
        Try
            response = Save(query, html, "05/12/2026", "optchangefudintake", "2")
        Finally
            File.Move(db & ".away", db)
        End Try

        Assert.Contains("ShowError('Error','Failed to Save Global Assessment Score');", response)
        Assert.Contains("Method : Save", File.ReadAllText(log).Substring(CInt(logSize)))
        Assert.Equal("", Hidden(OpenForm(query), "hdnsacslno"))
    End Sub

End Class
