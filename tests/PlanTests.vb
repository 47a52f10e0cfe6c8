<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test drives the one running site and its shared database, and several add visits to the
''' same patient, so the assembly attribute above turns off parallel runs.
''' </summary>
Public Class PlanTests

    <Fact>
    Public Sub OpeningTheCurrentVisitShowsTheLastDialysisListsAndRanges()
        Dim user As New SiteSession("NURSE1")
        user.Open("P1001", 2)
        ' The earlier visit (1): its plan's objectives, post-dialysis figures, machine and consumables.
        Assert.Equal("65", user.Value("txtPreWght"))
        Assert.Equal("62.8", user.Value("txtpostwght"))
        Assert.Equal("150", user.Value("txtpreBP"))
        Assert.Equal("135", user.Value("txtpostBP"))
        Assert.Equal("Fresenius 4008S", user.Value("txtMachine"))
        Assert.Equal("High Flux", user.Value("txtdialyser"))
        Assert.Equal("3", user.Value("txtReuseNo"))
        Assert.Equal("10/12/2026", user.Value("txtLastDate"))
        Assert.Equal("120", user.Value("txtFBV"))
        ' These are read from Fields because they are select lists, where Load keeps the selected
        ' option, or the first option when none is marked.
        Assert.Equal("BP", user.Fields("ddlBloodGroup"))
        Assert.Equal("Y", user.Fields("cmbHbsAb"))
        Assert.Equal("05/01/2026", user.Value("txtHbsAbDate"))
        ' The lists, and the patient's own comorbidities ticked.
        Assert.Contains("<option value=""CVC"">Central Venous Catheter</option>", user.Html)
        Assert.Contains("<option value=""LMWH"">Low Molecular Weight</option>", user.Html)
        Assert.Contains("Control blood pressure", user.Html)
        Assert.Contains("Signs of infection", user.Html)
        Assert.Contains("Hepatitis B dose 2", user.Html)
        ' Load keeps only ticked boxes, each under its own value, so the values under this prefix
        ' are exactly the ticked comorbidities; they are sorted because page order is not checked.
        Assert.Equal({"DM", "HTN"}, user.Fields.Where(Function(f) f.Key.StartsWith("chkcommorbidities$")).Select(Function(f) f.Value).OrderBy(Function(v) v))
        ' The ranges and the temperature unit.
        Assert.Contains("onkeypress=""return numDotOnly(event);"" data-min=""95"" data-max=""100.4"" data-unit=""&lt;sup>o&lt;/sup>F""", user.Html)
        Assert.Contains("data-min=""90"" data-max=""140"" data-unit=""mm Hg""", user.Tag("txtobjSBP"))
        Assert.Contains("<sup>o</sup>F</label>", user.Html)
        Assert.Equal("N", user.Value("hidPageMode"))
    End Sub

    <Fact>
    Public Sub SavingThePlanKeepsItAndReloadsIt()
        ' NewVisit adds a visit dated a day after the patient's latest, so each run saves into a
        ' visit of its own instead of a seeded one.
        Dim visit As Integer = SiteSession.NewVisit("P1002")
        Dim user As New SiteSession("NURSE1")
        user.Open("P1002", visit)
        user.SetValue("txtobjPrewght", "58.5")
        user.SetValue("txtobjSBP", "130")
        user.SetValue("txtobjDBP", "80")
        user.SetValue("ddlAccType", "AVF")
        user.SetValue("ddlHeparinTypes", "LMWH")
        ' Each picker is set as a pair of hidden code and shown text; the database receives the
        ' code, and the page shows the text again after reloading.
        user.SetValue("hidavcanby", "S01")
        user.SetValue("txtavcanby", "Sara Thomas")
        user.SetValue("cmbHivConfirm", "Y")
        user.SetValue("txtHivDate", "01/12/2026")
        user.SetValue("txtAntiHBsAb", "15 mIU/ml")
        user.SetValue("ddlBloodGroup", "ON")
        user.SetValue("txtSubjective", "Feels well")
        user.SetValue("txtPreWght", "57")
        user.SetValue("hidCurMachineUsedCode", "EQ2")
        user.SetValue("txtCurMachineUsed", "Nipro Surdial")
        ' A box is ticked by adding its name to Fields; InputNames also lists unticked boxes in
        ' page order, so the index picks which box.
        user.Fields(user.InputNames("chkobjective")(1)) = "on"
        user.Fields(user.InputNames("chkaccstatus")(0)) = "on"
        ' Comorbidity boxes post their code as the value, as the first test reads back, so ticking
        ' one means putting that code under its name.
        user.Fields("chkcommorbidities$1") = "DM"
        user.PostBack("btnSave")

        Assert.Contains("ShowSuccess();", user.Html)
        Assert.Equal("E", user.Value("hidPageMode"))
        Assert.Equal("58.5", user.Value("txtobjPrewght"))
        Assert.Equal("Sara Thomas", user.Value("txtavcanby"))
        Assert.Equal("01/12/2026", user.Value("txtHivDate"))
        Assert.Equal("Nipro Surdial", user.Value("txtCurMachineUsed"))
        Assert.Equal("on", user.Fields(user.InputNames("chkobjective")(1)))

        ' Numeric columns come back as Decimal, hence the D suffixes, and the row is compared item
        ' by item with the expected array.
        Assert.Equal({58.5D, 130D, "AVF", "LMWH", "S01", "N"}, SiteSession.Rows("SELECT dpn_obprewgt, dpn_obsbp, dpc_acc_type, htc_code, hdc_avcannulatedby, dpn_heparinfree FROM dialysis_plan WHERE dv_slno = @v", "v", visit).Single())
        Assert.Equal({"ON", "Feels well", 57D, "EQ2"}, SiteSession.Rows("SELECT dvc_bg_code, dvc_subjective, dvn_ldprewgt, dvc_pdmachine FROM dialysis_visit WHERE dv_slno = @v", "v", visit).Single())
        Assert.Equal({"Y", New Date(2026, 12, 1), "15 mIU/ml"}, SiteSession.Rows("SELECT dpc_hiv, dpd_hiv_date, dpc_antihbsabresult FROM dialysis_patient WHERE pt_no = 'P1002'").Single())
        ' Each plan list row stores one Y or N; joining them in hq_id order checks every row,
        ' ticked and unticked, at once.
        Assert.Equal("NYNYNN", String.Concat(SiteSession.Rows("SELECT dpc_value FROM dialysis_plan_list WHERE dv_slno = @v ORDER BY hq_id", "v", visit).Select(Function(r) r(0))))
        Assert.Equal("Y", SiteSession.Scalar("SELECT pcc_status FROM patient_commorbidity WHERE pt_no = 'P1002' AND cbc_code = 'DM'"))

        ' The patient's next visit shows this one's figures as the last dialysis.
        Dim nextVisit As Integer = SiteSession.NewVisit("P1002")
        user.Open("P1002", nextVisit)
        ' The last-dialysis figures come from the plan just saved: the pre-weight shows the 58.5
        ' objective rather than the 57 typed into the visit's own field.
        Assert.Equal("58.5", user.Value("txtPreWght"))
        Assert.Equal("130", user.Value("txtpreBP"))
        Assert.Equal("Nipro Surdial", user.Value("txtMachine"))
        Assert.Equal("N", user.Value("hidPageMode"))
    End Sub

    <Fact>
    Public Sub SavingWithoutPreWeightWarnsAndKeepsNothing()
        Dim visit As Integer = SiteSession.NewVisit("P1002")
        Dim user As New SiteSession("NURSE1")
        user.Open("P1002", visit)
        user.SetValue("txtSubjective", "Not kept")
        ' No objective pre-weight is filled in, so the save is refused before anything is written,
        ' the subjective note included.
        user.PostBack("btnSave")
        Assert.Contains("ShowError('Warning','Please enter preweight ');", user.Html)
        ' Scalar gives Nothing both for no row and for a NULL column, so each check covers a
        ' missing row as well as an empty value.
        Assert.Null(SiteSession.Scalar("SELECT 1 FROM dialysis_plan WHERE dv_slno = @v", "v", visit))
        Assert.Null(SiteSession.Scalar("SELECT dvc_subjective FROM dialysis_visit WHERE dv_slno = @v", "v", visit))
    End Sub

    <Fact>
    Public Sub AFailingSaveKeepsNothing()
        Dim visit As Integer = SiteSession.NewVisit("P1002")
        Dim user As New SiteSession("NURSE1")
        user.Open("P1002", visit)
        ' An item code the database does not know passes the form checks but makes the save fail
        ' partway; the asserts below show that none of the plan, note or comorbidity is kept.
        user.SetValue("hidFooterMedCode", "NO-SUCH-ITEM")
        user.SetValue("txtMedDesc", "Unknown")
        ' The add button is an image button inside the medicine grid, so its generated name is
        ' looked up and posted with .x.
        user.PostBack(user.InputNames("DietListingImagebtnAdd").Single() & ".x")
        user.SetValue("txtobjPrewght", "60")
        user.SetValue("txtSubjective", "Not kept")
        user.Fields("chkcommorbidities$3") = "HTN"
        user.PostBack("btnSave")
        Assert.Contains("ShowError('Error','Unable to save dialysis plan details');", user.Html)
        Assert.Null(SiteSession.Scalar("SELECT 1 FROM dialysis_plan WHERE dv_slno = @v", "v", visit))
        Assert.Null(SiteSession.Scalar("SELECT dvc_subjective FROM dialysis_visit WHERE dv_slno = @v", "v", visit))
        Assert.Null(SiteSession.Scalar("SELECT 1 FROM patient_commorbidity WHERE pt_no = 'P1002' AND cbc_code = 'HTN' AND pcc_status = 'Y'"))

        ' A form that can't be read whole (no user code in the session for the comorbidities) is not saved in part.
        Dim signedOut As New SiteSession(Nothing)
        signedOut.Open("P1002", visit)
        signedOut.SetValue("txtobjPrewght", "60")
        signedOut.PostBack("btnSave")
        Assert.Contains("ShowError('Error','Unable to save dialysis plan details');", signedOut.Html)
        Assert.Null(SiteSession.Scalar("SELECT 1 FROM dialysis_plan WHERE dv_slno = @v", "v", visit))
    End Sub

    <Fact>
    Public Sub TheMedicinesListIsKeptAsShown()
        Dim visit As Integer = SiteSession.NewVisit("P1002")
        Dim user As New SiteSession("NURSE1")
        ' The add button's name is read from the current page on each post, since every reply
        ' rebuilds Html and Fields.
        Dim add As Func(Of String) = Function() user.InputNames("DietListingImagebtnAdd").Single() & ".x"
        user.Open("P1002", visit)
        user.PostBack(add())
        Assert.Contains("ShowError('Warning','Please select medicine.');", user.Html)
        ' The third entry repeats the first medicine code, so only two rows are added and the last
        ' post ends on the duplicate warning.
        For Each medicine In {({"M001", "Heparin 5000 IU", "At start"}), ({"M003", "Iron Sucrose 100 mg", "Slowly"}), ({"M001", "Heparin 5000 IU", "Again"})}
            user.SetValue("hidFooterMedCode", medicine(0))
            user.SetValue("txtMedDesc", medicine(1))
            user.SetValue("txtRemarks", medicine(2))
            user.PostBack(add())
        Next
        Assert.Contains("ShowError('Warning','Medicine details already added');", user.Html)
        user.SetValue("txtobjPrewght", "60")
        user.PostBack("btnSave")
        Dim saved = SiteSession.Rows("SELECT dmn_slno, it_code, dmc_remarks FROM dialysis_medication WHERE dv_slno = @v ORDER BY dmn_slno", "v", visit)
        Assert.Equal({"M001/At start", "M003/Slowly"}, saved.Select(Function(r) r(1) & "/" & r(2)))

        ' Edit the first row through the footer, delete the second, save: the first is updated, the second removed.
        user.PostBack(user.InputNames("DietListingimgEdit")(0) & ".x")
        Assert.Equal("Heparin 5000 IU", user.Value(user.Key("txtMedDesc").Replace("$", "_")))
        user.SetValue("txtRemarks", "Before start")
        ' Adding while a row is being edited updates that row instead of appending, which is why
        ' the saved row keeps its dmn_slno below.
        user.PostBack(add())
        user.PostBack(user.InputNames("DietListingimgDelete")(1) & ".x")
        ' Only rows still in the grid post a hidden medicine code, so this confirms the second row
        ' is gone before saving.
        Assert.Equal({"M001"}, user.Fields.Where(Function(f) f.Key.EndsWith("hdnMedicode")).Select(Function(f) f.Value))
        user.PostBack("btnSave")
        Assert.Equal({saved(0)(0) & "/M001/Before start"}, SiteSession.Rows("SELECT dmn_slno, it_code, dmc_remarks FROM dialysis_medication WHERE dv_slno = @v", "v", visit).Select(Function(r) r(0) & "/" & r(1) & "/" & r(2)))
    End Sub

    <Fact>
    Public Sub ACompletedVisitIsReadOnlyWithoutTheMenuRight()
        Const DisableAll As String = "$('input, select,  textarea').attr('disabled','disabled');"
        Dim withoutRight As New SiteSession("NURSE2")
        ' Visit 3 of P1002 is a completed visit; NURSE2 lacks the menu right that NURSE1 has.
        withoutRight.Open("P1002", 3)
        Assert.Contains(DisableAll, withoutRight.Html)
        Dim withRight As New SiteSession("NURSE1")
        withRight.Open("P1002", 3)
        Assert.DoesNotContain(DisableAll, withRight.Html)
        withRight.Open("P1001", 2)
        Assert.DoesNotContain(DisableAll, withRight.Html)

        ' Posting the form anyway saves nothing for the user without the right.
        withoutRight.SetValue("txtobjPrewght", "70")
        withoutRight.PostBack("btnSave")
        Assert.Contains("ShowError('Error','Unable to save dialysis plan details');", withoutRight.Html)
        Assert.Equal(57D, SiteSession.Scalar("SELECT dpn_obprewgt FROM dialysis_plan WHERE dv_slno = 3"))
    End Sub

    <Fact>
    Public Sub EditValueNLocksTheSerology()
        Dim user As New SiteSession("NURSE1")
        Dim serology = {"cmbHivConfirm", "txtHivDate", "cmbhvc", "txthcvDate", "cmbHbsAg", "txtHbsAgDate", "cmbHbsAb", "txtHbsAbDate"}
        ' The extra text is appended to the query string as it stands; with EditValue=N all eight
        ' serology controls render disabled, and without it none of them do.
        user.Open("P1001", 2, "&EditValue=N")
        Assert.All(serology, Sub(id) Assert.True(user.IsDisabled(id), id))
        user.Open("P1001", 2)
        Assert.All(serology, Sub(id) Assert.False(user.IsDisabled(id), id))
    End Sub
End Class
