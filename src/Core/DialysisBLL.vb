Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The dialysis visits, their plans and the dialysis master lists.</summary>
    Public Class DialysisBLL

        ''' <summary>
        ''' Returns every row and column of vitals_range, unfiltered and in no set order.
        ''' </summary>
        Public Function GetVitalsRange() As DataTable
            Return DataAccess.GetTable("SELECT * FROM vitals_range")
        End Function

        ''' <summary>The questions of a group: O001 dialysis objectives, A001 access status.</summary>
        Public Function GetHemoDialysisQuestions(ByVal groupCode As String) As DataTable
            ' Rows come ordered by hq_id, and an unknown or Nothing group gives an empty table.
            ' GetHDialysisPlanListDT returns the same questions together with one visit's answers.
            Return DataAccess.GetTable("SELECT hq_id, hq_question FROM hemodialysis_question WHERE hq_group = @group ORDER BY hq_id", "group", groupCode)
        End Function

        ''' <summary>The visit with its patient's registration and serology, and the names of this visit's machine,
        ''' dialyzer brand and dialyser type; no row for an unknown visit or one not of the patient given.</summary>
        Public Function GetDialysisVisits(ByVal visitNo As String, ByVal ptNo As String) As DataTable
            ' The visit number is compared as text against dv_slno::text, so "012" does not match
            ' visit 12. Passing "" as ptNo skips the patient check. Nothing becomes NULL, which
            ' makes both sides of the OR NULL, so no row comes back. A visit whose patient has no
            ' dialysis_patient or patient row is dropped by the inner joins. The left joins keep
            ' the visit when its machine, brand or dialyser code is empty or unknown, with NULL
            ' names.
            Return DataAccess.GetTable("SELECT * FROM dialysis_visit JOIN dialysis_patient USING (pt_no) JOIN patient USING (pt_no) " &
                                       "LEFT JOIN equipment ON eq_code = dvc_pdmachine LEFT JOIN dialyzer_brand ON dbc_code = dvc_pddialyzerbrand " &
                                       "LEFT JOIN dialyser_type ON dtc_code = dvc_pddialysertype " &
                                       "WHERE dv_slno::text = @visit AND (@pt = '' OR pt_no = @pt)", "visit", visitNo, "pt", ptNo)
        End Function

        ''' <summary>The patient's latest visit before the given one: its machine, brand and dialyser, its plan's
        ''' objectives, its post-dialysis figures and consumables, and its date as the last dialysis date.</summary>
        Public Function GetPreviousDialDetails(ByVal ptNo As String, ByVal visitNo As String) As DataTable
            ' The row comparison (dvd_visitdate, dv_slno) < (...) orders by date and then by visit
            ' number. For example, with visits 10 and 12 on the same day, asking for the visit
            ' before 12 returns 10 rather than a visit from an earlier day. An unknown visit
            ' number makes the subquery NULL, and a patient's first visit has nothing earlier, so
            ' both return no row. Because of the left joins, a previous visit with no plan,
            ' post-dialysis or consumables row still comes back, with NULLs in those columns.
            Return DataAccess.GetTable("SELECT eq_name, dbc_desc, dtc_desc, dvn_pdreuseno, dpn_obprewgt, dpn_obsbp, dpn_obdbp, " &
                                       "hpn_ldprewgt, hpn_ldsbp, hpn_lddbp, dvd_visitdate AS dvd_lddate, dvc_bg_code, dun_bloodtubings, dun_fbv " &
                                       "FROM dialysis_visit v LEFT JOIN dialysis_plan USING (dv_slno) LEFT JOIN hd_post_dialysis USING (dv_slno) " &
                                       "LEFT JOIN dialysis_consumables USING (dv_slno) LEFT JOIN equipment ON eq_code = dvc_pdmachine " &
                                       "LEFT JOIN dialyzer_brand ON dbc_code = dvc_pddialyzerbrand LEFT JOIN dialyser_type ON dtc_code = dvc_pddialysertype " &
                                       "WHERE pt_no = @pt AND (dvd_visitdate, dv_slno) < " &
                                       "(SELECT dvd_visitdate, dv_slno FROM dialysis_visit WHERE dv_slno::text = @visit) " &
                                       "ORDER BY dvd_visitdate DESC, dv_slno DESC LIMIT 1", "pt", ptNo, "visit", visitNo)
        End Function

        ''' <summary>
        ''' The visit is matched by text, as in GetDialysisVisits. An empty table means the visit
        ''' has no plan yet, and then SaveUpdateHDPlan must be called with page mode "N".
        ''' </summary>
        Public Function GetDialysisPlan(ByVal visitNo As String) As DataTable
            Return DataAccess.GetTable("SELECT * FROM dialysis_plan WHERE dv_slno::text = @visit", "visit", visitNo)
        End Function

        ''' <summary>
        ''' The inner join drops a medicine whose it_code has no item row. Each row's dmn_slno, in
        ''' ascending order, is the MediSlNo that SaveUpdateHDPlan later uses to keep, update or
        ''' delete that row.
        ''' </summary>
        Public Function getDialMedication(ByVal visitNo As String) As DataTable
            Return DataAccess.GetTable("SELECT it_code, itc_desc, dmc_remarks, dmn_slno FROM dialysis_medication JOIN item USING (it_code) " &
                                       "WHERE dv_slno::text = @visit ORDER BY dmn_slno", "visit", visitNo)
        End Function

        ''' <summary>The questions of a group with the visit's answers: statusvalue "True" or "False".</summary>
        Public Function GetHDialysisPlanListDT(ByVal visitNo As String, ByVal groupCode As String) As DataTable
            ' The visit condition sits in the join, not in WHERE, so unanswered questions still
            ' come back, as "False". Each question appears once, because answers are unique per
            ' visit and question, as the save's ON CONFLICT requires. Only a stored "Y" gives
            ' "True".
            Return DataAccess.GetTable("SELECT q.hq_id, q.hq_question, CASE WHEN l.dpc_value = 'Y' THEN 'True' ELSE 'False' END AS statusvalue " &
                                       "FROM hemodialysis_question q LEFT JOIN dialysis_plan_list l ON l.hq_id = q.hq_id AND l.dv_slno::text = @visit " &
                                       "WHERE q.hq_group = @group ORDER BY q.hq_id", "visit", visitNo, "group", groupCode)
        End Function

        ''' <summary>The dialysis staff: all of them for empty arguments, else the one with that code or those whose
        ''' name contains the text.</summary>
        Public Function GetDialysisStaff(ByVal staffCode As String, ByVal staffName As String) As DataTable
            ' An empty code skips the code check, and an empty name matches every description,
            ' since '%' || '' || '%' is '%%'. Nothing for either argument becomes NULL and yields
            ' no rows. Matching is case-insensitive, and % or _ in the name act as wildcards.
            Return DataAccess.GetTable("SELECT st_code, stc_desc FROM dialysis_staff WHERE (@code = '' OR st_code = @code) " &
                                       "AND stc_desc ILIKE '%' || @name || '%' ORDER BY stc_desc", "code", staffCode, "name", staffName)
        End Function

        Public Function GetMedicines(ByVal text As String) As DataTable
            Return Lookup("SELECT it_code, itc_desc FROM item WHERE itc_desc ILIKE '%' || @text || '%' ORDER BY itc_desc", text)
        End Function

        Public Function GetMachines(ByVal text As String) As DataTable
            ' The eq_code returned here is what the visit's dvc_pdmachine holds, and it is what
            ' GetDialysisVisits and GetPreviousDialDetails join on to get the machine's name.
            Return Lookup("SELECT eq_code, eq_name FROM equipment WHERE eq_name ILIKE '%' || @text || '%' ORDER BY eq_name", text)
        End Function

        Public Function GetDialyzerBrands(ByVal text As String) As DataTable
            Return Lookup("SELECT dbc_code, dbc_desc FROM dialyzer_brand WHERE dbc_desc ILIKE '%' || @text || '%' ORDER BY dbc_desc", text)
        End Function

        Public Function GetDialyserTypes(ByVal text As String) As DataTable
            Return Lookup("SELECT dtc_code, dtc_desc FROM dialyser_type WHERE dtc_desc ILIKE '%' || @text || '%' ORDER BY dtc_desc", text)
        End Function

        ''' <summary>
        ''' Lookup turns Nothing into "" before binding, so the four picker searches return the
        ''' whole list for missing text rather than none. They match case-insensitively anywhere in
        ''' the name.
        ''' </summary>
        Private Shared Function Lookup(ByVal sql As String, ByVal text As String) As DataTable
            Return DataAccess.GetTable(sql, "text", If(text, ""))
        End Function

        ''' <summary>CBC_CODE of the comorbidities marked for the patient.</summary>
        Public Function GetPatientCommorbidities(ByVal ptNo As String) As DataTable
            ' Only codes with status 'Y' are returned. Codes saved as 'N' by SaveUpdateHDPlan stay
            ' in the table but drop out here.
            Return DataAccess.GetTable("SELECT cbc_code FROM patient_commorbidity WHERE pt_no = @pt AND pcc_status = 'Y'", "pt", ptNo)
        End Function

        Public Function GetCommorbidities() As DataTable
            ' This is the full list, ordered by description, against which the codes from
            ' GetPatientCommorbidities are marked.
            Return DataAccess.GetTable("SELECT cbc_code, cbc_description FROM commorbidity ORDER BY cbc_description")
        End Function

        Public Function GetAllBloodGroups() As DataTable
            Return DataAccess.GetTable("SELECT bg_code, bloodgroup FROM blood_group ORDER BY bloodgroup")
        End Function

        ''' <summary>The access types: all of them for an empty code.</summary>
        Public Function GetAllAccessTypes(ByVal accessCode As String) As DataTable
            ' As with the staff search, "" lists all types and Nothing lists none, since a NULL
            ' code makes both conditions NULL.
            Return DataAccess.GetTable("SELECT as_code, asc_desc, asc_alias FROM access_type WHERE @code = '' OR as_code = @code ORDER BY asc_desc", "code", accessCode)
        End Function

        Public Function GetHeparinTypes() As DataTable
            Return DataAccess.GetTable("SELECT htc_code, htc_decription FROM heparin_type ORDER BY htc_decription")
        End Function

        ''' <summary>Keeps the plan of a visit ("N" inserts it, "E" updates it), the visit's figures, the patient's
        ''' serology and comorbidities, the plan's medicines and answers, in one transaction: False keeps nothing.</summary>
        Public Function SaveUpdateHDPlan(ByVal plan As HDialysisPlanDTO, ByVal dialysis As Dialysis, ByVal pageMode As String) As Boolean
            ' Any exception inside ends up in the Catch: a bad number in Num, a failed CInt, a
            ' missing plan row or a database error. The transaction is then disposed without
            ' Commit, so Npgsql rolls back every step and the method returns False.
            Try
                Using conn As NpgsqlConnection = DataAccess.OpenConnection(), tx As NpgsqlTransaction = conn.BeginTransaction()
                    ' DvSlno must be numeric text; "abc" throws here and ends the save.
                    Dim visit As Integer = CInt(plan.DvSlno)
                    ' The insert comes first so that the UPDATE below finds the row in new mode.
                    ' Any other page mode assumes the row already exists.
                    If pageMode = "N" Then DataAccess.Execute(conn, tx, "INSERT INTO dialysis_plan (dv_slno) VALUES (@visit)", "visit", visit)
                    ' Requiring exactly one updated row makes an edit of a visit with no plan
                    ' fail, instead of quietly saving the rest. Numeric fields go through Num,
                    ' which turns blank into NULL and otherwise parses an invariant decimal such
                    ' as "72.5". Picker codes go through Code, which trims them and turns blank
                    ' into NULL. Text fields such as AccSite, BathCond, UFGoal and HeparinFree are
                    ' bound as given, so "" is stored as an empty string.
                    If DataAccess.Execute(conn, tx, "UPDATE dialysis_plan SET dpn_obwgtgain = @gain, dpn_obprewgt = @prewgt, dpn_obsbp = @sbp, " &
                            "dpn_obdbp = @dbp, dpn_obdppulse = @pulse, dpn_obtemp = @temp, dpn_obresp = @resp, dpc_acc_type = @acctype, " &
                            "dpc_acc_site = @accsite, dpn_needlesice_a = @needlea, dpn_needlesice_v = @needlev, dpc_bathcond = @bath, " &
                            "dpn_bloodflowrate = @bfr, dpn_dialysateflowrate = @dfr, dpn_duration = @duration, dpn_bolus = @bolus, " &
                            "dpn_lmwh = @lmwh, dpn_ufgoal = @ufgoal, dpn_ufprofile = @ufprofile, dpn_infusion = @infusion, " &
                            "dpn_heparinfree = @heparinfree, dpc_heparinfreereason = @reason, dpc_outsidevaccination = @vaccination, " &
                            "dpn_outsidehdcount = @outcount, htc_code = @heparintype, dpn_conductivity = @conductivity, " &
                            "dpc_dialysatekplus = @kplus, dpc_edema = @edema, hdc_primingdoneby = @priming, " &
                            "hdc_catheterpreparedby = @catheter, hdc_avcannulatedby = @avcannulated WHERE dv_slno = @visit",
                            "visit", visit, "gain", DataAccess.Num(plan.WeightGain), "prewgt", DataAccess.Num(plan.PreWeight),
                            "sbp", DataAccess.Num(plan.SBP), "dbp", DataAccess.Num(plan.DBP), "pulse", DataAccess.Num(plan.Pulse),
                            "temp", DataAccess.Num(plan.Temp), "resp", DataAccess.Num(plan.Respiration), "acctype", DataAccess.Code(plan.AccType),
                            "accsite", plan.AccSite, "needlea", DataAccess.Num(plan.AccNedleSizeA), "needlev", DataAccess.Num(plan.AccNedleSizeB),
                            "bath", plan.BathCond, "bfr", DataAccess.Num(plan.BloodFlowRate), "dfr", DataAccess.Num(plan.DialysateFlowRate),
                            "duration", DataAccess.Num(plan.Duration), "bolus", DataAccess.Num(plan.Bolus), "lmwh", DataAccess.Num(plan.LMWH),
                            "ufgoal", plan.UFGoal, "ufprofile", DataAccess.Num(plan.UFProfile), "infusion", DataAccess.Num(plan.Infusion),
                            "heparinfree", plan.HeparinFree, "reason", plan.HeparinFreeReason, "vaccination", plan.OutsideTestRemark,
                            "outcount", DataAccess.Num(plan.OutsideTestCount), "heparintype", DataAccess.Code(plan.HeparinType),
                            "conductivity", DataAccess.Num(plan.Conductivity), "kplus", plan.DialKplus, "edema", plan.Edema,
                            "priming", DataAccess.Code(plan.PrimingDoneby), "catheter", DataAccess.Code(plan.CatheterPrepBy),
                            "avcannulated", DataAccess.Code(plan.AvcanulatedBy)) <> 1 Then
                        ' Because nothing is committed, throwing here discards everything done so
                        ' far in this save.
                        Throw New InvalidOperationException("No plan to update for visit " & visit)
                    End If

                    ' This update has no row-count check. The ld columns hold the last dialysis.
                    ' The pd columns hold the machine, brand, dialyser and reuse number chosen
                    ' now, which the read queries join to names.
                    DataAccess.Execute(conn, tx, "UPDATE dialysis_visit SET dvn_ldprewgt = @prewgt, dvn_ldpostwgt = @postwgt, dvn_preldsbp = @presbp, " &
                            "dvn_prelddbp = @predbp, dvn_ldsbp = @sbp, dvn_lddbp = @dbp, dvc_ldmachine = @machine, dvc_lddialyzerbrand = @brand, " &
                            "dvc_lddialysertype = @dialyser, dvn_ldreuseno = @reuse, dvd_lddate = @lddate, dvn_ldbloodtubings = @tubings, " &
                            "dvn_ldfbv = @fbv, dvc_bg_code = @bloodgroup, dvc_subjective = @subjective, dvc_pdmachine = @pdmachine, " &
                            "dvc_pddialyzerbrand = @pdbrand, dvc_pddialysertype = @pdtype, dvn_pdreuseno = @pdreuse WHERE dv_slno = @visit",
                            "visit", visit, "prewgt", DataAccess.Num(dialysis.Preweight), "postwgt", DataAccess.Num(dialysis.PostWeight),
                            "presbp", DataAccess.Num(dialysis.StartPreBP), "predbp", DataAccess.Num(dialysis.EndPreBP),
                            "sbp", DataAccess.Num(dialysis.StartBP), "dbp", DataAccess.Num(dialysis.EndBP), "machine", dialysis.Machine,
                            "brand", dialysis.DialyzerBrand, "dialyser", dialysis.Dialyser, "reuse", DataAccess.Num(dialysis.ReUseNo),
                            "lddate", dialysis.DialLastVisitDate, "tubings", DataAccess.Num(dialysis.BloodTubings), "fbv", DataAccess.Num(dialysis.FBV),
                            "bloodgroup", DataAccess.Code(dialysis.BloodGroup), "subjective", dialysis.Subjective,
                            "pdmachine", DataAccess.Code(dialysis.PostMachine), "pdbrand", DataAccess.Code(dialysis.PostDialyzerBrand),
                            "pdtype", DataAccess.Code(dialysis.PostDialyserType), "pdreuse", DataAccess.Num(dialysis.PostReuseNo))

                    ' The patient row is found through the visit, so the serology is saved against
                    ' whichever patient owns the visit. A Nothing date is stored as NULL.
                    DataAccess.Execute(conn, tx, "UPDATE dialysis_patient SET dpc_hiv = @hiv, dpc_hcv = @hcv, dpc_hbv = @hbv, dpc_hbsab = @hbsab, " &
                            "dpc_antihbsabresult = @antihbsab, dpd_hiv_date = @hivdate, dpd_hcv_date = @hcvdate, dpd_hbv_date = @hbvdate, " &
                            "dpd_hbsab_date = @hbsabdate WHERE pt_no = (SELECT pt_no FROM dialysis_visit WHERE dv_slno = @visit)",
                            "visit", visit, "hiv", dialysis.HIV, "hcv", dialysis.HepatitisC, "hbv", dialysis.HepatitisB, "hbsab", dialysis.HBsAb,
                            "antihbsab", dialysis.ANTIHBSABRESULT, "hivdate", dialysis.HivDate, "hcvdate", dialysis.HepCDate,
                            "hbvdate", dialysis.HepBDate, "hbsabdate", dialysis.HbsAbDate)

                    ' lstDialMedication must not be Nothing. The MediSlNo values of the rows
                    ' already stored are collected and bound as an integer array.
                    Dim kept As Integer() = plan.lstDialMedication.Where(Function(m) m.MediSlNo <> 0).Select(Function(m) m.MediSlNo).ToArray()
                    ' Deleting before inserting matters, because new rows get their dmn_slno from
                    ' the database and would not be in kept. An empty kept deletes every
                    ' medication of the visit, since ANY of an empty array is false. For example,
                    ' with rows 5, 6 and 7 stored and a list of 5, 7 and one new row, row 6 is
                    ' deleted, rows 5 and 7 are updated, and one row is inserted.
                    DataAccess.Execute(conn, tx, "DELETE FROM dialysis_medication WHERE dv_slno = @visit AND NOT dmn_slno = ANY(@kept)", "visit", visit, "kept", kept)
                    For Each medication As DialysisMedication In plan.lstDialMedication
                        If medication.MediSlNo = 0 Then
                            DataAccess.Execute(conn, tx, "INSERT INTO dialysis_medication (dv_slno, it_code, dmc_remarks) VALUES (@visit, @item, @remarks)",
                                               "visit", visit, "item", medication.ItemCode, "remarks", medication.MediRemarks)
                        Else
                            ' The dv_slno condition means a MediSlNo belonging to another visit
                            ' updates nothing.
                            DataAccess.Execute(conn, tx, "UPDATE dialysis_medication SET it_code = @item, dmc_remarks = @remarks WHERE dmn_slno = @slno AND dv_slno = @visit",
                                               "visit", visit, "item", medication.ItemCode, "remarks", medication.MediRemarks, "slno", medication.MediSlNo)
                        End If
                    Next

                    ' Each answer is upserted on (dv_slno, hq_id), so saving twice changes the
                    ' value rather than adding a row. The VALUES list relies on the table's column
                    ' order being visit, question, value. QuestionId must be numeric text for
                    ' CInt.
                    For Each answer As HDialysisPlanListDTO In plan.lstPlanobjectives
                        DataAccess.Execute(conn, tx, "INSERT INTO dialysis_plan_list VALUES (@visit, @question, @value) " &
                                           "ON CONFLICT (dv_slno, hq_id) DO UPDATE SET dpc_value = EXCLUDED.dpc_value",
                                           "visit", visit, "question", CInt(answer.QuestionId), "value", answer.Value)
                    Next

                    ' Comorbidities are upserted per patient and code and never deleted. A code
                    ' left out of the list keeps its stored status, so unmarking one means sending
                    ' it with CommStat "N". The patient comes from each item, not from the visit.
                    For Each comorbidity As PatientCommorbidities In plan.LstCommorbidities
                        DataAccess.Execute(conn, tx, "INSERT INTO patient_commorbidity VALUES (@pt, @code, @status, @user) " &
                                           "ON CONFLICT (pt_no, cbc_code) DO UPDATE SET pcc_status = EXCLUDED.pcc_status, user_code = EXCLUDED.user_code",
                                           "pt", comorbidity.PatientNo, "code", comorbidity.CommorbidityCode, "status", comorbidity.CommStat,
                                           "user", comorbidity.UserCode)
                    Next
                    ' Commit is reached only when every step above has succeeded. Leaving the
                    ' Using without it rolls everything back.
                    tx.Commit()
                End Using
                Return True
            Catch ex As Exception
                Dim objGenFn As New GenFunction
                ' The caller learns of the failure only through the False return, and the details
                ' go only to this log entry.
                objGenFn.AddToLogFile("Method : SaveUpdateHDPlan , Exception: " & ex.Message, ex, "", "")
                Return False
            End Try
        End Function
    End Class

End Namespace
