Partial Class LabResult_ResultEntryDC
    Inherits System.Web.UI.Page

#Region " Declaration "
    ''' <summary>
    ''' One helper serves the page's session check, startup scripts and log entries for the request.
    ''' </summary>
    Dim _genFun As New GenFunction

#End Region

#Region "Events"
    ''' <summary>
    ''' Runs on every request: the first load fills the page, and every load applies the rights and
    ''' the print state.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' The query string is read only on the first request; its values live on in hidden fields
        ' across postbacks.
        If Not IsPostBack Then
            _genFun.CheckSession()
            ' PdCode, bmcCnt and Pdsubcode are kept only when not blank, while BmcSlno is kept
            ' even when empty.
            If Not IsNothing(Request("PdCode")) AndAlso Request("PdCode").Trim.Length > 0 Then
                hidpdcode.Value = Request("PdCode").Trim
            End If
            If Not IsNothing(Request("BmcSlno")) Then
                hidbmcslno.Value = Request("BmcSlno").Trim
            End If
            If Not IsNothing(Request("bmcCnt")) AndAlso Request("bmcCnt").Trim.Length > 0 Then
                hidbmccnt.Value = Request("bmcCnt").Trim
            End If
            If Not IsNothing(Request("Pdsubcode")) AndAlso Request("Pdsubcode").Trim.Length > 0 Then
                hidpdsubcode.Value = Request("Pdsubcode").Trim
            End If
            If Not IsNothing(Request("Ptype")) AndAlso Request("Ptype").Trim.Length > 0 Then
                ' VIP and VVIP pre-check the hide box; LoadResult later overrides this with the
                ' stored TSC_RESULTHIDE when one exists.
                If Request("Ptype") = "VIP" Or Request("Ptype") = "VVIP" Then
                    chkhideresult.Checked = True
                End If
                If Request("Ptype") = "VIP" Then
                    ' The VIP or VVIP banner is shown by turning its display on.
                    divvip.Style("display") = "block"

                End If
                If Request("Ptype") = "VVIP" Then
                    divvvip.Style("display") = "block"
                End If
            End If

            ' Order matters: the header comes first, then the user's default technician, then
            ' LoadResult, which replaces that technician with the one saved in RPC_DONE.
            LoadPatientInfo()
            ' CheckSession has already redirected a signed-out user, and Response.Redirect ends
            ' the response, so UserCode is present here.
            Dim defaultTech As DataTable = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetDefaultLabTechnician(Session("UserCode").ToString())
            If Not IsNothing(defaultTech) AndAlso defaultTech.Rows.Count > 0 Then
                hidlabtechcode.Value = defaultTech.Rows(0)("LT_CODE").ToString()
                txtlabtech.Value = defaultTech.Rows(0)("LTC_DESC").ToString()

            End If
            LoadResult()
        End If
        Dim dtr As DataTable
        ' Runs on postbacks too, so the provisional and technician-edit rights are applied anew on
        ' each request.
        dtr = New Cylaza.Mediware.CAS.Domain.MenuBLL().GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "LR", "S", "")
        If Not IsNothing(dtr) AndAlso dtr.Rows.Count > 0 Then
                Dim MenuCnt As Integer
                ' DataTable.Select counts the rights rows with this id; any match shows the
                ' provisional checkbox and its label.
                MenuCnt = dtr.Select("[CMENU_UNIQUEID]='PROVI_RESULTMARK_INENTRY'").Count
                If MenuCnt > 0 Then
                    Me.chkprovisionalresult.Style.Add("display", "inline-block")
                    Me.lblprovisional.Style.Add("display", "inline")
                Else
                    Me.chkprovisionalresult.Style.Add("display", "none")
                    Me.lblprovisional.Style.Add("display", "none")
                End If
                Dim editable As Integer
                ' The technician box is editable only with this right.
                editable = dtr.Select("[CMENU_UNIQUEID]='ALLOW_LABTECH_CHANGE'").Count
                If editable > 0 Then
                    Me.txtlabtech.Disabled = False
                Else
                    Me.txtlabtech.Disabled = True
                End If
        Else
            ' With no rights rows, the technician box is locked and the provisional mark is
            ' hidden.
            Me.txtlabtech.Disabled = True
            Me.chkprovisionalresult.Style.Add("display", "none")
            Me.lblprovisional.Style.Add("display", "none")
        End If
        ' LoadResult also calls this when a result exists, so on such a first load the print
        ' script is registered twice.
        Me.ConfirmWhetherEligibleToViewPreview()
    End Sub

    ''' <summary>
    ''' Fills the header from GetPatientInfoForResEntStl; with no row the header stays empty.
    ''' </summary>
    Private Sub LoadPatientInfo()
        ' The header is looked up by the sub-test code, while LoadResult uses the main test code.
        Dim dt As DataTable = (New Cylaza.Mediware.CAS.Domain.LabResultBLL()).GetPatientInfoForResEntStl(hidbmcslno.Value, hidpdsubcode.Value, hidbmccnt.Value)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim age1 As Integer
            Dim sex, ptname As String
            Dim patage As String = ""
            Dim pdn_Duration As Integer
            DivBillNo.InnerText = IIf(Not IsDBNull(dt.Rows(0)("BM_NO")), dt.Rows(0)("BM_NO").ToString.Trim, "")
            DivPatNo.InnerText = IIf(Not IsDBNull(dt.Rows(0)("PT_NO")), dt.Rows(0)("PT_NO").ToString.Trim, "")
            ' The alias gets a dot, then a space and the name: "Mr" and "X" give "Mr. X", and a
            ' NULL alias leaves a leading space.
            ptname = IIf(Not IsDBNull(dt.Rows(0)("SAC_ALIAS")), dt.Rows(0)("SAC_ALIAS").ToString.Trim + ".", "") & " " & IIf(Not IsDBNull(dt.Rows(0)("PTC_NAME")), dt.Rows(0)("PTC_NAME").ToString.Trim, "")
            ' Values other than "I" and "O" leave the legend empty.
            If Not IsDBNull(dt.Rows(0)("BMC_IPOP")) AndAlso dt.Rows(0)("BMC_IPOP").Trim.Length > 0 Then
                Select Case dt.Rows(0)("BMC_IPOP").Trim
                    Case "I"
                        DivpatType.Attributes.Add("class", "IP Legend")
                        DivpatType.InnerText = "IP"
                    Case "O"
                        DivpatType.Attributes.Add("class", "OP Legend")
                        DivpatType.InnerText = "OP"
                End Select
            End If
            ' Any code other than M, F or T, blank included, shows as Other.
            Dim SexCode As String = dt.Rows(0)("PTC_SEX").ToString.Trim
            If SexCode = "M" Then
                sex = "Male"
            ElseIf SexCode = "F" Then
                sex = "Female"
            ElseIf SexCode = "T" Then
                sex = "Transgender"
            ElseIf SexCode = "O" Then
                sex = "Other"
            Else
                sex = "Other"
            End If
            DivDocName.InnerText = IIf(Not IsDBNull(dt.Rows(0)("DOC_NAME")), dt.Rows(0)("DOC_NAME").ToString.Trim, "")
            DivSampleNo.InnerText = IIf(Not IsDBNull(dt.Rows(0)("SMC_SLNO")), dt.Rows(0)("SMC_SLNO").ToString.Trim, "")
            ' Shows text such as "2 Hr 15 Min" built by the query.
            DivSampleTime.InnerText = IIf(Not IsDBNull(dt.Rows(0)("Elapsetime")), dt.Rows(0)("Elapsetime").ToString.Trim, "")
            ' Minutes since collection; NULL counts as 0.
            age1 = IIf(Not IsDBNull(dt.Rows(0)("ActElapsetime")), dt.Rows(0)("ActElapsetime"), 0)
            pdn_Duration = IIf(Not IsDBNull(dt.Rows(0)("Pdn_Duration")), dt.Rows(0)("Pdn_Duration"), 0)
            ' Red once the elapsed minutes exceed the turnaround, yellow from half of it: with a
            ' turnaround of 60, 70 minutes is red, 30 to 60 is yellow and 29 has no colour. A
            ' turnaround of zero or NULL means no colour.
            If pdn_Duration > 0 Then
                If pdn_Duration < age1 Then
                    DivSampleTime.Style.Add("background-color", "red")
                ElseIf (age1 * 2) >= pdn_Duration Then
                    DivSampleTime.Style.Add("background-color", "yellow")
                End If
            End If
            divWorkListNo.InnerText = IIf(Not IsDBNull(dt.Rows(0)("TSC_WORKLISTNO")), dt.Rows(0)("TSC_WORKLISTNO").ToString.Trim, "")
            patage = ""
            ' Only positive parts are shown: 2 years, 0 months and 5 days give "2Y 5D", displayed
            ' as "Male/2Y 5D".
            If Not IsDBNull(dt.Rows(0)("PTN_YEARAGE")) AndAlso dt.Rows(0)("PTN_YEARAGE") > 0 Then
                patage += dt.Rows(0)("PTN_YEARAGE").ToString + "Y "

            End If
            If Not IsDBNull(dt.Rows(0)("PTN_MONTHAGE")) AndAlso dt.Rows(0)("PTN_MONTHAGE") > 0 Then
                patage += dt.Rows(0)("PTN_MONTHAGE").ToString + "M "
            End If
            If Not IsDBNull(dt.Rows(0)("PTN_DAYAGE")) AndAlso dt.Rows(0)("PTN_DAYAGE") > 0 Then
                patage += dt.Rows(0)("PTN_DAYAGE").ToString + "D"
            End If

            Me.DivpatientName.InnerText = ptname
            Me.DivPtAge.InnerText = sex & "/" & patage
            ' A NULL description shows as 0.
            Me.lblProcName.InnerText = IIf(Not IsDBNull(dt.Rows(0)("PDC_DESC")), dt.Rows(0)("PDC_DESC"), 0)
        End If

    End Sub

    ''' <summary>
    ''' Loads a stored DC result into the form and sets the save mode, the serial and the print
    ''' state from it.
    ''' </summary>
    Private Sub LoadResult()
        ' Looked up by bill, main test code and count; no row means a new entry.
        Dim dtResult As DataTable = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetDCResultEntryDetails(hidbmcslno.Value, hidpdcode.Value, hidbmccnt.Value)
        If Not IsNothing(dtResult) Then
            If dtResult.Rows.Count > 0 Then
                With dtResult
                    ' Each count is copied only when it is not NULL, so a NULL leaves the field as
                    ' it stood.
                    If Not IsDBNull(.Rows(0)("DCC_NEUTRO")) Then
                        txtNeutro.Value = .Rows(0)("DCC_NEUTRO")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_LYMPH")) Then
                        txtlymph.Value = .Rows(0)("DCC_LYMPH")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_EOSIN")) Then
                        txteosin.Value = .Rows(0)("DCC_EOSIN")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_MONO")) Then
                        txtmono.Value = .Rows(0)("DCC_MONO")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_BASO")) Then
                        txtbaso.Value = .Rows(0)("DCC_BASO")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_BLAST")) Then
                        txtblast.Value = .Rows(0)("DCC_BLAST")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_PMYELO")) Then
                        txtpmyelo.Value = .Rows(0)("DCC_PMYELO")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_MYELO")) Then
                        txtmyelo.Value = .Rows(0)("DCC_MYELO")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_MMYELO")) Then
                        txtmmyelo.Value = .Rows(0)("DCC_MMYELO")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_STAB")) Then
                        txtstab.Value = .Rows(0)("DCC_STAB")
                    End If
                    If Not IsDBNull(.Rows(0)("DCC_OTHERS")) Then
                        txtremarks.Value = .Rows(0)("DCC_OTHERS")
                    End If
                    ' RPC_DONE holds the technician code; its name is found in the full technician
                    ' list, with quotes doubled for the DataTable filter.
                    If Not IsDBNull(.Rows(0)("RPC_DONE")) Then
                        hidlabtechcode.Value = .Rows(0)("RPC_DONE").ToString.Trim
                        Dim drLab As DataRow() = New Cylaza.Mediware.CAS.Domain.LabResultBLL().GetLabTechnician("", "").Select("LT_CODE = '" & hidlabtechcode.Value.Replace("'", "''") & "'")
                        If Not IsNothing(drLab) AndAlso drLab.Count > 0 Then
                            txtlabtech.Value = drLab(0)("LTC_DESC").ToString.Trim
                        End If
                    End If


                    Dim dtHide As DataTable
                    ' The arguments follow Getresulthideprovisional's order: bill, count, test
                    ' code.
                    dtHide = New Cylaza.Mediware.CAS.Domain.LabResultBLL().Getresulthideprovisional(hidbmcslno.Value, hidbmccnt.Value, hidpdcode.Value)
                    If Not IsNothing(dtHide) AndAlso dtHide.Rows.Count > 0 Then
                        If Not IsDBNull(dtHide.Rows(0)("TSC_RESULTHIDE")) Then
                            ' "Y" checks the box and any other value clears it; NULL leaves it as
                            ' Page_Load set it, for example pre-checked for VIP.
                            If dtHide.Rows(0)("TSC_RESULTHIDE").ToString.Equals("Y") Then
                                chkhideresult.Checked = True
                            Else
                                chkhideresult.Checked = False
                            End If
                        End If
                        ' Kept for ConfirmWhetherEligibleToViewPreview; a NULL becomes "".
                        Me.ViewState("HideResult") = dtHide.Rows(0)("TSC_RESULTHIDE").ToString
                        If Not IsDBNull(dtHide.Rows(0)("TSC_CHECKED")) Then
                            ' "P" is the provisional mark that SaveDCResultEntry writes; the save
                            ' is blocked only by "Y".
                            If dtHide.Rows(0)("TSC_CHECKED").ToString.Equals("P") Then
                                chkprovisionalresult.Checked = True
                            Else
                                chkprovisionalresult.Checked = False
                            End If
                        End If
                    End If
                    ' The serial makes the next save an Edit of this row, and mode "E" allows
                    ' printing.
                    hidSrslno.Value = .Rows(0)("DCC_SLNO").ToString()
                    hdnMode.Value = "E"

                End With
                Dim dtr As DataTable
                dtr = New Cylaza.Mediware.CAS.Domain.MenuBLL().GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "LR", "S", "")
                If Not IsNothing(dtr) AndAlso dtr.Rows.Count > 0 Then
                    ' Sets the state on the server side; ConfirmWhetherEligibleToViewPreview below
                    ' also switches the button in the browser. With no rights rows, nothing is
                    ' changed here.
                    Dim EnableHideResultToPrint As Integer = dtr.Select("[CMENU_UNIQUEID]='ALLOW_TO_VIEW_HIDDEN_RESU'").Count
                    If EnableHideResultToPrint > 0 Then
                        If hdnMode.Value = "E" Then
                            btnPrint.Disabled = False
                        Else
                            btnPrint.Disabled = True
                        End If
                    Else
                        btnPrint.Disabled = True
                    End If
                End If
                ConfirmWhetherEligibleToViewPreview()
            Else
                ' Cleared so that the next save inserts a new row.
                hdnMode.Value = ""
                hidSrslno.Value = ""
            End If
        End If
    End Sub
    ''' <summary>
    ''' Decides in the browser whether the print button is enabled. With the hidden-results right,
    ''' any saved entry enables it; without it, the entry must also not be hidden, so TSC_RESULTHIDE
    ''' "Y" keeps the button disabled.
    ''' </summary>
    Public Sub ConfirmWhetherEligibleToViewPreview()
        Try

            ' Refreshes ViewState("Rights") before it is read here and in btnPrint_ServerClick.
            LoadRights()


            If DirectCast(Me.ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count > 0 Then

                If hdnMode.Value = "E" Then
                    _genFun.RunScript(Me, "$('#btnPrint').removeAttr('disabled');", True)
                Else
                    _genFun.RunScript(Me, "$('#btnPrint').attr('disabled','disabled');", True)
                End If


            Else
                ' ViewState("HideResult") is empty when no result was loaded, but the mode is then
                ' not "E" either.
                If hdnMode.Value = "E" And Me.ViewState("HideResult") <> "Y" Then
                    _genFun.RunScript(Me, "$('#btnPrint').removeAttr('disabled');", True)
                Else
                    _genFun.RunScript(Me, "$('#btnPrint').attr('disabled','disabled');", True)
                End If

            End If

        Catch ex As Exception
            ' A failure is logged with the request address and shown as a warning.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , " & "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','" & "Unable to confirm rights" & "');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the rights table in ViewState, then shows or hides fields by the lab settings for the
    ''' session's hospital and lab.
    ''' </summary>
    Private Sub LoadRights()
        Dim objMenu As New Cylaza.Mediware.CAS.Domain.MenuBLL
        Dim dtMenu As DataTable
        dtMenu = objMenu.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "LR", "S", "")
        Me.ViewState("Rights") = dtMenu


        Dim labsettings As Cylaza.Mediware.CAS.Core.LABParameterSettingDTO
        Dim labbll As New Cylaza.Mediware.CAS.Domain.LabResultBLL
        ' A lapsed session is redirected before the settings are read.
        _genFun.CheckSession()
        labsettings = labbll.GetLabParameter(Session("HoCode"), Session("LbCode"))
        '----------------------WorkList Required-----------------------
        Dim LR_WORKLISTREQ As Char = labsettings.WorkListRequired
        ' Only "Y" shows the worklist; a missing settings row hides it.
        If LR_WORKLISTREQ = "Y" Then
            DivworkList.Visible = True
        Else
            DivworkList.Visible = False
        End If
        '----------------------Sample Coll req-------------------------
        Dim sc As Char = labsettings.SCRequired
        ' Only "N" hides the sample fields, so with no settings row they stay visible.
        If sc = "N" Then
            DivSample.Visible = False
            DivElapse.Visible = False
        Else
            DivSample.Visible = True
            DivElapse.Visible = True
        End If
    End Sub

    Protected Sub btnTempSave_Click(sender As Object, e As System.EventArgs) Handles btnTempSave.ServerClick
        SaveDCResultEntry()
    End Sub

    ''' <summary>
    ''' Builds the DTO from the form, the hidden fields and the session, saves it through
    ''' LabResultBLL and reports the outcome by script.
    ''' </summary>
    Private Sub SaveDCResultEntry()
        Dim objDCResultDto As New Cylaza.Mediware.CAS.Core.DCResultEntryDto
        ' The only check is that a technician is chosen; the counts are sent as typed.
        If ValidatePage() Then
            With objDCResultDto


                .Neutro = txtNeutro.Value
                .Baso = txtbaso.Value
                .Blast = txtblast.Value
                .BmcCnt = hidbmccnt.Value
                ' The technician code is stored as the result's entry-done value, RPC_DONE.
                .EntryDone = hidlabtechcode.Value
                .Eosin = txteosin.Value
                .BillNo = hidbmcslno.Value
                .Lymph = txtlymph.Value
                .Myelo = txtmyelo.Value
                .MMyelo = txtmmyelo.Value
                .Mono = txtmono.Value
                .Stab = txtstab.Value
                .PMyelo = txtpmyelo.Value

                .Others = txtremarks.Value
                .PdCode = hidpdcode.Value
                .PdSubCode = hidpdsubcode.Value
                ' The flags go as strings into TSC_RESULTHIDE and TSC_CHECKED: "Y" or "N" for
                ' hide, "P" or "N" for provisional.
                If chkhideresult.Checked Then
                    .HideResult = "Y"
                Else
                    .HideResult = "N"
                End If
                If chkprovisionalresult.Checked Then
                    .ProvisionalResult = "P"
                Else
                    .ProvisionalResult = "N"
                End If
                ' An empty serial, meaning no stored result, inserts a row; otherwise the stored
                ' row is updated.
                If hidSrslno.Value = "" Then
                    .Mode = "Save"
                Else
                    .Slno = hidSrslno.Value
                    .Mode = "Edit"
                End If
                ' The hospital, user and outlet come from the session.
                .MultiHospitalCode = Session("HoCode").ToString
                .UserCode = Session("UserCode").ToString
                .OuCode = Session("OutletCode").ToString
            End With

            Dim returnDto As Cylaza.Mediware.CAS.Core.DCResultEntryDto
            returnDto = New Cylaza.Mediware.CAS.Domain.LabResultBLL().SaveDcResultEntry(objDCResultDto)
            If returnDto.ReturnStatus = "T" Then
                _genFun.RunScript(Me, "ShowError('Info','Data saved successfully')", False)
                ' Reloading fills hidSrslno with the new row's serial, so a second save edits the
                ' row instead of inserting again.
                LoadResult()
            ElseIf returnDto.ReturnStatus = "C" Then
                ' The remark is the sub-test's description, placed into the message text.
                _genFun.RunScript(Me, "ShowError('Warning','Cannot save the result, " & returnDto.ReturnRemark & " is already verified ');", True)
            Else
                _genFun.RunScript(Me, "ShowError('Error','There is an error')", False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False, with an error script, when hidlabtechcode holds no code.
    ''' </summary>
    Private Function ValidatePage() As Boolean
        If hidlabtechcode.Value.Trim.Length <= 0 Then
            _genFun.RunScript(Me, "ShowError('Error','Please select technician')", False)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Collects this test's entry-completed DC results, filters them, puts them in
    ''' Session("PrintData") and opens the preview.
    ''' </summary>
    Protected Sub btnPrint_ServerClick(sender As Object, e As System.EventArgs) Handles btnPrint.ServerClick
        Dim gt As New GenFunction
        Try
            Dim printTable As New DataTable
            Dim ResultFunct As New Cylaza.Mediware.CAS.Domain.LabResultBLL
            Dim ResTable As DataTable
            ' The bill comes from the query string, and the lab and hospital from the session; the
            ' condition keeps report type 'D' rows of this sub-test and count, with quotes
            ' doubled.
            ResTable = ResultFunct.GetResultVerification("", System.Web.HttpContext.Current.Session("lbCode"), " and TESTRESULT.PDC_TESTREPTYPE in ('D') and testresult.TSC_PDCODESUB='" & hidpdsubcode.Value.Trim.Replace("'", "''") & "'  and testresult.BMC_CNT='" & Replace(Request("bmcCnt"), "'", "''") & "'", System.Web.HttpContext.Current.Session("HoCode"), Request("BmcSlno"), "", False, False, False, "")
            If ResTable.Rows.Count > 0 Then
                Dim Cnt As Integer


                ' Relies on ViewState("Rights"), which LoadRights set in Page_Load earlier in this
                ' same postback.
                Cnt = (DirectCast(Me.ViewState("Rights"), DataTable).Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count)

                printTable.Columns.Add("BmcSlno")
                printTable.Columns.Add("BmcCnt")
                printTable.Columns.Add("BmNo")
                printTable.Columns.Add("PdCode")
                printTable.Columns.Add("PdSubCode")
                printTable.Columns.Add("REPTYPE")
                printTable.Columns.Add("PGCODE")
                printTable.Columns.Add("SMC_SLNO")

                ' Blocked rows are skipped, hidden rows are kept only with the right, and the rest
                ' are kept: from one blocked, one hidden and one plain row, a user without the
                ' right gets one row and a user with it gets two.
                For Each row As DataRow In ResTable.Rows
                    ' A row is made for each source row but added only when it passes the filter.
                    Dim dr As DataRow = printTable.NewRow()
                    If Not row("tsc_printed") = "B" Then ' blocked results are not printed
                        If row("tsc_resulthide") = "Y" Then
                            If Cnt > 0 Then
                                dr("BmcSlno") = row("BMC_SLNO")
                                dr("BmcCnt") = row("BMC_CNT")
                                dr("BmNo") = row("bm_no")
                                dr("PdCode") = row("PD_CODE")
                                dr("PdSubCode") = row("TSC_PDCODESUB")
                                dr("REPTYPE") = row("PDC_REPTYPE")
                                dr("PGCODE") = row("pg_code")
                                dr("SMC_SLNO") = row("SMC_SLNO")
                                printTable.Rows.Add(dr)
                            End If
                        Else
                            dr("BmcSlno") = row("BMC_SLNO")
                            dr("BmcCnt") = row("BMC_CNT")
                            dr("BmNo") = row("bm_no")
                            dr("PdCode") = row("PD_CODE")
                            dr("PdSubCode") = row("TSC_PDCODESUB")
                            dr("REPTYPE") = row("PDC_REPTYPE")
                            dr("PGCODE") = row("pg_code")
                            dr("SMC_SLNO") = row("SMC_SLNO")
                            printTable.Rows.Add(dr)
                        End If
                    End If
                Next row

            Else
                ' No entry-completed result matched, so the preview is not opened.
                gt.RunScript(Me, "ShowError('Warning','Entry completed results not found ');", True)
                Exit Sub
            End If

            Dim UrlPage As String
            UrlPage = "ResultPrintPreview.aspx?Page=ResultPrint"
            ' Stored before the check, so an empty table also replaces earlier print data.
            Session("PrintData") = printTable
            ' Results were found, but all of them were blocked or hidden from a user without the
            ' right.
            If printTable.Rows.Count > 0 Then
                gt.RunScript(Me, "PrintPreview('" + UrlPage + "');", True)

            Else
                gt.RunScript(Me, "ShowError('Warning','Sorry you have no permission to view hidden or blocked results ');", True)
                Exit Sub
            End If
        Catch ex As Exception
            gt.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , " & "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            gt.RunScript(Me, "ShowError('Error','Something wrong happens');", True)
        End Try
    End Sub

    ''' <summary>
    ''' Previews every entered result of the bill, not just this test, with the same filter as
    ''' printing.
    ''' </summary>
    Protected Sub btnViewpreResult_ServerClick(sender As Object, e As System.EventArgs) Handles btnViewpreResult.ServerClick
        Dim gt As New GenFunction
        Try

            ' The bill number is read from the request, not from hidbmcslno.
            Dim bmcslno As String = Request("BmcSlno")

            Dim dtr As DataTable
            ' The rights are read afresh here rather than from ViewState.
            dtr = New Cylaza.Mediware.CAS.Domain.MenuBLL().GetUserMenuData(System.Web.HttpContext.Current.Session("HoCode"), System.Web.HttpContext.Current.Session("UserCode"), System.Web.HttpContext.Current.Session("UserName"), "LR", "S", "")
            Dim Cnt As Integer

            Cnt = (dtr.Select("CMENU_UNIQUEID='ALLOW_TO_VIEW_HIDDEN_RESU'").Count)
            Dim dtPrintResult As New DataTable
            dtPrintResult.Columns.Add("BmcSlno")
            dtPrintResult.Columns.Add("BmcCnt")
            dtPrintResult.Columns.Add("BmNo")
            dtPrintResult.Columns.Add("PdCode")
            dtPrintResult.Columns.Add("PdSubCode")
            dtPrintResult.Columns.Add("REPTYPE")
            dtPrintResult.Columns.Add("PGCODE")
            dtPrintResult.Columns.Add("SMC_SLNO")

            Dim dtr1 As DataTable
            dtr1 = (New Cylaza.Mediware.CAS.Domain.LabResultBLL()).GetSelectedResultForTempPrint(bmcslno)
            ' row is declared as Object, so its indexing is late-bound.
            For Each row As Object In dtr1.Rows
                Dim dr As DataRow = dtPrintResult.NewRow()
                ' Same rule as printing, but using GetSelectedResultForTempPrint's column names.
                If Not row("tsc_printed") = "B" Then
                    If row("tsc_resulthideParam") = "Y" Then
                        If Cnt > 0 Then
                            dr("BmcSlno") = row("BMC_SLNO")
                            dr("BmcCnt") = row("BMC_CNT")
                            dr("BmNo") = row("BM_NO")
                            dr("PdCode") = row("pd_code")
                            dr("PdSubCode") = row("TSC_PDCODESUB")
                            dr("REPTYPE") = row("PDC_TESTREPTYPE")
                            dr("PGCODE") = row("PG_CODE")
                            dr("SMC_SLNO") = row("SMC_SLNO")
                            dtPrintResult.Rows.Add(dr)
                        End If
                    Else
                        dr("BmcSlno") = row("BMC_SLNO")
                        dr("BmcCnt") = row("BMC_CNT")
                        dr("BmNo") = row("BM_NO")
                        dr("PdCode") = row("pd_code")
                        dr("PdSubCode") = row("TSC_PDCODESUB")
                        dr("REPTYPE") = row("PDC_TESTREPTYPE")
                        dr("PGCODE") = row("PG_CODE")
                        dr("SMC_SLNO") = row("SMC_SLNO")
                        dtPrintResult.Rows.Add(dr)
                    End If
                End If
            Next
            If dtPrintResult.Rows.Count > 0 Then
                Dim PrintMode As String = ""
                PrintMode = "P"
                Dim UrlPage As String
                UrlPage = "ResultPrintPreview.aspx?Page=ResultPreview"
                ' Gives "ResultPrintPreview.aspx?Page=ResultPreview&PrintStat=N&Mode=P".
                UrlPage = UrlPage + "&PrintStat=N" + "&Mode=" + PrintMode
                ' Unlike printing, the session data is replaced only when rows exist.
                Session("PrintData") = dtPrintResult

                gt.RunScript(Me, "PrintPreview('" + UrlPage + "');", False)
            Else
                gt.RunScript(Me, "ShowError('Error','No result found ');", False)
                Exit Sub
            End If

        Catch ex As Exception
            gt.RunScript(Me, "ShowError('Error','Failed to load previous result print ');", False)
            gt.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod.Name & " , " & "Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Exit Sub
        End Try
    End Sub
#End Region

End Class
