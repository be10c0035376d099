Imports Cylaza.Mediware.CAS.Core
Imports Mono.Data.Sqlite

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>Lab results: the bill's patient and test, the technicians, the lab settings and the DC result.</summary>
    Public Class LabResultBLL

        ''' <summary>
        ''' Shared FROM clause: each result row is joined to its bill (alias B) and to the TEST row
        ''' of its sub-test code (alias D), and the two print queries append their own WHERE.
        ''' </summary>
        Private Const TestOfBill As String = " FROM TESTRESULT JOIN BILL B ON B.BMC_SLNO = TESTRESULT.BMC_SLNO JOIN TEST D ON D.PD_CODE = TESTRESULT.TSC_PDCODESUB"

        Public Function GetDefaultLabTechnician(ByVal userCode As String) As DataTable
            ' A user may be linked to several technicians; every match is returned, and the page
            ' takes the first row.
            Return Fill("SELECT L.LT_CODE, L.LTC_DESC FROM USERLABTECH U JOIN LABTECHNICIAN L ON L.LT_CODE = U.LT_CODE WHERE U.USER_CODE = @UserCode",
                        "@UserCode", userCode)
        End Function

        ''' <summary>The technicians of that code and name; "" for any.</summary>
        Public Function GetLabTechnician(ByVal code As String, ByVal name As String) As DataTable
            ' An empty string disables its filter, and the name is a prefix match, so "Ra" becomes
            ' LIKE 'Ra%'; passing "" for both returns every technician, which LoadResult then
            ' searches in memory.
            Return Fill("SELECT LT_CODE, LTC_DESC FROM LABTECHNICIAN WHERE (@Code = '' OR LT_CODE = @Code) AND (@Name = '' OR LTC_DESC LIKE @Name || '%')",
                        "@Code", code, "@Name", name)
        End Function

        ''' <summary>The header of a bill line's sub-test: patient, doctor, sample, minutes since collection and the turnaround time.</summary>
        Public Function GetPatientInfoForResEntStl(ByVal bmcSlno As String, ByVal pdSubCode As String, ByVal bmcCnt As String) As DataTable
            ' The derived table turns the days between now and SMC_COLLECTEDON into whole minutes
            ' M, truncated; M = 135 shows as "2 Hr 15 Min" by integer division and remainder. A
            ' NULL collection time gives NULL in both columns, and because the joins are inner, a
            ' result without a bill, patient or TEST row returns nothing.
            Return Fill("SELECT B.BM_NO, P.PT_NO, P.SAC_ALIAS, P.PTC_NAME, B.BMC_IPOP, P.PTC_SEX, B.DOC_NAME, T.SMC_SLNO," &
                        " (M / 60) || ' Hr ' || (M % 60) || ' Min' AS Elapsetime, M AS ActElapsetime, D.PDN_DURATION AS Pdn_Duration," &
                        " T.TSC_WORKLISTNO, P.PTN_YEARAGE, P.PTN_MONTHAGE, P.PTN_DAYAGE, D.PDC_DESC" &
                        " FROM (SELECT *, CAST((julianday('now') - julianday(SMC_COLLECTEDON)) * 1440 AS INTEGER) AS M FROM TESTRESULT) T" &
                        " JOIN BILL B ON B.BMC_SLNO = T.BMC_SLNO JOIN PATIENT P ON P.PT_NO = B.PT_NO JOIN TEST D ON D.PD_CODE = T.TSC_PDCODESUB" &
                        " WHERE T.BMC_SLNO = @BmcSlno AND T.TSC_PDCODESUB = @PdSubCode AND T.BMC_CNT = @BmcCnt",
                        "@BmcSlno", bmcSlno, "@PdSubCode", pdSubCode, "@BmcCnt", bmcCnt)
        End Function

        Public Function GetDCResultEntryDetails(ByVal bmcSlno As String, ByVal pdCode As String, ByVal bmcCnt As String) As DataTable
            ' Keyed by the main test code PD_CODE; SELECT * gives the page the DCC_ counts,
            ' RPC_DONE and the row's serial DCC_SLNO.
            Return Fill("SELECT * FROM DCRESULT WHERE BMC_SLNO = @BmcSlno AND PD_CODE = @PdCode AND BMC_CNT = @BmcCnt",
                        "@BmcSlno", bmcSlno, "@PdCode", pdCode, "@BmcCnt", bmcCnt)
        End Function

        Public Function Getresulthideprovisional(ByVal bmcSlno As String, ByVal bmcCnt As String, ByVal pdCode As String) As DataTable
            ' The parameter order here is bill, count, test code, unlike GetDCResultEntryDetails,
            ' so callers must pass the count second.
            Return Fill("SELECT TSC_RESULTHIDE, TSC_CHECKED FROM TESTRESULT WHERE BMC_SLNO = @BmcSlno AND BMC_CNT = @BmcCnt AND PD_CODE = @PdCode",
                        "@BmcSlno", bmcSlno, "@BmcCnt", bmcCnt, "@PdCode", pdCode)
        End Function

        Public Function GetLabParameter(ByVal hoCode As String, ByVal lbCode As String) As LABParameterSettingDTO
            Dim settings As New LABParameterSettingDTO
            Dim dt As DataTable = Fill("SELECT LR_WORKLISTREQ, LR_SCREQ FROM LABPARAMETER WHERE HO_CODE = @HoCode AND LB_CODE = @LbCode",
                                       "@HoCode", hoCode, "@LbCode", lbCode)
            ' Without a settings row both properties keep the default Char, which is neither "Y"
            ' nor "N"; the page then hides the worklist and shows the sample fields.
            If dt.Rows.Count > 0 Then
                ' Each string is converted to a Char that keeps its first character, so "Y"
                ' becomes 'Y'.
                settings.WorkListRequired = dt.Rows(0)("LR_WORKLISTREQ").ToString
                settings.SCRequired = dt.Rows(0)("LR_SCREQ").ToString
            End If
            Return settings
        End Function

        ''' <summary>Stores a new DC result (Mode "Save") or edits the one of serial Slno ("Edit"), with the marks of its test.
        ''' ReturnStatus: "T" saved, "C" the test is already verified (ReturnRemark names it), "F" failed.</summary>
        Public Function SaveDcResultEntry(ByVal dto As DCResultEntryDto) As DCResultEntryDto
            ' A fresh object carries only the outcome; the input dto is left as it was.
            Dim result As New DCResultEntryDto
            ' Name and value pairs of the test row, reused for the verified check, the insert's
            ' key columns and the TESTRESULT update.
            Dim testKey() As Object = {"@BillNo", dto.BillNo, "@BmcCnt", dto.BmcCnt, "@PdCode", dto.PdCode, "@PdSubCode", dto.PdSubCode}
            Dim testWhere As String = " WHERE BMC_SLNO = @BillNo AND BMC_CNT = @BmcCnt AND PD_CODE = @PdCode AND TSC_PDCODESUB = @PdSubCode"
            Try
                ' The check and both writes share one connection and transaction; disposing the
                ' transaction without Commit rolls it back, so an early "C" return or an "F"
                ' outcome leaves no change.
                Using con As SqliteConnection = Open(), tran As SqliteTransaction = con.BeginTransaction()
                    ' One row gives the test's verified mark and, through the subquery, the
                    ' sub-test's description for the remark.
                    Using reader As SqliteDataReader = Command(con, "SELECT TSC_CHECKED, (SELECT PDC_DESC FROM TEST WHERE PD_CODE = @PdSubCode) FROM TESTRESULT" & testWhere, testKey).ExecuteReader()
                        ' Only "Y" blocks the save; a missing TESTRESULT row lets it go on, and it
                        ' then fails at the row count.
                        If reader.Read() AndAlso reader.GetString(0) = "Y" Then
                            result.ReturnStatus = "C"
                            result.ReturnRemark = reader(1).ToString
                            Return result
                        End If
                    End Using
                    ' Pairs shared by the insert and the update; the technician code goes in as
                    ' @EntryDone.
                    Dim counts() As Object = {"@Neutro", dto.Neutro, "@Lymph", dto.Lymph, "@Eosin", dto.Eosin, "@Mono", dto.Mono, "@Baso", dto.Baso,
                        "@Blast", dto.Blast, "@PMyelo", dto.PMyelo, "@Myelo", dto.Myelo, "@MMyelo", dto.MMyelo, "@Stab", dto.Stab, "@Others", dto.Others,
                        "@EntryDone", dto.EntryDone, "@UserCode", dto.UserCode, "@HoCode", dto.MultiHospitalCode, "@OuCode", dto.OuCode}
                    Dim saved As Integer
                    ' The comparison is exact, so "save" or Nothing takes the update path, which
                    ' is keyed by Slno alone.
                    If dto.Mode = "Save" Then
                        saved = Command(con, "INSERT INTO DCRESULT (BMC_SLNO, BMC_CNT, PD_CODE, DCC_NEUTRO, DCC_LYMPH, DCC_EOSIN, DCC_MONO, DCC_BASO, DCC_BLAST," &
                            " DCC_PMYELO, DCC_MYELO, DCC_MMYELO, DCC_STAB, DCC_OTHERS, RPC_DONE, USER_CODE, HO_CODE, OU_CODE) VALUES (@BillNo, @BmcCnt, @PdCode," &
                            " @Neutro, @Lymph, @Eosin, @Mono, @Baso, @Blast, @PMyelo, @Myelo, @MMyelo, @Stab, @Others, @EntryDone, @UserCode, @HoCode, @OuCode)",
                            counts.Concat(testKey).ToArray()).ExecuteNonQuery()
                    Else
                        saved = Command(con, "UPDATE DCRESULT SET DCC_NEUTRO = @Neutro, DCC_LYMPH = @Lymph, DCC_EOSIN = @Eosin, DCC_MONO = @Mono, DCC_BASO = @Baso," &
                            " DCC_BLAST = @Blast, DCC_PMYELO = @PMyelo, DCC_MYELO = @Myelo, DCC_MMYELO = @MMyelo, DCC_STAB = @Stab, DCC_OTHERS = @Others," &
                            " RPC_DONE = @EntryDone, USER_CODE = @UserCode, HO_CODE = @HoCode, OU_CODE = @OuCode WHERE DCC_SLNO = @Slno",
                            counts.Concat({"@Slno", dto.Slno}).ToArray()).ExecuteNonQuery()
                    End If
                    ' Adds the rows changed by the TESTRESULT update; setting TSC_ENTRYDONE to 'Y'
                    ' is what the print queries filter on.
                    saved += Command(con, "UPDATE TESTRESULT SET TSC_RESULTHIDE = @HideResult, TSC_CHECKED = @ProvisionalResult, TSC_ENTRYDONE = 'Y'" & testWhere,
                        testKey.Concat({"@HideResult", dto.HideResult, "@ProvisionalResult", dto.ProvisionalResult}).ToArray()).ExecuteNonQuery()
                    ' Commit needs exactly two changed rows, one per table. An Edit whose Slno
                    ' matches nothing gives 0 + 1 = 1, and a test key matching two TESTRESULT rows
                    ' gives 1 + 2 = 3; both end as "F" and roll back.
                    If saved = 2 Then
                        tran.Commit()
                        result.ReturnStatus = "T"
                    Else
                        result.ReturnStatus = "F"
                    End If
                End Using
            Catch ex As Exception
                ' Any exception, from opening the connection to a failed write, ends here, with
                ' its message as the remark.
                result.ReturnStatus = "F"
                result.ReturnRemark = ex.Message
            End Try
            Return result
        End Function

        ''' <summary>The bill's entry-completed results in the lab and hospital, with the caller's condition appended as it is.
        ''' The other texts and flags are the callers'; no job uses them.</summary>
        Public Function GetResultVerification(ByVal text1 As String, ByVal lbCode As String, ByVal condition As String, ByVal hoCode As String, ByVal bmcSlno As String,
                                              ByVal text2 As String, ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal text3 As String) As DataTable
            ' condition is pasted into the SQL text after the fixed filters, so it must start with
            ' AND and do its own quoting; the lower-case aliases are the names the print handler
            ' reads.
            Return Fill("SELECT TESTRESULT.TSC_PRINTED AS tsc_printed, TESTRESULT.TSC_RESULTHIDE AS tsc_resulthide, TESTRESULT.BMC_SLNO, TESTRESULT.BMC_CNT," &
                        " B.BM_NO AS bm_no, TESTRESULT.PD_CODE, TESTRESULT.TSC_PDCODESUB, TESTRESULT.PDC_TESTREPTYPE AS PDC_REPTYPE, D.PG_CODE AS pg_code, TESTRESULT.SMC_SLNO" &
                        TestOfBill &
                        " WHERE TESTRESULT.TSC_ENTRYDONE = 'Y' AND TESTRESULT.LB_CODE = @LbCode AND B.HO_CODE = @HoCode AND TESTRESULT.BMC_SLNO = @BmcSlno" & condition,
                        "@LbCode", lbCode, "@HoCode", hoCode, "@BmcSlno", bmcSlno)
        End Function

        ''' <summary>The bill's entered results, for the preview of previous results.</summary>
        Public Function GetSelectedResultForTempPrint(ByVal bmcSlno As String) As DataTable
            ' There is no lab or hospital filter here, and the aliases (tsc_resulthideParam,
            ' pd_code, PDC_TESTREPTYPE) differ from GetResultVerification's; the preview handler
            ' reads them by these names.
            Return Fill("SELECT TESTRESULT.TSC_PRINTED AS tsc_printed, TESTRESULT.TSC_RESULTHIDE AS tsc_resulthideParam, TESTRESULT.BMC_SLNO, TESTRESULT.BMC_CNT," &
                        " B.BM_NO, TESTRESULT.PD_CODE AS pd_code, TESTRESULT.TSC_PDCODESUB, TESTRESULT.PDC_TESTREPTYPE, D.PG_CODE, TESTRESULT.SMC_SLNO" &
                        TestOfBill & " WHERE TESTRESULT.BMC_SLNO = @BmcSlno AND TESTRESULT.TSC_ENTRYDONE = 'Y'",
                        "@BmcSlno", bmcSlno)
        End Function

    End Class
End Namespace
