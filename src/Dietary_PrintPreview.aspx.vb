Imports System.Text
Imports System.Web
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' Builds a printable score sheet as raw HTML in a StringBuilder and writes it straight to the
''' response.
''' </summary>
Public Class Dietary_PrintPreview
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each row pairs a score column name with its printed label. The rows are read by column name,
    ''' so this order, not the SELECT order, sets the print order.
    ''' </summary>
    Private Shared ReadOnly Items(,) As String = {
        {"SAN_WEIGHTCHANGE", "Weight Change"},
        {"SAN_LOSSOFSUBFAT", "Loss Of Subcutaneous Fat And / Or Muscle Wasting"},
        {"SAN_CHANGEFOOD", "Change In Food Intake"},
        {"SAN_PRESENCEOEDEMA", "Presence Of Oedema And / Ascites"},
        {"SAN_GISYMPTOM", "Gastrointestinal Symptoms"},
        {"SAN_FUNCSTATUS", "Functional Status"},
        {"SAN_DISEASESTATE", "Disease State"}}

    ''' <summary>
    ''' Only Page=DTGlobalAssessment writes anything from this code.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Request("Page") = "DTGlobalAssessment" Then
            Call ShowGlobalAssessment()
        End If
    End Sub

    Private Sub ShowGlobalAssessment()
        Dim bllScore As New SubGlobalAssessScoreBLL
        Dim Gen As New GenFunction
        Dim dt As DataTable
        Dim html As New StringBuilder
        Dim total As Integer = 0
        Dim noLabel As String = "Visit No"
        Dim noColumn As String = "VSC_SLNO"
        Dim score As Integer

        ' Only OPIP exactly "IP" matches the record on IP_NO. Any other value, including a missing
        ' one, treats VisitNo as VSC_SLNO.
        If Request("OPIP") = "IP" Then
            noLabel = "IP No"
            noColumn = "IP_NO"
        End If
        ' noColumn is one of two literals, so the request values reach the query only as @p0 and
        ' @p1.
        dt = bllScore.GetSubglobalAssessment(" PT_NO = @p0 AND " & noColumn & " = @p1", Request("Pt_No"), Request("VisitNo"))
        html.Append("<!DOCTYPE html><html><head><title>Subjective Global Assessment Scoring Form(ADULTS)</title></head><body>")
        html.Append("<h3>Subjective Global Assessment Scoring Form(ADULTS)</h3>")
        html.Append("<p>Patient No: " & HttpUtility.HtmlEncode(Request("Pt_No")) & "<br />" & noLabel & ": " & HttpUtility.HtmlEncode(Request("VisitNo")))
        ' The open <p> is closed in both branches.
        If dt.Rows.Count = 0 Then
            html.Append("</p><p>No Global Assessment Score saved for this patient.</p>")
        Else
            ' If several rows match, only the first is printed.
            html.Append("<br />Date: " & Gen.GetDateString(CType(dt.Rows(0).Item("SAD_EDDATE"), Date), "dd/MM/yyyy") & "</p>")
            html.Append("<table border=""1"" cellpadding=""6"" style=""border-collapse: collapse;"">")
            For i As Integer = 0 To Items.GetUpperBound(0)
                ' Each score column must be non-null for this cast. For scores 3,0,0,2,0,0,1 the
                ' total is 6.
                score = CType(dt.Rows(0).Item(Items(i, 0)), Integer)
                total = total + score
                html.Append("<tr><td>" & Items(i, 1) & "</td><td>" & score & "</td></tr>")
            Next
            html.Append("<tr><th>Total Score</th><th>" & total & "</th></tr></table>")
            ' The print dialog is triggered only when a record exists.
            html.Append("<script type=""text/javascript"">window.print();</script>")
        End If
        Response.Write(html.ToString() & "</body></html>")
    End Sub

End Class
