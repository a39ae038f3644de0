Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Globalization
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' Page that reads and writes one assessment record for a patient. The record holds seven
''' select-list ratings and an entry date, and is found by patient number plus either the visit
''' number or the admission number.
''' </summary>
Public Class Dietary_GlobalAssessmentScoring
    Inherits System.Web.UI.Page

    Protected WithEvents Head1 As HtmlHead
    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents EntryDate As HtmlGenericControl
    Protected WithEvents hdnvisitdate As HtmlInputHidden
    Protected WithEvents hdnadmitdate As HtmlInputHidden
    Protected WithEvents hdnMaxDate As HtmlInputHidden
    Protected WithEvents hdnMinDate As HtmlInputHidden
    Protected WithEvents hdnsacslno As HtmlInputHidden
    Protected WithEvents hdntxtfrom As HtmlInputHidden
    Protected WithEvents hdnValidDates As HtmlInputHidden
    Protected WithEvents txt_frmDate As HtmlInputText
    Protected WithEvents div_FromDate As HtmlGenericControl
    Protected WithEvents OptWeightChannge As HtmlSelect
    Protected WithEvents optlossofsub As HtmlSelect
    Protected WithEvents optchangefudintake As HtmlSelect
    Protected WithEvents optoedema As HtmlSelect
    Protected WithEvents optgisymptoms As HtmlSelect
    Protected WithEvents optfunctionalstatus As HtmlSelect
    Protected WithEvents optdiseasestate As HtmlSelect
    Protected WithEvents txttotalscore As HtmlInputText
    Protected WithEvents btnPrint As Button
    Protected WithEvents btnsave As Button
    Protected WithEvents btnclose As Button
    Protected WithEvents btnhide As Button
    Protected WithEvents update1 As UpdatePanel
    Protected WithEvents formnew As HtmlForm

    ''' <summary>
    ''' Holds "IP" when the AdmitDate request value is present, or "OP" when only VisitDate is
    ''' present; otherwise it stays empty. It is reset on every request, postbacks included, because
    ''' LoadData reads it both on first load and after a save.
    ''' </summary>
    Dim patType As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Tomorrow's date in year/month/day form, with the month unpadded and the day padded to
        ' two digits, using the invariant culture so the output does not depend on the server
        ' culture.
        hdnMaxDate.Value = DateTime.Now.AddDays(1).ToString("yyyy/M/dd", CultureInfo.InvariantCulture)
        ' AdmitDate takes precedence, so when both values are sent the page is treated as "IP" and
        ' the minimum date is the admission date.
        If Request("AdmitDate") <> "" Then
            hdnMinDate.Value = Request("AdmitDate")
            patType = "IP"
        ElseIf Request("VisitDate") <> "" Then
            hdnMinDate.Value = Request("VisitDate")
            patType = "OP"
        End If
        ' Loads only on the first GET. On a postback, reloading here would overwrite the posted
        ' select values before btnsave_Click reads them.
        If Not IsPostBack Then
            Call LoadData()
        End If
    End Sub

    ''' <summary>
    ''' Builds a filter string and fetches matching rows, then fills the form from the first row
    ''' only. Returns True on success, or False after logging the exception.
    ''' </summary>
    Private Function LoadData() As Boolean
        Dim dtoScore As New SubGlobalAssessScoreDto
        Dim bllScore As New SubGlobalAssessScoreBLL
        Dim Gen As New GenFunction
        Dim dt As New DataTable
        Dim WhrCond As String = ""

        Try
            ' Single quotes are doubled so each value stays inside its quoted literal, e.g. O'Neil
            ' becomes O''Neil. When patType is empty, only the patient filter is applied.
            WhrCond = " PT_NO='" & Replace(Request("pt_no"), "'", "''") & "'"
            If (patType = "OP") Then
                WhrCond = WhrCond + " AND  VSC_SLNO = '" & Replace(Request("VisitNo"), "'", "''") & "'"
            ElseIf patType = "IP" Then
                WhrCond = WhrCond + " AND IP_NO = '" & Replace(Request("IpNo"), "'", "''") & "'"
            End If
            dt = bllScore.GetSubglobalAssessment(WhrCond)
            ' With no rows, the controls keep their current values, and hdnsacslno keeps any value
            ' posted back from the browser.
            If dt.Rows.Count > 0 Then
                If Not IsDBNull(dt.Rows(0).Item("SAC_Slno")) Then
                    hdnsacslno.Value = CType(dt.Rows(0).Item("SAC_Slno"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_WEIGHTCHANGE")) Then
                    OptWeightChannge.Value = CType(dt.Rows(0).Item("SAN_WEIGHTCHANGE"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_CHANGEFOOD")) Then
                    optchangefudintake.Value = CType(dt.Rows(0).Item("SAN_CHANGEFOOD"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_GISYMPTOM")) Then
                    optgisymptoms.Value = CType(dt.Rows(0).Item("SAN_GISYMPTOM"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_FUNCSTATUS")) Then
                    optfunctionalstatus.Value = CType(dt.Rows(0).Item("SAN_FUNCSTATUS"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_DISEASESTATE")) Then
                    optdiseasestate.Value = CType(dt.Rows(0).Item("SAN_DISEASESTATE"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_LOSSOFSUBFAT")) Then
                    optlossofsub.Value = CType(dt.Rows(0).Item("SAN_LOSSOFSUBFAT"), String)
                End If
                If Not IsDBNull(dt.Rows(0).Item("SAN_PRESENCEOEDEMA")) Then
                    optoedema.Value = CType(dt.Rows(0).Item("SAN_PRESENCEOEDEMA"), String)
                End If
                ' The stored value is turned into a string and then back into a Date using the
                ' current culture. It is shown as dd/MM/yyyy, the same format Save parses.
                If Not IsDBNull(dt.Rows(0).Item("SAD_EDDATE")) Then
                    txt_frmDate.Value = Gen.GetDateString(CType(dt.Rows(0).Item("SAD_EDDATE").ToString(), Date), "dd/MM/yyyy")
                End If
            End If
            ' Print is offered only once a record key is known, that is, after a record has been
            ' found or saved.
            If hdnsacslno.Value <> "" Then
                btnPrint.Visible = True
            Else
                btnPrint.Visible = False
            End If
            Return True
        Catch ex As Exception
            Gen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    Protected Sub btnsave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnsave.Click
        Save()
    End Sub

    ''' <summary>
    ''' Collects the request, session and form values into the DTO and counts how many ratings are
    ''' above zero. It updates when a key is already held; otherwise it inserts only if at least one
    ''' rating is nonzero. On success it signals the browser and reloads the form.
    ''' </summary>
    Private Function Save() As Boolean
        Dim dtoScore As New SubGlobalAssessScoreDto
        Dim bllScore As New SubGlobalAssessScoreBLL
        Dim Gen As New GenFunction
        Dim cnt As Integer = 0
        Dim frmDate As DateTime
        Dim txtDate As DateTime

        Try
            dtoScore.PT_No = Request("PT_NO")
            dtoScore.Do_Code = Request("DoCode")
            dtoScore.US_Code = CType(Session("UserCode"), String)
            dtoScore.mh_code = CType(Session("HoCode"), String)
            ' The hidden field gives the first date. The visible textbox replaces it only when it
            ' parses exactly as dd/MM/yyyy.
            Gen.ConvertToDate(hdntxtfrom.Value, frmDate, "dd/MM/yyyy")
            If DateTime.TryParseExact(txt_frmDate.Value.ToString(), "dd/MM/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.AdjustToUniversal, txtDate) Then frmDate = txtDate
            If Request("VisitNo") <> "" Then
                dtoScore.VSC_SLNO = Request("VisitNo")
            End If
            If Request("IpNo") <> "" Then
                dtoScore.IP_NO = Request("IpNo")
            End If
            dtoScore.sac_date = frmDate
            ' Convert.ToInt32 throws on a non-numeric option value, which sends control to the
            ' Catch block and its failure message. Each rating above zero adds one to cnt; e.g. a
            ' weight change of 2 with all other ratings 0 gives cnt = 1, which allows the insert.
            dtoScore.SAN_WEIGHTCHANGE = Convert.ToInt32(OptWeightChannge.Value)
            If dtoScore.SAN_WEIGHTCHANGE > 0 Then
                cnt = cnt + 1
            End If
            dtoScore.SAN_CHANGEFOOD = Convert.ToInt32(optchangefudintake.Value)
            If dtoScore.SAN_CHANGEFOOD > 0 Then
                cnt = cnt + 1
            End If
            dtoScore.SAN_GISYMPTOM = Convert.ToInt32(optgisymptoms.Value)
            If dtoScore.SAN_GISYMPTOM > 0 Then
                cnt = cnt + 1
            End If
            dtoScore.SAN_FUNCSTATUS = Convert.ToInt32(optfunctionalstatus.Value)
            If dtoScore.SAN_FUNCSTATUS > 0 Then
                cnt = cnt + 1
            End If
            dtoScore.SAN_DISEASESTATE = Convert.ToInt32(optdiseasestate.Value)
            If dtoScore.SAN_DISEASESTATE > 0 Then
                cnt = cnt + 1
            End If
            dtoScore.SAN_LOSSOFSUBFAT = Convert.ToInt32(optlossofsub.Value)
            If dtoScore.SAN_LOSSOFSUBFAT > 0 Then
                cnt = cnt + 1
            End If
            dtoScore.SAN_PRESENCEOEDEMA = Convert.ToInt32(optoedema.Value)
            If dtoScore.SAN_PRESENCEOEDEMA > 0 Then
                cnt = cnt + 1
            End If
            ' An existing record is updated whatever cnt is, so setting every rating back to zero
            ' is still saved.
            If (hdnsacslno.Value <> "") Then
                dtoScore.sac_slno = hdnsacslno.Value
                Call bllScore.Update(dtoScore)
            Else
                If cnt > 0 Then
                    Call bllScore.Save(dtoScore)
                Else
                    ' Returns before LoadData, so the form keeps the values the user posted.
                    RunScript("ShowError('Error','No changes found');")
                    Return False
                End If
            End If
            RunScript("ShowSuccess();")
            ' Reloading picks up the key of a newly inserted row into hdnsacslno and shows Print.
            ' Later saves then take the update branch.
            Call LoadData()
            Return True
        Catch ex As Exception
            Gen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to Save Global Assessment Score');")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Registers the script through ScriptManager so it also runs after partial postbacks. The key
    ''' joins the time to the second with the next Rnd value, so two scripts registered in the same
    ''' request get different keys and neither is dropped as a duplicate.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String)
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CType(Rnd(1500), String), Script, True)
    End Sub

End Class
