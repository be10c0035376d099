Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    Public Class labresult_resultentrydc_aspx
        Inherits Global.LabResult_ResultEntryDC
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/LabResult/ResultEntryDC.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/LabResult/ResultEntryDC.aspx"
                dependencies(1) = "~/LabResult/ResultEntryDC.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim __ctrl As HtmlMeta = New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim __ctrl As HtmlTitle = New HtmlTitle()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Result Entry DC"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/NSStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As HtmlHead = New HtmlHead("head")
            Dim metaCtrl As HtmlMeta = Me.__BuildControl__control3()
            Dim titleCtrl As HtmlTitle
            Dim link1 As HtmlLink
            Dim link2 As HtmlLink
            Dim link3 As HtmlLink
            Dim link4 As HtmlLink
            Dim link5 As HtmlLink
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(metaCtrl)
            titleCtrl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(titleCtrl)
            link1 = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(link4)
            link5 = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(link5)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 10926, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim __ctrl As UpdateProgress = New UpdateProgress()
            Me.divLoadMessage = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.ID = "divLoadMessage"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivPatNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivPatNo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivPatNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivpatientName() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivpatientName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivpatientName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivPtAge() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivPtAge = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivPtAge"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", " ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivvip() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divvip = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Legend  Vip")
            __ctrl.ID = "divvip"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("VIP"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivvvip() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divvvip = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Legend  Vvip")
            __ctrl.ID = "divvvip"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("VVIP"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivBillNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivBillNo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivBillNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivSampleNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivSampleNo = __ctrl
            __ctrl.ID = "DivSampleNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivSample() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivSample = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivSample"
            Dim ctrlDivSampleNo As HtmlGenericControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Sample#</div>" & vbCrLf & "                                "))
            ctrlDivSampleNo = Me.__BuildControlDivSampleNo()
            __parser.AddParsedSubObject(ctrlDivSampleNo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivDocName() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivDocName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivDocName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivpatType() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivpatType = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivpatType"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-right:2px;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                              "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivSampleTime() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivSampleTime = __ctrl
            __ctrl.ID = "DivSampleTime"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivElapse() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivElapse = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivElapse"
            Dim ctrlDivSampleTime As HtmlGenericControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                        Elapsed Time</div>" & vbCrLf & "                                    "))
            ctrlDivSampleTime = Me.__BuildControlDivSampleTime()
            __parser.AddParsedSubObject(ctrlDivSampleTime)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivWorkListNo() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.divWorkListNo = __ctrl
            __ctrl.ID = "divWorkListNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivworkList() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Me.DivworkList = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivworkList"
            Dim ctrlDivWorkListNo As HtmlGenericControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    WorkList #</div>" & vbCrLf & "                                "))
            ctrlDivWorkListNo = Me.__BuildControldivWorkListNo()
            __parser.AddParsedSubObject(ctrlDivWorkListNo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblProcName() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblProcName = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "lblProcName"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnMode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnMode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidbmccnt() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidbmccnt = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidbmccnt"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidpdcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidpdcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidpdcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidpdsubcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidpdsubcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidpdsubcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidSrslno() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidSrslno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidSrslno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidbmcslno() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidbmcslno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidbmcslno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNeutro() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtNeutro = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtNeutro"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtlymph() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtlymph = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtlymph"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxteosin() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txteosin = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txteosin"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtmono() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtmono = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtmono"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtbaso() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtbaso = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtbaso"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtblast() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtblast = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtblast"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtpmyelo() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtpmyelo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtpmyelo"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtmyelo() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtmyelo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtmyelo"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtmmyelo() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtmmyelo = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtmmyelo"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtstab() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtstab = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtstab"
            __ctrl.MaxLength = 8
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtremarks() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtremarks = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtremarks"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "resize:none;width:100%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "40")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtlabtech() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtlabtech = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtlabtech"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 50%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidlabtechcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidlabtechcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidlabtechcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkhideresult() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkhideresult = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkhideresult"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlchkprovisionalresult() As HtmlInputCheckBox
            Dim __ctrl As HtmlInputCheckBox = New HtmlInputCheckBox()
            Me.chkprovisionalresult = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            __ctrl.ID = "chkprovisionalresult"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblprovisional() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblprovisional = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("for", "chkprovisionalresult")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: bold;")
            __ctrl.ID = "lblprovisional"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Provisional" & vbCrLf & "                                    Result"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnViewpreResult() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnViewpreResult = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnViewpreResult"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:100px; height: 30px;")
            __ctrl.Value = "View Previous"
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To View previous entered result in  same bill")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton ")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnSave = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnSave"
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "S")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: block;width:100px; height: 30px;")
            __ctrl.Value = "Save [Alt+S]"
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Save")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton   eventSave")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrint() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnPrint = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnPrint"
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "P")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:100px; height: 30px;")
            __ctrl.Value = "Print[Alt+P]"
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Print Result")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton  eventPreview")
            __ctrl.Disabled = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnclose() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnclose = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnclose"
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width:100px; height: 30px;")
            __ctrl.Value = "Close [Alt+0]"
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Close Window")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton  eventNew")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnTempSave() As HtmlInputSubmit
            Dim __ctrl As HtmlInputSubmit = New HtmlInputSubmit()
            Me.btnTempSave = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "btnTempSave"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "submit")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;display :none ")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim ctrlDivPatNo As HtmlGenericControl
            Dim ctrlDivElapse As HtmlGenericControl
            Dim ctrlDivworkList As HtmlGenericControl
            Dim ctrlLblProcName As HtmlGenericControl
            Dim ctrlHdnMode As HtmlInputHidden
            Dim ctrlHidbmccnt As HtmlInputHidden
            Dim ctrlHidpdcode As HtmlInputHidden
            Dim ctrlHidpdsubcode As HtmlInputHidden
            Dim ctrlHidSrslno As HtmlInputHidden
            Dim ctrlHidbmcslno As HtmlInputHidden
            Dim ctrlTxtNeutro As HtmlInputText
            Dim ctrlDivpatientName As HtmlGenericControl
            Dim ctrlTxtlymph As HtmlInputText
            Dim ctrlTxteosin As HtmlInputText
            Dim ctrlTxtmono As HtmlInputText
            Dim ctrlTxtbaso As HtmlInputText
            Dim ctrlTxtblast As HtmlInputText
            Dim ctrlTxtpmyelo As HtmlInputText
            Dim ctrlTxtmyelo As HtmlInputText
            Dim ctrlTxtmmyelo As HtmlInputText
            Dim ctrlTxtstab As HtmlInputText
            Dim ctrlTxtremarks As HtmlTextArea
            Dim ctrlDivPtAge As HtmlGenericControl
            Dim ctrlTxtlabtech As HtmlInputText
            Dim ctrlHidlabtechcode As HtmlInputHidden
            Dim ctrlChkhideresult As HtmlInputCheckBox
            Dim ctrlChkprovisionalresult As HtmlInputCheckBox
            Dim ctrlLblprovisional As HtmlGenericControl
            Dim ctrlBtnViewpreResult As HtmlInputButton
            Dim ctrlBtnSave As HtmlInputButton
            Dim ctrlBtnPrint As HtmlInputButton
            Dim ctrlBtnclose As HtmlInputButton
            Dim ctrlBtnTempSave As HtmlInputSubmit
            Dim ctrlDivvip As HtmlGenericControl
            Dim ctrlDivvvip As HtmlGenericControl
            Dim ctrlDivBillNo As HtmlGenericControl
            Dim ctrlDivSample As HtmlGenericControl
            Dim ctrlDivDocName As HtmlGenericControl
            Dim ctrlDivpatType As HtmlGenericControl
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10926, 841, True))
            ctrlDivPatNo = Me.__BuildControlDivPatNo()
            __parser.AddParsedSubObject(ctrlDivPatNo)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11767, 272, True))
            ctrlDivpatientName = Me.__BuildControlDivpatientName()
            __parser.AddParsedSubObject(ctrlDivpatientName)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                              <td style=""width:35%;""> " & vbCrLf & "                                        <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Gender/Age</div>" & vbCrLf & "                                "))
            ctrlDivPtAge = Me.__BuildControlDivPtAge()
            __parser.AddParsedSubObject(ctrlDivPtAge)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                       "))
            ctrlDivvip = Me.__BuildControldivvip()
            __parser.AddParsedSubObject(ctrlDivvip)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ctrlDivvvip = Me.__BuildControldivvvip()
            __parser.AddParsedSubObject(ctrlDivvvip)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12039, 279, True))
            ctrlDivBillNo = Me.__BuildControlDivBillNo()
            __parser.AddParsedSubObject(ctrlDivBillNo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           " & vbCrLf & "                            </td>" & vbCrLf & "                          <td > " & vbCrLf & vbCrLf & "                                   "))
            ctrlDivSample = Me.__BuildControlDivSample()
            __parser.AddParsedSubObject(ctrlDivSample)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                            " & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & vbCrLf & "                                 <div class=""bedshift_popup_txt1"">" & vbCrLf & "                                    Doctor</div>" & vbCrLf & "                                "))
            ctrlDivDocName = Me.__BuildControlDivDocName()
            __parser.AddParsedSubObject(ctrlDivDocName)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                "))
            ctrlDivpatType = Me.__BuildControlDivpatType()
            __parser.AddParsedSubObject(ctrlDivpatType)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr>" & vbCrLf & vbCrLf & "                            <td>" & vbCrLf & "                                "))
            ctrlDivElapse = Me.__BuildControlDivElapse()
            __parser.AddParsedSubObject(ctrlDivElapse)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                       " & vbCrLf & "                         <td > " & vbCrLf & "                                 "))
            ctrlDivworkList = Me.__BuildControlDivworkList()
            __parser.AddParsedSubObject(ctrlDivworkList)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12318, 960, True))
            ctrlLblProcName = Me.__BuildControllblProcName()
            __parser.AddParsedSubObject(ctrlLblProcName)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                    </h1>" & vbCrLf & "                "))
            ctrlHdnMode = Me.__BuildControlhdnMode()
            __parser.AddParsedSubObject(ctrlHdnMode)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            ctrlHidbmccnt = Me.__BuildControlhidbmccnt()
            __parser.AddParsedSubObject(ctrlHidbmccnt)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
            ctrlHidpdcode = Me.__BuildControlhidpdcode()
            __parser.AddParsedSubObject(ctrlHidpdcode)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            ctrlHidpdsubcode = Me.__BuildControlhidpdsubcode()
            __parser.AddParsedSubObject(ctrlHidpdsubcode)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            ctrlHidSrslno = Me.__BuildControlhidSrslno()
            __parser.AddParsedSubObject(ctrlHidSrslno)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 "))
            ctrlHidbmcslno = Me.__BuildControlhidbmcslno()
            __parser.AddParsedSubObject(ctrlHidbmcslno)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(13278, 1791, True))
            ctrlTxtNeutro = Me.__BuildControltxtNeutro()
            __parser.AddParsedSubObject(ctrlTxtNeutro)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxtlymph = Me.__BuildControltxtlymph()
            __parser.AddParsedSubObject(ctrlTxtlymph)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxteosin = Me.__BuildControltxteosin()
            __parser.AddParsedSubObject(ctrlTxteosin)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                           "))
            ctrlTxtmono = Me.__BuildControltxtmono()
            __parser.AddParsedSubObject(ctrlTxtmono)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxtbaso = Me.__BuildControltxtbaso()
            __parser.AddParsedSubObject(ctrlTxtbaso)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxtblast = Me.__BuildControltxtblast()
            __parser.AddParsedSubObject(ctrlTxtblast)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxtpmyelo = Me.__BuildControltxtpmyelo()
            __parser.AddParsedSubObject(ctrlTxtpmyelo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                         <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                           "))
            ctrlTxtmyelo = Me.__BuildControltxtmyelo()
            __parser.AddParsedSubObject(ctrlTxtmyelo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                         <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxtmmyelo = Me.__BuildControltxtmmyelo()
            __parser.AddParsedSubObject(ctrlTxtmmyelo)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                         <td align=""left"" style=""width: 10%;"">" & vbCrLf & "                            "))
            ctrlTxtstab = Me.__BuildControltxtstab()
            __parser.AddParsedSubObject(ctrlTxtstab)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15069, 527, True))
            ctrlTxtremarks = Me.__BuildControltxtremarks()
            __parser.AddParsedSubObject(ctrlTxtremarks)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(15596, 435, True))
            ctrlTxtlabtech = Me.__BuildControltxtlabtech()
            __parser.AddParsedSubObject(ctrlTxtlabtech)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            ctrlHidlabtechcode = Me.__BuildControlhidlabtechcode()
            __parser.AddParsedSubObject(ctrlHidlabtechcode)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16031, 578, True))
            ctrlChkhideresult = Me.__BuildControlchkhideresult()
            __parser.AddParsedSubObject(ctrlChkhideresult)
            __parser.AddParsedSubObject(New LiteralControl("&nbsp;<label style=""font-weight: bold;"" for=""chkhideresult"">Hide" & vbCrLf & "                                    Result</label>" & vbCrLf & "                                "))
            ctrlChkprovisionalresult = Me.__BuildControlchkprovisionalresult()
            __parser.AddParsedSubObject(ctrlChkprovisionalresult)
            __parser.AddParsedSubObject(New LiteralControl("&nbsp;"))
            ctrlLblprovisional = Me.__BuildControllblprovisional()
            __parser.AddParsedSubObject(ctrlLblprovisional)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(16609, 258, True))
            ctrlBtnViewpreResult = Me.__BuildControlbtnViewpreResult()
            __parser.AddParsedSubObject(ctrlBtnViewpreResult)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                 "))
            ctrlBtnSave = Me.__BuildControlbtnSave()
            __parser.AddParsedSubObject(ctrlBtnSave)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                      "))
            ctrlBtnPrint = Me.__BuildControlbtnPrint()
            __parser.AddParsedSubObject(ctrlBtnPrint)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                      "))
            ctrlBtnclose = Me.__BuildControlbtnclose()
            __parser.AddParsedSubObject(ctrlBtnclose)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            "))
            ctrlBtnTempSave = Me.__BuildControlbtnTempSave()
            __parser.AddParsedSubObject(ctrlBtnTempSave)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                 " & vbCrLf & "                </div>" & vbCrLf & "                    </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As AsyncPostBackTrigger
            Dim __ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            __ctrl.ControlID = "btnTempSave"
            __ctrl.EventName = "ServerClick"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control13()
            __ctrl.Add(trigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdMessage() As UpdatePanel
            Dim __ctrl As UpdatePanel = New UpdatePanel()
            Me.updMessage = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            __ctrl.ID = "updMessage"
            Me.__BuildControl__control12(__ctrl.Triggers)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As HtmlForm = New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim ctrlScriptManager1 As ScriptManager
            Dim ctrlDivLoadMessage As UpdateProgress
            Dim ctrlUpdMessage As UpdatePanel
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "      "))
            ctrlScriptManager1 = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(ctrlScriptManager1)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            ctrlDivLoadMessage = Me.__BuildControldivLoadMessage()
            __parser.AddParsedSubObject(ctrlDivLoadMessage)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            ctrlUpdMessage = Me.__BuildControlupdMessage()
            __parser.AddParsedSubObject(ctrlUpdMessage)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As labresult_resultentrydc_aspx)
            Me.InitializeCulture()
            Dim headCtrl As HtmlHead
            Dim formCtrl As HtmlForm
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            headCtrl = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(headCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            formCtrl = Me.__BuildControlform1()
            __parser.AddParsedSubObject(formCtrl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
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
            Return -524314706
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
