Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class dietary_dtglobalassessmentscoring_aspx
    Inherits Global.Dietary_GlobalAssessmentScoring
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Dietary/DTGlobalAssessmentScoring.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/Dietary/DTGlobalAssessmentScoring.aspx"
            dependencies(1) = "~/Dietary/DTGlobalAssessmentScoring.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlTitle
        Dim ctrl As New HtmlTitle()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Subjective Global Assessment Scoring Form(ADULTS)"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRPatientRecord.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        Dim ctrl As New HtmlHead("head")
        Me.Head1 = ctrl
        ctrl.ID = "Head1"
        Dim titleControl As HtmlTitle = Me.__BuildControl__control2()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(titleControl)
        Dim styleLink As HtmlLink = Me.__BuildControl__control3()
        parser.AddParsedSubObject(styleLink)
        Dim jqueryUiLink As HtmlLink = Me.__BuildControl__control4()
        parser.AddParsedSubObject(jqueryUiLink)
        Dim recordLink As HtmlLink = Me.__BuildControl__control5()
        parser.AddParsedSubObject(recordLink)
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
        Return ctrl
    End Function

    Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(__w)
        parameterContainer.Controls(1).RenderControl(__w)
        parameterContainer.Controls(2).RenderControl(__w)
        __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-1.9.0.js""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-ui-1.10.0.custom.js""></script>" & vbCrLf & "    ")
        parameterContainer.Controls(3).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 0, 943, True)
        __w.Write(DateTime.Today.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
        __w.Write("');" & vbCrLf & "            }" & vbCrLf & "            if ('")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
        __w.Write("' == """") {" & vbCrLf & vbCrLf & "                $('#hdnMinDate').val('")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
        __w.Write("')" & vbCrLf & "            }" & vbCrLf & "            else {" & vbCrLf & "                $('#hdnMinDate').val('")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
        Me.WriteUTF8ResourceString(__w, 943, 661, True)
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
        __w.Write("' == """") {" & vbCrLf & vbCrLf & "                    VstIpNo = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
        __w.Write("';" & vbCrLf & "                    VstDate = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("AdmitDate")))
        __w.Write("';" & vbCrLf & "                    $(""#hdnChanged"").val(""N"");" & vbCrLf & "                    url= '../Dietary/DTPrintPreview.aspx?Page=DTGlobalAssessment&type=' + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("type")))
        __w.Write("' + '&Pt_No=' + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
        __w.Write("' + '&VisitNo=' + VstIpNo + '&VisitDate=' + VstDate + '&DoCode=' + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
        __w.Write("' + '&OPIP=OP&Popup=Y';" & vbCrLf & vbCrLf & "                }" & vbCrLf & "                else {" & vbCrLf & "                    VstIpNo = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("IpNo")))
        __w.Write("';" & vbCrLf & "                    VstDate = '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("VisitDate")))
        __w.Write("';" & vbCrLf & "                    $(""#hdnChanged"").val(""N"");" & vbCrLf & "                    url= '../Dietary/DTPrintPreview.aspx?Page=DTGlobalAssessment&type=' + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("type")))
        __w.Write("' + '&Pt_No=' + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
        __w.Write("' + '&VisitNo=' + VstIpNo + '&VisitDate=' + VstDate + '&DoCode=' + '")
        __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
        Me.WriteUTF8ResourceString(__w, 1604, 5019, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlEntryDate() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Me.EntryDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "EntryDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnvisitdate() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnvisitdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnvisitdate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnadmitdate() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnadmitdate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnadmitdate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMaxDate() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnMaxDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMaxDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnMinDate() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnMinDate = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnMinDate"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnsacslno() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnsacslno = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnsacslno"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdntxtfrom() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdntxtfrom = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdntxtfrom"
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnValidDates() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnValidDates = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnValidDates"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxt_frmDate() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txt_frmDate = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txt_frmDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory datePick ")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldiv_FromDate() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.div_FromDate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "div_FromDate"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "border: none;margin-left:70%;" & vbCrLf & "                            outline: 0;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        Dim validDatesField As HtmlInputHidden = Me.__BuildControlhdnValidDates()
        parser.AddParsedSubObject(validDatesField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Date  "))
        Dim fromDateText As HtmlInputText = Me.__BuildControltxt_frmDate()
        parser.AddParsedSubObject(fromDateText)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "Weight gain/No change or Mild Weight loss <5%"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Weight loss 5-15%"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Weight loss>15%"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlOptWeightChannge() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.OptWeightChannge = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "OptWeightChannge"
        Dim item0 As ListItem = Me.__BuildControl__control7()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control8()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control9()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control10()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "None /Little Loss"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Mild -Moderate in All Areas"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Severe in all areas"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControloptlossofsub() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.optlossofsub = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "optlossofsub"
        ctrl.Name = "D1"
        Dim item0 As ListItem = Me.__BuildControl__control11()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control12()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control13()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control14()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "No Change/Slight change <3 days"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Intake poor/suboptimal intake"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Intake very poor ,mostly liquids/starvation"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControloptchangefudintake() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.optchangefudintake = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "optchangefudintake"
        Dim item0 As ListItem = Me.__BuildControl__control15()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control16()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control17()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control18()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "None /Little"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Mild - Moderate"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Severe / Progressive"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControloptoedema() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.optoedema = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "optoedema"
        ctrl.Name = "D2"
        Dim item0 As ListItem = Me.__BuildControl__control19()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control20()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control21()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control22()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "None or Intermittent symptoms"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Some symptoms daily"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Severe symptoms daily"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControloptgisymptoms() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.optgisymptoms = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "optgisymptoms"
        Dim item0 As ListItem = Me.__BuildControl__control23()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control24()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control25()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control26()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "No Dysfunction"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Difficulty with Ambulation/Normal Activities"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Bed/Chair-ridden With No Activity"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControloptfunctionalstatus() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.optfunctionalstatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "optfunctionalstatus"
        Dim item0 As ListItem = Me.__BuildControl__control27()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control28()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control29()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control30()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control32() As ListItem
        Dim item As New ListItem()
        item.Value = "1"
        item.Text = "No Stress/Low Stress"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As ListItem
        Dim item As New ListItem()
        item.Value = "2"
        item.Text = "Moderate Stress / Age >75 years"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As ListItem
        Dim item As New ListItem()
        item.Value = "3"
        item.Text = "Severe Stress"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControloptdiseasestate() As HtmlSelect
        Dim ctrl As New HtmlSelect()
        Me.optdiseasestate = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "optdiseasestate"
        Dim item0 As ListItem = Me.__BuildControl__control31()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(item0)
        Dim item1 As ListItem = Me.__BuildControl__control32()
        parser.AddParsedSubObject(item1)
        Dim item2 As ListItem = Me.__BuildControl__control33()
        parser.AddParsedSubObject(item2)
        Dim item3 As ListItem = Me.__BuildControl__control34()
        parser.AddParsedSubObject(item3)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxttotalscore() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txttotalscore = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txttotalscore"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 25%")
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnPrint() As Button
        Dim ctrl As New Button()
        Me.btnPrint = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnPrint"
        CType(ctrl, IAttributeAccessor).SetAttribute("Class", "NewButton")
        ctrl.Text = "Print[Alt+P]"
        ctrl.AccessKey = "p"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;" & vbCrLf & "                            width: 100px; height:30px; margin-bottom: 2px;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnsave() As Button
        Dim ctrl As New Button()
        Me.btnsave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnsave"
        ctrl.AccessKey = "s"
        CType(ctrl, IAttributeAccessor).SetAttribute("Class", "NewButton")
        ctrl.Text = "Save[Alt+S]"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;" & vbCrLf & "                            width: 100px; height:30px;  margin-bottom: 2px;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnclose() As Button
        Dim ctrl As New Button()
        Me.btnclose = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnclose"
        CType(ctrl, IAttributeAccessor).SetAttribute("Class", "NewButton")
        ctrl.AccessKey = "o"
        ctrl.Text = "Close[Alt+O]"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;" & vbCrLf & "                            width: 100px; height:30px; margin-bottom: 2px;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnhide() As Button
        Dim ctrl As New Button()
        Me.btnhide = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnhide"
        CType(ctrl, IAttributeAccessor).SetAttribute("Class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;" & vbCrLf & "                            width: 100px; height:30px; margin-bottom: 2px; display: none;")
        ctrl.UseSubmitBehavior = False
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "      " & vbCrLf & "               <div id=""SummaryDiv"" style=""padding:0px;  width:100%; margin-top:38px; box-sizing:border-box; height:100%""> " & vbCrLf & "    "))
        Dim manager As ScriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(manager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""TitleDisplay"" style=""margin-top: 0px;"">" & vbCrLf & "                   Subjective Global Assessment Scoring (ADULTS) "))
        Dim entryDateSpan As HtmlGenericControl = Me.__BuildControlEntryDate()
        parser.AddParsedSubObject(entryDateSpan)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "        <div id=""MedTable"" class=""InnTable"" style=""padding: 1px;border:0px;"">" & vbCrLf & "        "))
        Dim visitDateField As HtmlInputHidden = Me.__BuildControlhdnvisitdate()
        parser.AddParsedSubObject(visitDateField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim admitDateField As HtmlInputHidden = Me.__BuildControlhdnadmitdate()
        parser.AddParsedSubObject(admitDateField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim maxDateField As HtmlInputHidden = Me.__BuildControlhdnMaxDate()
        parser.AddParsedSubObject(maxDateField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim minDateField As HtmlInputHidden = Me.__BuildControlhdnMinDate()
        parser.AddParsedSubObject(minDateField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim slnoField As HtmlInputHidden = Me.__BuildControlhdnsacslno()
        parser.AddParsedSubObject(slnoField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "          "))
        Dim fromField As HtmlInputHidden = Me.__BuildControlhdntxtfrom()
        parser.AddParsedSubObject(fromField)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <table class=""W100"" border=""0|0""  style=""margin-top:10px;border-bottom-width:0px;"">" & vbCrLf & "                <tr>" & vbCrLf & "                    <td colspan=""7"">" & vbCrLf & "                       "))
        Dim fromDateDiv As HtmlGenericControl = Me.__BuildControldiv_FromDate()
        parser.AddParsedSubObject(fromDateDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6623, 785, True))
        Dim weightChangeSelect As HtmlSelect = Me.__BuildControlOptWeightChannge()
        parser.AddParsedSubObject(weightChangeSelect)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        Loss Of Subcutaneous Fat And / Or Muscle Wasting</td>" & vbCrLf & "                    <td>" & vbCrLf & "                       "))
        Dim lossOfSubSelect As HtmlSelect = Me.__BuildControloptlossofsub()
        parser.AddParsedSubObject(lossOfSubSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7408, 313, True))
        Dim foodIntakeSelect As HtmlSelect = Me.__BuildControloptchangefudintake()
        parser.AddParsedSubObject(foodIntakeSelect)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                    <td colspan=""2"">" & vbCrLf & "                        Presence Of Oedema And / Ascites</td>" & vbCrLf & "                    <td>" & vbCrLf & "                        "))
        Dim oedemaSelect As HtmlSelect = Me.__BuildControloptoedema()
        parser.AddParsedSubObject(oedemaSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7721, 340, True))
        Dim giSymptomsSelect As HtmlSelect = Me.__BuildControloptgisymptoms()
        parser.AddParsedSubObject(giSymptomsSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8061, 447, True))
        Dim functionalStatusSelect As HtmlSelect = Me.__BuildControloptfunctionalstatus()
        parser.AddParsedSubObject(functionalStatusSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8508, 418, True))
        Dim diseaseStateSelect As HtmlSelect = Me.__BuildControloptdiseasestate()
        parser.AddParsedSubObject(diseaseStateSelect)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8926, 1489, True))
        Dim totalScoreText As HtmlInputText = Me.__BuildControltxttotalscore()
        parser.AddParsedSubObject(totalScoreText)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10415, 2680, True))
        Dim printButton As Button = Me.__BuildControlbtnPrint()
        parser.AddParsedSubObject(printButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim saveButton As Button = Me.__BuildControlbtnsave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim closeButton As Button = Me.__BuildControlbtnclose()
        parser.AddParsedSubObject(closeButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hideButton As Button = Me.__BuildControlbtnhide()
        parser.AddParsedSubObject(hideButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "              "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control36() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "btnsave"
        trigger.EventName = "Click"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control35(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control36()
        __ctrl.Add(trigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdate1() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        Me.update1 = ctrl
        Me.__BuildControl__control6(ctrl.ContentTemplateContainer)
        ctrl.ID = "update1"
        Me.__BuildControl__control35(ctrl.Triggers)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlformnew() As HtmlForm
        Dim ctrl As New HtmlForm()
        Me.formnew = ctrl
        ctrl.ID = "formnew"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Dim updatePanel As UpdatePanel = Me.__BuildControlupdate1()
        parser.AddParsedSubObject(updatePanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As dietary_dtglobalassessmentscoring_aspx)
        Me.InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        Dim headControl As HtmlHead = Me.__BuildControlHead1()
        parser.AddParsedSubObject(headControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <body>" & vbCrLf & "    "))
        Dim formControl As HtmlForm = Me.__BuildControlformnew()
        parser.AddParsedSubObject(formControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 2097796991
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
