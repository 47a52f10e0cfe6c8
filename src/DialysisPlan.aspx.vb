Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Reflection
Imports System.Web.UI.HtmlControls

Partial Public Class Dialysis_DialysisPlan
    Inherits System.Web.UI.Page
#Region "Global Variable"
    ''' <summary>
    ''' Data-access object shared by every loader and by the save path, so one page instance issues
    ''' all its reads and the final SaveUpdateHDPlan call through it.
    ''' </summary>
    Dim _objDialysisBLL As New DialysisBLL
    ''' <summary>
    ''' Plan values collected by FillPlanDTO; btnSave_Click later reads its DvSlno for the status
    ''' check and the reload, so FillPlanDTO must run before those reads in the same request.
    ''' </summary>
    Dim _objDialysisPlanDTO As New HDialysisPlanDTO
    ''' <summary>
    ''' Visit-level values (weights, blood pressures, serology results and dates, machine and
    ''' dialyser) collected by FillPlanDTO and passed to SaveUpdateHDPlan next to the plan DTO.
    ''' </summary>
    Dim _objDialysis As New Dialysis
    Dim _genfn As New GenFunction
    Dim dvStatus As String
    ''' <summary>
    ''' Holds "N" until Page_Load finds the ALLOW_DIALYSIS_ENTRY_EDIT menu row for the session user,
    ''' then "Y". Page_Load runs before any click handler, so btnSave_Click always sees the value
    ''' computed for the current request.
    ''' </summary>
    Dim _IsMenuAuthorize As String = "N"

#End Region

    ''' <summary>
    ''' On the first request the order of calls matters: lists and repeaters are bound first so that
    ''' the loaders that follow can set SelectedValue and tick items that already exist. Then the
    ''' visit and plan are loaded. The menu check and the client scripts run on every request,
    ''' postbacks included.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not IsPostBack Then
            ' Today's date only survives when no visit row is found, because LoadDialProcedures
            ' rewrites this field from DVD_LDDATE, using an empty string when that value is
            ' missing.
            txtLastDate.Value = _genfn.GetDateString(Date.Now.Date, "dd/MM/yyyy")
            Dim dtVitals As New DataTable
            Dim bLL As New DialysisBLL
            ' RangeSetting reads only row 0 of this table; an empty table makes it throw
            ' internally, log the error and return False, and the return value is not checked
            ' here.
            dtVitals = bLL.GetVitalsRange
            RangeSetting(dtVitals)
            ' Binds default content first (an empty medication table and unanswered question
            ' sets), so the repeaters render even when LoadPreviousPlanDetails finds no saved rows
            ' and skips its own rebinding.
            FillRepeater()
            ' Must run before LoadDialProcedures and LoadPreviousPlanDetails, which set
            ' SelectedValue on the blood group, access type and heparin type lists; a value that
            ' is not in a bound list is rejected by the list control.
            fillDropDowns()
            FillCheckboxList()
            ' Also sets hidStatus, which the completed-visit lock below reads on this same
            ' request.
            LoadDialProcedures(Request("VisitNo"))
            LoadPreviousPlanDetails(Request("VisitNo"))
            LoadCommorbidities()
            ' Only the exact value "N" locks the serology selections and their dates; an absent or
            ' any other EditValue leaves them editable.
            If Not IsNothing(Request("EditValue")) Then
                If Request("EditValue") = "N" Then
                    cmbHivConfirm.Disabled = True
                    txtHivDate.Disabled = True
                    cmbhvc.Disabled = True
                    txthcvDate.Disabled = True
                    cmbHbsAg.Disabled = True
                    txtHbsAgDate.Disabled = True
                    cmbHbsAb.Disabled = True
                    txtHbsAbDate.Disabled = True
                End If
            End If
        End If


        ' Runs on every request, so _IsMenuAuthorize is rebuilt from the session user's menu rows
        ' each time rather than carried over from an earlier request.
        Dim _dtUserMenu As New DataTable
        Dim _bLLMenu As New MenuBLL
        ' Session keys HoCode, UserCode and UserName identify the user; the literal arguments are
        ' passed as they stand.
        _dtUserMenu = _bLLMenu.GetUserMenuData(HttpContext.Current.Session("HoCode"), HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("UserName"), "DL", "S", "")
        If _dtUserMenu.Rows.Count > 0 Then
            For iCount = 0 To _dtUserMenu.Rows.Count - 1
                ' Any matching row sets the flag. There is no early exit, but no later row can
                ' reset it to "N".
                If _dtUserMenu.Rows(iCount)("CMENU_UNIQUEID").ToString() = "ALLOW_DIALYSIS_ENTRY_EDIT" Then
                    _IsMenuAuthorize = "Y"
                End If
            Next
        End If
        ' On the first request hidStatus comes from LoadDialProcedures; on a postback it is the
        ' posted hidden value. Status "C" with flag "N" disables every input, select and textarea
        ' in the browser, while "C" with "Y" leaves the form editable.
        If hidStatus.Value = "C" Then
            If _IsMenuAuthorize = "N" Then
                _genfn.RunScript(Me, "$(document).ready(function() {    $('input, select,  textarea').attr('disabled','disabled'); });", False)
            End If

        End If
        ' Both scripts are registered on every request, so the client setup is repeated after each
        ' postback as well.
        _genfn.RunScript(Me, "DrawPicker();", False)
        _genfn.RunScript(Me, "EnableControls();", False)
    End Sub

    ''' <summary>
    ''' Copies the normal minimum and maximum of each vital sign from row 0 into data-min and
    ''' data-max attributes, and a display unit into data-unit, on the matching inputs. Returns True
    ''' when every attribute is set. Returns False after logging if any step throws, for example
    ''' when the table has no rows. The hospital settings call sits outside the Try, so a failure
    ''' there reaches the caller.
    ''' </summary>
    Private Function RangeSetting(ByVal _dt As DataTable) As Boolean
        Dim hospitalSettingDTO As New HospitalSettingsDto
        Dim SettingBLL As New SettingsBLL
        hospitalSettingDTO = SettingBLL.GetHospitalSettings()
        Try
            ' Val keeps only the leading numeric part of the text, so "36.5" gives 36.5 and a
            ' non-numeric string gives 0.
            txtobjTemp.Attributes.Add("data-min", Val(_dt.Rows(0)("TEMP_NORM_MIN")))
            txtobjTemp.Attributes.Add("data-max", Val(_dt.Rows(0)("TEMP_NORM_MAX")))
            ' Only a DefaultUnitOfTemp of "F" gives the Fahrenheit label; any other value,
            ' including empty, falls to Celsius. The label below uses the same test so the two
            ' stay consistent.
            txtobjTemp.Attributes.Add("data-unit", IIf(hospitalSettingDTO.DefaultUnitOfTemp = "F", "<sup>o</sup>F", "<sup>o</sup>C"))

            lblTempUnit.InnerHtml = IIf(hospitalSettingDTO.DefaultUnitOfTemp = "F", "<sup>o</sup>F", "<sup>o</sup>C")
            txtobjPulse.Attributes.Add("data-min", Val(_dt.Rows(0)("PULSE_NORM_MIN")))

            txtobjPulse.Attributes.Add("data-max", Val(_dt.Rows(0)("PULSE_NORM_MAX")))
            txtobjPulse.Attributes.Add("data-unit", "/min")
            txtobjPrewght.Attributes.Add("data-min", Val(_dt.Rows(0)("WEIGHT_MIN")))

            txtobjPrewght.Attributes.Add("data-max", Val(_dt.Rows(0)("WEIGHT_MAX")))
            txtobjPrewght.Attributes.Add("data-unit", "/Kg")
            ' The last-dialysis pre- and post-weight fields reuse the same WEIGHT_MIN and
            ' WEIGHT_MAX range as the objective pre-weight.
            txtPreWght.Attributes.Add("data-min", Val(_dt.Rows(0)("WEIGHT_MIN")))

            txtPreWght.Attributes.Add("data-max", Val(_dt.Rows(0)("WEIGHT_MAX")))
            txtPreWght.Attributes.Add("data-unit", "/Kg")
            txtpostwght.Attributes.Add("data-min", Val(_dt.Rows(0)("WEIGHT_MIN")))

            txtpostwght.Attributes.Add("data-max", Val(_dt.Rows(0)("WEIGHT_MAX")))
            txtpostwght.Attributes.Add("data-unit", "/Kg")

            ' Weight gain has a fixed range of -20 to 100 rather than a value from the table, so a
            ' negative gain falls inside the range.
            txtobjwghtgain.Attributes.Add("data-min", -20)
            txtobjwghtgain.Attributes.Add("data-max", 100)
            txtobjwghtgain.Attributes.Add("data-unit", "/Kg")

            txtobjRespiration.Attributes.Add("data-min", Val(_dt.Rows(0)("RESP_NORM_MIN")))

            txtobjRespiration.Attributes.Add("data-max", Val(_dt.Rows(0)("RESP_NORM_MAX")))
            txtobjRespiration.Attributes.Add("data-unit", "/min")

            txtobjSBP.Attributes.Add("data-min", Val(_dt.Rows(0)("SBP_NORM_MIN")))

            txtobjSBP.Attributes.Add("data-max", Val(_dt.Rows(0)("SBP_NORM_MAX")))
            txtobjSBP.Attributes.Add("data-unit", "mm Hg")

            txtobjDBP.Attributes.Add("data-min", Val(_dt.Rows(0)("DBP_NORM_MIN")))

            txtobjDBP.Attributes.Add("data-max", Val(_dt.Rows(0)("DBP_NORM_MAX")))
            txtobjDBP.Attributes.Add("data-unit", "mm Hg")

            ' Each systolic input, objective or last-dialysis, pre or post, reuses the SBP range,
            ' and each diastolic input reuses the DBP range; there is no separate range for pre-
            ' and post-dialysis values.
            txtpostBP.Attributes.Add("data-min", Val(_dt.Rows(0)("SBP_NORM_MIN")))
            txtpostBP.Attributes.Add("data-max", Val(_dt.Rows(0)("SBP_NORM_MAX")))
            txtpostBP.Attributes.Add("data-unit", "mm Hg")

            txtDBP.Attributes.Add("data-min", Val(_dt.Rows(0)("DBP_NORM_MIN")))
            txtDBP.Attributes.Add("data-max", Val(_dt.Rows(0)("DBP_NORM_MAX")))
            txtDBP.Attributes.Add("data-unit", "mm Hg")

            txtpreBP.Attributes.Add("data-min", Val(_dt.Rows(0)("SBP_NORM_MIN")))

            txtpreBP.Attributes.Add("data-max", Val(_dt.Rows(0)("SBP_NORM_MAX")))
            txtpreBP.Attributes.Add("data-unit", "mm Hg")

            txtpreDBP.Attributes.Add("data-min", Val(_dt.Rows(0)("DBP_NORM_MIN")))

            txtpreDBP.Attributes.Add("data-max", Val(_dt.Rows(0)("DBP_NORM_MAX")))
            txtpreDBP.Attributes.Add("data-unit", "mm Hg")

            Return True
        Catch ex As Exception
            ' The log entry records the method name, the exception message and the raw request
            ' URL.
            Dim objGenFn As New GenFunction
            objGenFn.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

#Region "Methods"
    ''' <summary>
    ''' Binds the default content. The medication repeater gets an empty table with the six columns
    ''' that rptrProcedures_ItemCommand also builds and reads. The objective and access repeaters
    ''' get their question sets with every answer marked "False". The vaccination history is bound
    ''' for the patient in the Pt_No query string.
    ''' </summary>
    Public Sub FillRepeater()
        Dim _dtProcedures As New DataTable
        _dtProcedures.Columns.Add("slno")
        _dtProcedures.Columns.Add("IT_CODE")
        _dtProcedures.Columns.Add("ITC_DESC")
        _dtProcedures.Columns.Add("DMC_REMARKS")
        _dtProcedures.Columns.Add("DMN_SLNO")
        _dtProcedures.Columns.Add("ItemCancel")
        rptrProcedures.DataSource = _dtProcedures
        rptrProcedures.DataBind()

        Dim dtObjectives As New DataTable
        ' The "O001" and "A001" keys choose the two question sets; the same keys are used when
        ' LoadPreviousPlanDetails reads saved answers.
        dtObjectives = _objDialysisBLL.GetHemoDialysisQuestions("O001")
        dtObjectives.Columns.Add(New Data.DataColumn("statusvalue"))
        ' An expression column is computed rather than stored, so every row reports the string
        ' 'False' and it cannot be set row by row.
        dtObjectives.Columns("statusvalue").Expression = "'False'"
        rptrdialobjectives.DataSource = dtObjectives
        rptrdialobjectives.DataBind()

        Dim dtAccess As New DataTable
        dtAccess = _objDialysisBLL.GetHemoDialysisQuestions("A001")
        dtAccess.Columns.Add(New Data.DataColumn("statusvalue"))
        dtAccess.Columns("statusvalue").Expression = "'False'"
        rptraccessstatus.DataSource = dtAccess
        rptraccessstatus.DataBind()

        Dim dtHisVacc As New DataTable
        Dim ImmBLL As New ImmunizationBLL
        ' Only the patient number varies; the remaining arguments are passed as literals.
        dtHisVacc = ImmBLL.LoadImmunization(Request("Pt_No"), "", False, True, "", "")
        rptHisVacc.DataSource = dtHisVacc
        rptHisVacc.DataBind()
    End Sub

    ''' <summary>
    ''' Fills the visit header, serology and last-dialysis fields from the first visit row. It then
    ''' lets the patient's previous dialysis details (if any row exists) overwrite the last-dialysis
    ''' fields, and finally fills the current-visit machine fields. It is called with the VisitNo
    ''' query string on the first load and with the saved DvSlno after a save. With no rows it
    ''' changes nothing.
    ''' </summary>
    Public Sub LoadDialProcedures(ByVal DialVisitNo As String)
        Dim dtPrevious As New DataTable
        Dim GenFn As New GenFunction
        Dim dt As DataTable = _objDialysisBLL.GetDialysisVisits(DialVisitNo, "")
        If Not dt Is Nothing Then
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                ' IIf returns the column value, or an empty string when the column is DBNull.
                txtSlNo.Value = IIf(Not IsDBNull(dr("DV_SLNO")), dr("DV_SLNO"), "")
                ' This status is what Page_Load tests for "C" to lock the form.
                hidStatus.Value = IIf(Not IsDBNull(dr("Dvc_Status")), dr("Dvc_Status"), "")
                txtstart_date.Value = IIf(Not IsDBNull(dr("DPD_STARTDATE")), GenFn.GetDateString(CDate(dr("DPD_STARTDATE")), "dd/MM/yyyy"), "")
                txtpatName.Value = IIf(Not IsDBNull(dr("PTC_PTNAME")), dr("PTC_PTNAME"), "")
                txtHospitalNo.Value = IIf(Not IsDBNull(dr("PT_NO")), dr("PT_NO"), "")
                txtdryweight.Value = IIf(Not IsDBNull(dr("DPN_DRYWEIGHT")), dr("DPN_DRYWEIGHT"), "")
                ' Maps the patient status to a list index: "A" gives 0, "C" gives 2, and anything
                ' else, including DBNull or "X", gives 1.
                If Not IsDBNull(dr("DVC_PATIENTSTATUS")) AndAlso dr("DVC_PATIENTSTATUS") = "A" Then
                    rbtnlPatStatus.SelectedValue = 0
                ElseIf Not IsDBNull(dr("DVC_PATIENTSTATUS")) AndAlso dr("DVC_PATIENTSTATUS") = "C" Then
                    rbtnlPatStatus.SelectedValue = 2
                Else
                    rbtnlPatStatus.SelectedValue = 1
                End If

                ' The four serology selections are copied straight from the row; FillPlanDTO reads
                ' them back into HIV, HepatitisC, HepatitisB and HBsAb.
                cmbHivConfirm.Value = dr("DPC_HIV")
                cmbhvc.Value = dr("DPC_HCV")
                cmbHbsAg.Value = dr("DPC_HBV")
                cmbHbsAb.Value = dr("DPC_HBSAB")

                If IsDBNull(dr("DPC_ANTIHBSABRESULT")) Then
                    txtAntiHBsAb.Value = ""
                Else
                    txtAntiHBsAb.Value = dr("DPC_ANTIHBSABRESULT")
                End If

                ' Each serology date follows the same rule: DBNull or a value that is blank after
                ' trimming clears the field, otherwise the value goes through CDate and is written
                ' as dd/MM/yyyy. FillPlanDTO parses it back with the same format.
                If Not IsDBNull(dr("DPD_HBV_DATE")) Then
                    If dr("DPD_HBV_DATE").ToString().Trim().Length > 0 Then

                        txtHbsAgDate.Value = GenFn.GetDateString(CDate(dr("DPD_HBV_DATE")), "dd/MM/yyyy")
                    Else
                        txtHbsAgDate.Value = ""
                    End If
                Else
                    txtHbsAgDate.Value = ""
                End If
                If Not IsDBNull(dr("DPD_HCV_DATE")) Then
                    If dr("DPD_HCV_DATE").ToString().Trim().Length > 0 Then
                        txthcvDate.Value = GenFn.GetDateString(CDate(dr("DPD_HCV_DATE")), "dd/MM/yyyy")
                    Else
                        txthcvDate.Value = ""
                    End If
                Else
                    txthcvDate.Value = ""
                End If
                If Not IsDBNull(dr("DPD_HIV_DATE")) Then
                    If dr("DPD_HIV_DATE").ToString().Trim().Length > 0 Then
                        txtHivDate.Value = GenFn.GetDateString(CDate(dr("DPD_HIV_DATE")), "dd/MM/yyyy")
                    Else
                        txtHivDate.Value = ""
                    End If
                Else
                    txtHivDate.Value = ""
                End If
                If Not IsDBNull(dr("DPD_HBSAB_DATE")) Then
                    If dr("DPD_HBSAB_DATE").ToString().Trim().Length > 0 Then
                        txtHbsAbDate.Value = GenFn.GetDateString(CDate(dr("DPD_HBSAB_DATE")), "dd/MM/yyyy")
                    Else
                        txtHbsAbDate.Value = ""
                    End If
                Else
                    txtHbsAbDate.Value = ""
                End If


                ' Last-dialysis numbers are copied only when greater than zero. A zero or DBNull
                ' leaves whatever the control already holds: empty on the first load, or the
                ' posted value when this runs again after a save.
                If Not IsDBNull(dr("DVN_LDPREWGT")) Then
                    If dr("DVN_LDPREWGT") > 0 Then
                        txtPreWght.Value = dr("DVN_LDPREWGT")
                    End If
                End If
                If Not IsDBNull(dr("DVN_LDPOSTWGT")) Then
                    If dr("DVN_LDPOSTWGT") > 0 Then
                        txtpostwght.Value = dr("DVN_LDPOSTWGT")
                    End If
                End If
                ' The DVN_LDSBP and DVN_LDDBP pair fill the post-dialysis BP fields, and the
                ' DVN_PRELD pair fills the pre-dialysis ones. FillPlanDTO sends them back as
                ' StartBP, EndBP, StartPreBP and EndPreBP.
                If Not IsDBNull(dr("DVN_LDSBP")) Then
                    If dr("DVN_LDSBP") > 0 Then
                        txtpostBP.Value = dr("DVN_LDSBP")

                    End If
                End If
                If Not IsDBNull(dr("DVN_LDDBP")) Then
                    If dr("DVN_LDDBP") > 0 Then
                        txtDBP.Value = dr("DVN_LDDBP")

                    End If
                End If
                If Not IsDBNull(dr("DVN_PRELDSBP")) Then
                    If dr("DVN_PRELDSBP") > 0 Then
                        txtpreBP.Value = dr("DVN_PRELDSBP")
                    End If
                End If
                If Not IsDBNull(dr("DVN_PRELDDBP")) Then
                    If dr("DVN_PRELDDBP") > 0 Then
                        txtpreDBP.Value = dr("DVN_PRELDDBP")

                    End If
                End If
                ' The text fields are copied whenever they are not DBNull, with no
                ' greater-than-zero test, and they may be replaced again from the
                ' previous-dialysis row below.
                If Not IsDBNull(dr("DVC_LDMACHINE")) Then
                    txtMachine.Value = dr("DVC_LDMACHINE")
                End If
                If Not IsDBNull(dr("Dvc_Lddialyzerbrand")) Then
                    txtBrand.Value = dr("Dvc_Lddialyzerbrand")
                End If
                If Not IsDBNull(dr("DVC_LDDIALYSERTYPE")) Then
                    txtdialyser.Value = dr("DVC_LDDIALYSERTYPE")
                End If
                If Not IsDBNull(dr("DVN_LDREUSENO")) Then
                    If dr("DVN_LDREUSENO") > 0 Then
                        txtReuseNo.Value = dr("DVN_LDREUSENO")

                    End If
                End If
                ' Overrides the today default from Page_Load; a missing or blank date leaves the
                ' field empty.
                If Not IsDBNull(dr("DVD_LDDATE")) Then
                    If dr("DVD_LDDATE").ToString().Trim().Length > 0 Then
                        txtLastDate.Value = GenFn.GetDateString(CDate(dr("DVD_LDDATE")), "dd/MM/yyyy")
                    Else
                        txtLastDate.Value = ""
                    End If
                Else
                    txtLastDate.Value = ""
                End If
                ' An empty string is only accepted because fillDropDowns inserted a blank item at
                ' the top of the blood group list before this runs.
                ddlBloodGroup.SelectedValue = IIf(Not IsDBNull(dr("DVC_BG_CODE")), dr("DVC_BG_CODE"), "")
                ' Looks up the patient's earlier dialysis by patient number and the current visit
                ' serial, which was just written to txtSlNo.
                dtPrevious = _objDialysisBLL.GetPreviousDialDetails(dr("PT_NO"), txtSlNo.Value)

                ' When a previous row exists, its values replace those just taken from the visit
                ' row. Unlike the guarded copies above, these IIf assignments write an empty
                ' string for DBNull, so a missing previous value clears the field.
                If dtPrevious.Rows.Count > 0 Then
                    txtMachine.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("EQ_NAME")), dtPrevious.Rows(0)("EQ_NAME"), "")

                    txtBrand.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("Dbc_Desc")), dtPrevious.Rows(0)("Dbc_Desc"), "")
                    txtdialyser.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("DTC_DESC")), dtPrevious.Rows(0)("DTC_DESC"), "")

                    If Not IsDBNull(dtPrevious.Rows(0)("DVN_PDREUSENO")) Then
                        If dtPrevious.Rows(0)("DVN_PDREUSENO") > 0 Then
                            txtReuseNo.Value = dtPrevious.Rows(0)("DVN_PDREUSENO")
                        End If
                    End If
                    ' The previous row's DPN_OBPREWGT becomes the last pre-weight and HPN_LDPREWGT
                    ' the last post-weight; the DPN_OB pressures fill the pre-dialysis pair and
                    ' the HPN_LD pressures fill the post-dialysis pair.
                    txtPreWght.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("DPN_OBPREWGT")), dtPrevious.Rows(0)("DPN_OBPREWGT"), "")
                    txtpostwght.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("HPN_LDPREWGT")), dtPrevious.Rows(0)("HPN_LDPREWGT"), "")
                    txtpreBP.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("DPN_OBSBP")), dtPrevious.Rows(0)("DPN_OBSBP"), "")
                    txtpreDBP.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("DPN_OBDBP")), dtPrevious.Rows(0)("DPN_OBDBP"), "")

                    txtpostBP.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("HPN_LDSBP")), dtPrevious.Rows(0)("HPN_LDSBP"), "")
                    txtDBP.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("HPN_LDDBP")), dtPrevious.Rows(0)("HPN_LDDBP"), "")

                    ' Same date rule as the serology dates, applied to the previous row's
                    ' last-dialysis date.
                    If Not IsDBNull(dtPrevious.Rows(0)("DVD_LDDATE")) Then
                        If dtPrevious.Rows(0)("DVD_LDDATE").ToString().Trim().Length > 0 Then
                            txtLastDate.Value = GenFn.GetDateString(CDate(dtPrevious.Rows(0)("DVD_LDDATE")), "dd/MM/yyyy")
                        Else
                            txtLastDate.Value = ""
                        End If
                    Else
                        txtLastDate.Value = ""
                    End If


                    ddlBloodGroup.SelectedValue = IIf(Not IsDBNull(dtPrevious.Rows(0)("DVC_BG_CODE")), dtPrevious.Rows(0)("DVC_BG_CODE"), "")

                    txtBloodtubings.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("Dun_Bloodtubings")), dtPrevious.Rows(0)("Dun_Bloodtubings"), "")

                    txtFBV.Value = IIf(Not IsDBNull(dtPrevious.Rows(0)("Dun_Fbv")), dtPrevious.Rows(0)("Dun_Fbv"), "")

                End If

                ' Current-visit values start here; a reuse number of zero or DBNull leaves the
                ' field untouched.
                If Not IsDBNull(dr("DVN_PDREUSENO")) Then
                    If dr("DVN_PDREUSENO") > 0 Then
                        txtCurReuseNo.Value = dr("DVN_PDREUSENO")
                    End If
                End If

                ' Each current-visit item has a description in a text box and a code in a hidden
                ' field. FillPlanDTO sends the code only when the description text is non-empty.
                txtCurMachineUsed.Value = IIf(Not IsDBNull(dr("EQ_NAME")), dr("EQ_NAME"), "")
                If Not IsDBNull(dr("DVC_PDMACHINE")) Then
                    hidCurMachineUsedCode.Value = dr("DVC_PDMACHINE")
                End If
                txtCurBrand.Value = IIf(Not IsDBNull(dr("Dbc_Desc")), dr("Dbc_Desc"), "")
                If Not IsDBNull(dr("Dvc_Pddialyzerbrand")) Then
                    hidCurBrandCode.Value = dr("Dvc_Pddialyzerbrand")
                End If
                txtCurDialiserType.Value = IIf(Not IsDBNull(dr("DTC_DESC")), dr("DTC_DESC"), "")
                If Not IsDBNull(dr("DVC_PDDIALYSERTYPE")) Then
                    hidCurDialiserTypeCode.Value = dr("DVC_PDDIALYSERTYPE")
                End If

                ' Tubings and FBV from the visit row win over the previous-row values set above,
                ' but only when they are greater than zero.
                If Not IsDBNull(dr("DVN_LDBLOODTUBINGS")) Then
                    If dr("DVN_LDBLOODTUBINGS") > 0 Then
                        txtBloodtubings.Value = dr("DVN_LDBLOODTUBINGS")
                    End If
                End If
                If Not IsDBNull(dr("DVN_LDFBV")) Then
                    If dr("DVN_LDFBV") > 0 Then
                        txtFBV.Value = dr("DVN_LDFBV")
                    End If
                End If
                txtSubjective.Value = IIf(Not IsDBNull(dr("DVC_SUBJECTIVE")), dr("DVC_SUBJECTIVE"), "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets hidPageMode to "E" when a saved plan row exists and fills the plan controls from it,
    ''' otherwise to "N". SaveUpdateHDPlan receives this mode on save. The medication, objective and
    ''' access repeaters are rebound only when saved rows exist, so the defaults from FillRepeater
    ''' otherwise remain.
    ''' </summary>
    Public Sub LoadPreviousPlanDetails(ByVal DialVisitNo As String)
        Dim _dtHDialysisPlan As DataTable = _objDialysisBLL.GetDialysisPlan(DialVisitNo)
        If Not _dtHDialysisPlan Is Nothing AndAlso _dtHDialysisPlan.Rows.Count > 0 Then
            hidPageMode.Value = "E"
            FillPlanControls(_dtHDialysisPlan.Rows(0))
        Else
            hidPageMode.Value = "N"
        End If

        Dim _dtDialMedication As DataTable = _objDialysisBLL.getDialMedication(DialVisitNo)
        ' The loaded rows get an slno column and an empty ItemCancel. Because ItemCancel is empty
        ' rather than "C", rptrProcedures_ItemDataBound keeps every loaded medication visible.
        _dtDialMedication.Columns.Add(New DataColumn("slno"))
        _dtDialMedication.Columns.Add(New DataColumn("ItemCancel"))
        If _dtDialMedication IsNot Nothing Then
            If _dtDialMedication.Rows.Count > 0 Then
                ' Rows are numbered from 1 in table order, so three medications get 1, 2 and 3.
                ' This matches the numbering rptrProcedures_ItemCommand uses when it rebuilds the
                ' table from the rendered items.
                Dim slCount As Integer = 1
                For Each _dr As DataRow In _dtDialMedication.Rows
                    _dr("slno") = slCount
                    slCount = slCount + 1
                Next
                rptrProcedures.DataSource = _dtDialMedication
                rptrProcedures.DataBind()
            End If
        End If

        ' Saved answers replace the default question rows only when at least one answer row exists
        ' for the visit.
        Dim dtObjectives As DataTable = _objDialysisBLL.GetHDialysisPlanListDT(DialVisitNo, "O001")
        If Not dtObjectives Is Nothing Then
            If dtObjectives.Rows.Count > 0 Then
                rptrdialobjectives.DataSource = dtObjectives
                rptrdialobjectives.DataBind()
            End If
        End If

        Dim dtAccess As DataTable = _objDialysisBLL.GetHDialysisPlanListDT(DialVisitNo, "A001")
        If Not dtAccess Is Nothing Then
            If dtAccess.Rows.Count > 0 Then
                rptraccessstatus.DataSource = dtAccess
                rptraccessstatus.DataBind()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Copies one saved plan row into the plan controls. Most numeric fields are shown only when
    ''' greater than zero. Weight gain is shown whenever it is non-zero, so a negative gain appears,
    ''' while UF goal and conductivity are shown whenever they are not DBNull, zero included. It
    ''' also resolves the staff codes to names and re-runs the heparin script.
    ''' </summary>
    Sub FillPlanControls(ByVal dbrow As DataRow)

        If Not IsDBNull(dbrow("DPN_OBWGTGAIN")) Then
            If dbrow("DPN_OBWGTGAIN") <> 0 Then
                txtobjwghtgain.Value = dbrow("DPN_OBWGTGAIN")
            End If
        End If

        If Not IsDBNull(dbrow("DPN_OBPREWGT")) Then
            If dbrow("DPN_OBPREWGT") > 0 Then
                txtobjPrewght.Value = dbrow("DPN_OBPREWGT")
            End If
        End If
        ' Systolic and diastolic are shown as a pair: both must be non-null and diastolic must be
        ' above zero, otherwise neither appears.
        If Not IsDBNull(dbrow("DPN_OBSBP")) AndAlso Not IsDBNull(dbrow("DPN_OBDBP")) Then
            If dbrow("DPN_OBDBP") > 0 Then
                txtobjSBP.Value = dbrow("DPN_OBSBP")
                txtobjDBP.Value = dbrow("DPN_OBDBP")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_OBDPPULSE")) Then
            If dbrow("DPN_OBDPPULSE") > 0 Then
                txtobjPulse.Value = dbrow("DPN_OBDPPULSE")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_OBTEMP")) Then
            If dbrow("DPN_OBTEMP") > 0 Then
                txtobjTemp.Value = dbrow("DPN_OBTEMP")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_OBRESP")) Then
            If dbrow("DPN_OBRESP") > 0 Then
                txtobjRespiration.Value = dbrow("DPN_OBRESP")
            End If
        End If

        If Not IsDBNull(dbrow("DPC_ACC_TYPE")) Then
            ' The saved access type must match an item bound by fillDropDowns; the blank item
            ' covers an empty code.
            ddlAccType.SelectedValue = dbrow("DPC_ACC_TYPE")
        End If
        If Not IsDBNull(dbrow("DPC_ACC_SITE")) Then
            txtAccSite.Value = dbrow("DPC_ACC_SITE")
        End If
        If Not IsDBNull(dbrow("DPN_NEEDLESICE_A")) Then
            If dbrow("DPN_NEEDLESICE_A") > 0 Then
                txtNeedSizeA.Value = dbrow("DPN_NEEDLESICE_A")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_NEEDLESICE_V")) Then
            If dbrow("DPN_NEEDLESICE_V") > 0 Then
                txtNeedSizeV.Value = dbrow("DPN_NEEDLESICE_V")
            End If
        End If
        ' Only "A" selects A; any other value, including DBNull, selects B, so B is also the
        ' choice when nothing was saved.
        If Not IsDBNull(dbrow("DPC_BATHCOND")) AndAlso dbrow("DPC_BATHCOND") = "A" Then
            rbtnlbathCond.SelectedValue = "A"
        Else
            rbtnlbathCond.SelectedValue = "B"
        End If
        If Not IsDBNull(dbrow("DPN_BLOODFLOWRATE")) Then
            If dbrow("DPN_BLOODFLOWRATE") > 0 Then
                txtBolldflowrate.Value = dbrow("DPN_BLOODFLOWRATE")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_DIALYSATEFLOWRATE")) Then
            If dbrow("DPN_DIALYSATEFLOWRATE") > 0 Then
                txtdialflowrate.Value = dbrow("DPN_DIALYSATEFLOWRATE")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_DURATION")) Then
            If dbrow("DPN_DURATION") > 0 Then
                txtDuration.Value = dbrow("DPN_DURATION")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_BOLUS")) Then
            If dbrow("DPN_BOLUS") > 0 Then
                txtBolus.Value = dbrow("DPN_BOLUS")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_LMWH")) Then
            If dbrow("DPN_LMWH") > 0 Then
                txtLMWH.Value = dbrow("DPN_LMWH")
            End If
        End If

        If Not IsDBNull(dbrow("DPN_UFGOAL")) Then
            txtUFGoal.Value = dbrow("DPN_UFGOAL")
        End If

        If Not IsDBNull(dbrow("DPN_UFPROFILE")) Then
            If dbrow("DPN_UFPROFILE") > 0 Then
                txtUFProfile.Value = dbrow("DPN_UFPROFILE")
            End If
        End If
        If Not IsDBNull(dbrow("DPN_INFUSION")) Then
            If dbrow("DPN_INFUSION") > 0 Then

                txtInfusion.Value = dbrow("DPN_INFUSION")
            End If
        End If


        ' "Y" ticks heparin-free and loads the reason when present; any other value clears the box
        ' and leaves the reason text as it was.
        If Not IsDBNull(dbrow("DPN_HEPARINFREE")) AndAlso dbrow("DPN_HEPARINFREE") = "Y" Then
            chkheparinfree.Checked = True
            If Not IsDBNull(dbrow("DPC_HEPARINFREEREASON")) Then
                txtHeparinFreeReason.Text = dbrow("DPC_HEPARINFREEREASON")
            End If
        Else
            chkheparinfree.Checked = False
        End If

        If Not IsDBNull(dbrow("DPC_OUTSIDEVACCINATION")) Then
            txtoutsidevaccination.Value = dbrow("DPC_OUTSIDEVACCINATION").ToString
        Else
            txtoutsidevaccination.Value = ""
        End If

        ' The outside test count stays editable only when the disease status check for this
        ' patient and "DL" returns False; the saved count is loaded either way.
        Dim bOutsideDiseaseStatus As Boolean = New PatientBLL().CheckDiseasesStatus(Request("Pt_No"), "DL")
        If bOutsideDiseaseStatus = False Then
            txtoutsidetest.Disabled = False
        Else
            txtoutsidetest.Disabled = True
        End If
        If Not IsDBNull(dbrow("DPN_OUTSIDEHDCOUNT")) Then
            txtoutsidetest.Value = dbrow("DPN_OUTSIDEHDCOUNT").ToString()
        Else
            txtoutsidetest.Value = ""
        End If

        If Not IsDBNull(dbrow("HTC_CODE")) Then
            ddlHeparinTypes.SelectedValue = dbrow("HTC_CODE").ToString()
        End If


        If Not IsDBNull(dbrow("DPN_CONDUCTIVITY")) Then
            txtconductivity.Value = dbrow("DPN_CONDUCTIVITY")
        End If
        If Not IsDBNull(dbrow("DPC_DIALYSATEKPLUS")) Then
            txtdialysatek.Value = dbrow("DPC_DIALYSATEKPLUS").ToString().Trim()
        End If
        If Not IsDBNull(dbrow("DPC_EDEMA")) Then
            txtedema.Value = dbrow("DPC_EDEMA").ToString().Trim()
        End If

        ' The staff table is read once and reused for the three lookups. Each saved code goes into
        ' its hidden field first, and then the first row whose ST_CODE equals it supplies the
        ' STC_DESC shown to the user. When there is no match the name is left unchanged but the
        ' hidden code is kept, so FillPlanDTO still sends it.
        Dim dr As DataTable = New DialysisBLL().GetDialysisStaff("", "")
        If Not IsDBNull(dbrow("HDC_PRIMINGDONEBY")) Then
            hidprimdonby.Value = dbrow("HDC_PRIMINGDONEBY").ToString
            If Not IsNothing(dr) Then
                Dim filteredArray As DataRow() = dr.Select("[ST_CODE]='" & dbrow("HDC_PRIMINGDONEBY") & "'")
                If Not IsNothing(filteredArray) AndAlso filteredArray.Count > 0 Then
                    txtprimdonby.Value = filteredArray(0)("STC_DESC").ToString()
                End If
            End If
        End If
        If Not IsDBNull(dbrow("HDC_CATHETERPREPAREDBY")) Then
            hidcathprepby.Value = dbrow("HDC_CATHETERPREPAREDBY").ToString
            If Not IsNothing(dr) Then
                Dim filteredArray As DataRow() = dr.Select("[ST_CODE]='" & dbrow("HDC_CATHETERPREPAREDBY") & "'")
                If Not IsNothing(filteredArray) AndAlso filteredArray.Count > 0 Then
                    txtcatprepby.Value = filteredArray(0)("STC_DESC").ToString()
                End If
            End If
        End If

        If Not IsDBNull(dbrow("HDC_AVCANNULATEDBY")) Then
            hidavcanby.Value = dbrow("HDC_AVCANNULATEDBY").ToString
            If Not IsNothing(dr) Then
                Dim filteredArray As DataRow() = dr.Select("[ST_CODE]='" & dbrow("HDC_AVCANNULATEDBY") & "'")
                If Not IsNothing(filteredArray) AndAlso filteredArray.Count > 0 Then
                    txtavcanby.Value = filteredArray(0)("STC_DESC").ToString()
                End If
            End If
        End If

        ' Re-registered after the heparin-free box is set, so the client script runs against the
        ' loaded state.
        _genfn.RunScript(Me, "chkheparin();", True)
    End Sub

    ''' <summary>
    ''' Ticks each commorbidity item whose value equals a CBC_CODE in the patient's rows. Items with
    ''' no matching row keep their state from binding, and a code that appears twice just ticks the
    ''' same item again. It depends on FillCheckboxList having bound the items first.
    ''' </summary>
    Public Sub LoadCommorbidities()
        Dim dtcommorbidities As New DataTable
        Dim commbll As New DialysisBLL
        dtcommorbidities = commbll.GetPatientCommorbidities(Request("Pt_No"))
        For Each _drComm As DataRow In dtcommorbidities.Rows
            For Each item As ListItem In chkcommorbidities.Items
                If _drComm("CBC_CODE") = item.Value Then
                    item.Selected = True
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Binds the three plan lists. Blood group and access type each get a blank first row, so an
    ''' empty code is a valid SelectedValue and FillPlanDTO can tell that nothing was chosen.
    ''' Heparin types get no blank row, so the first type is selected until a saved plan sets
    ''' another.
    ''' </summary>
    Public Sub fillDropDowns()
        Dim _dtBloodGroups = _objDialysisBLL.GetAllBloodGroups()

        Dim dr1 As DataRow
        dr1 = _dtBloodGroups.NewRow()
        dr1("BG_CODE") = ""
        dr1("BLOODGROUP") = ""
        ' After InsertAt the row count is at least 1, so the Count test below passes whenever the
        ' table exists.
        _dtBloodGroups.Rows.InsertAt(dr1, 0)

        If Not _dtBloodGroups Is Nothing Then
            If _dtBloodGroups.Rows.Count > 0 Then
                ddlBloodGroup.DataSource = _dtBloodGroups
                ddlBloodGroup.DataValueField = _dtBloodGroups.Columns("BG_CODE").ToString()
                ddlBloodGroup.DataTextField = _dtBloodGroups.Columns("BLOODGROUP").ToString()
                ddlBloodGroup.DataBind()
            End If
        End If

        'access type
        Dim _dtAccType As DataTable = _objDialysisBLL.GetAllAccessTypes("")
        Dim dr2 As DataRow
        dr2 = _dtAccType.NewRow()
        dr2("AS_CODE") = ""
        dr2("ASC_DESC") = ""
        dr2("ASC_ALIAS") = ""
        _dtAccType.Rows.InsertAt(dr2, 0)
        If Not _dtAccType Is Nothing Then
            If _dtAccType.Rows.Count > 0 Then
                ddlAccType.DataSource = _dtAccType
                ddlAccType.DataValueField = _dtAccType.Columns("AS_CODE").ToString()
                ddlAccType.DataTextField = _dtAccType.Columns("ASC_DESC").ToString()
                ddlAccType.DataBind()
            End If
        End If

        ' Binding is skipped when the call returns Nothing, which leaves the list empty.
        Dim dtHeparinTypes As DataTable = _objDialysisBLL.GetHeparinTypes()
        If Not IsNothing(dtHeparinTypes) Then
            ddlHeparinTypes.DataSource = dtHeparinTypes
            ddlHeparinTypes.DataValueField = "HTC_CODE"
            ddlHeparinTypes.DataTextField = "HTC_DECRIPTION"
            ddlHeparinTypes.DataBind()

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Copies the posted control values into the plan DTO and the visit object for
    ''' SaveUpdateHDPlan. Numeric fields that are blank after trimming become "0", edema becomes
    ''' "NIL" and UF goal becomes an empty string. Non-blank values are passed without trimming,
    ''' except conductivity, dialysate K+ and edema. So " 65" stays " 65" while "  " becomes "0".
    ''' Any exception is logged and gives False.
    ''' </summary>
    Public Function FillPlanDTO() As Boolean
        Try
            Dim intCommCheck As Integer = 0
            _objDialysisPlanDTO.DvSlno = txtSlNo.Value.Trim
            _objDialysisPlanDTO.PreWeight = If(txtobjPrewght.Value.Trim.Length <= 0, "0", txtobjPrewght.Value)
            _objDialysisPlanDTO.WeightGain = If(txtobjwghtgain.Value.Trim.Length <= 0, "0", txtobjwghtgain.Value)
            _objDialysisPlanDTO.SBP = If(txtobjSBP.Value.Trim.Length <= 0, "0", txtobjSBP.Value)
            _objDialysisPlanDTO.DBP = If(txtobjDBP.Value.Trim.Length <= 0, "0", txtobjDBP.Value)
            _objDialysisPlanDTO.Pulse = If(txtobjPulse.Value.Trim.Length <= 0, "0", txtobjPulse.Value)
            _objDialysisPlanDTO.Temp = If(txtobjTemp.Value.Trim.Length <= 0, "0", txtobjTemp.Value)
            _objDialysisPlanDTO.Respiration = If(txtobjRespiration.Value.Trim.Length <= 0, "0", txtobjRespiration.Value)

            _objDialysisPlanDTO.AccType = ddlAccType.SelectedValue
            _objDialysisPlanDTO.AccSite = txtAccSite.Value.Trim
            _objDialysisPlanDTO.AccNedleSizeA = If(txtNeedSizeA.Value.Trim.Length <= 0, "0", txtNeedSizeA.Value)
            _objDialysisPlanDTO.AccNedleSizeB = If(txtNeedSizeV.Value.Trim.Length <= 0, "0", txtNeedSizeV.Value)


            _objDialysisPlanDTO.BathCond = rbtnlbathCond.SelectedValue

            ' Duration and the two weights below test the length without trimming, so a value that
            ' is only spaces is passed on as it stands instead of being replaced by "0".
            _objDialysisPlanDTO.Duration = If(txtDuration.Value.Length <= 0, "0", txtDuration.Value)
            _objDialysisPlanDTO.BloodFlowRate = If(txtBolldflowrate.Value.Trim.Length <= 0, "0", txtBolldflowrate.Value)
            _objDialysisPlanDTO.DialysateFlowRate = If(txtdialflowrate.Value.Trim.Length <= 0, "0", txtdialflowrate.Value)
            _objDialysisPlanDTO.Bolus = If(txtBolus.Value.Trim.Length <= 0, "0", txtBolus.Value)
            _objDialysisPlanDTO.Infusion = If(txtInfusion.Value.Trim.Length <= 0, "0", txtInfusion.Value)
            _objDialysisPlanDTO.LMWH = If(txtLMWH.Value.Trim.Length <= 0, "0", txtLMWH.Value)
            _objDialysisPlanDTO.UFGoal = If(txtUFGoal.Value.Trim.Length <= 0, "", txtUFGoal.Value)
            _objDialysisPlanDTO.UFProfile = If(txtUFProfile.Value.Trim.Length <= 0, "0", txtUFProfile.Value)
            ' The reason is sent only while heparin-free is ticked; unticking clears it in the DTO
            ' even if the text box still holds text.
            _objDialysisPlanDTO.HeparinFree = If(chkheparinfree.Checked = False, "N", "Y")
            If chkheparinfree.Checked = True Then
                _objDialysisPlanDTO.HeparinFreeReason = txtHeparinFreeReason.Text
            Else
                _objDialysisPlanDTO.HeparinFreeReason = ""
            End If
            _objDialysisPlanDTO.HeparinType = ddlHeparinTypes.SelectedValue

            _objDialysisPlanDTO.Conductivity = If(txtconductivity.Value.Trim.Length <= 0, "0", txtconductivity.Value.Trim)
            _objDialysisPlanDTO.DialKplus = If(txtdialysatek.Value.Trim.Length <= 0, "0", txtdialysatek.Value.Trim)
            _objDialysisPlanDTO.Edema = If(txtedema.Value.Trim.Length <= 0, "NIL", txtedema.Value.Trim)
            _objDialysisPlanDTO.OutsideTestCount = If(txtoutsidetest.Value.Trim.Length <= 0, "0", txtoutsidetest.Value)
            _objDialysisPlanDTO.OutsideTestRemark = If(txtoutsidevaccination.Value.Trim.Length <= 0, "", txtoutsidevaccination.Value)

            ' Staff codes come from the hidden fields filled by FillPlanControls or by the client,
            ' never from the visible names.
            If hidavcanby.Value <> "" Then
                _objDialysisPlanDTO.AvcanulatedBy = hidavcanby.Value
            Else
                _objDialysisPlanDTO.AvcanulatedBy = ""
            End If

            If hidcathprepby.Value <> "" Then
                _objDialysisPlanDTO.CatheterPrepBy = hidcathprepby.Value
            Else
                _objDialysisPlanDTO.CatheterPrepBy = ""
            End If

            If hidprimdonby.Value <> "" Then
                _objDialysisPlanDTO.PrimingDoneby = hidprimdonby.Value
            Else
                _objDialysisPlanDTO.PrimingDoneby = ""
            End If

            _objDialysis.ANTIHBSABRESULT = txtAntiHBsAb.Value.Trim()
            _objDialysis.Subjective = txtSubjective.Value

            _objDialysis.Preweight = If(txtPreWght.Value.Length <= 0, "0", txtPreWght.Value)
            _objDialysis.PostWeight = If(txtpostwght.Value.Length <= 0, "0", txtpostwght.Value)

            ' A blank blood group leaves the property at whatever a new Dialysis object holds,
            ' rather than setting it to an empty string.
            If ddlBloodGroup.SelectedItem.Value <> "" Then
                _objDialysis.BloodGroup = ddlBloodGroup.SelectedItem.Value
            End If

            ' Mirrors LoadDialProcedures: the post-dialysis pair goes to StartBP and EndBP, and
            ' the pre-dialysis pair to StartPreBP and EndPreBP.
            _objDialysis.StartBP = If(txtpostBP.Value.Trim.Length <= 0, "0", txtpostBP.Value)
            _objDialysis.EndBP = If(txtDBP.Value.Trim.Length <= 0, "0", txtDBP.Value)

            _objDialysis.StartPreBP = If(txtpreBP.Value.Trim.Length <= 0, "0", txtpreBP.Value)

            _objDialysis.EndPreBP = If(txtpreDBP.Value.Trim.Length <= 0, "0", txtpreDBP.Value)

            _objDialysis.Machine = txtMachine.Value
            _objDialysis.DialyzerBrand = txtBrand.Value
            _objDialysis.Dialyser = txtdialyser.Value

            _objDialysis.ReUseNo = If(txtReuseNo.Value.Trim.Length <= 0, "0", txtReuseNo.Value)
            _objDialysis.BloodTubings = If(txtBloodtubings.Value.Trim.Length <= 0, "0", txtBloodtubings.Value)
            _objDialysis.FBV = If(txtFBV.Value.Trim.Length <= 0, "0", txtFBV.Value)

            _objDialysis.HBsAb = cmbHbsAb.Value
            _objDialysis.HepatitisB = cmbHbsAg.Value
            _objDialysis.HepatitisC = cmbhvc.Value
            _objDialysis.HIV = cmbHivConfirm.Value

            Dim _objGenFn As New GenFunction
            Dim dtHBsAB As DateTime
            Dim dthBV As DateTime
            Dim dthcv As DateTime
            Dim dthiv As DateTime
            Dim dLastDate As DateTime
            ' Each date box is parsed with dd/MM/yyyy, the format LoadDialProcedures writes, into
            ' a local variable that is then assigned; an empty box sends Nothing.
            If txtHbsAgDate.Value <> "" Then
                _objGenFn.ConvertToDate(txtHbsAgDate.Value, dthBV, "dd/MM/yyyy")
                _objDialysis.HepBDate = dthBV
            Else
                _objDialysis.HepBDate = Nothing
            End If
            If txthcvDate.Value <> "" Then
                _objGenFn.ConvertToDate(txthcvDate.Value, dthcv, "dd/MM/yyyy")

                _objDialysis.HepCDate = dthcv
            Else
                _objDialysis.HepCDate = Nothing

            End If

            If txtHivDate.Value <> "" Then
                _objGenFn.ConvertToDate(txtHivDate.Value, dthiv, "dd/MM/yyyy")
                _objDialysis.HivDate = dthiv
            Else
                _objDialysis.HivDate = Nothing

            End If
            If txtHbsAbDate.Value <> "" Then
                _objGenFn.ConvertToDate(txtHbsAbDate.Value, dtHBsAB, "dd/MM/yyyy")
                _objDialysis.HbsAbDate = dtHBsAB
            Else
                _objDialysis.HbsAbDate = Nothing

            End If

            If txtLastDate.Value <> "" Then
                _objGenFn.ConvertToDate(txtLastDate.Value, dLastDate, "dd/MM/yyyy")
                _objDialysis.DialLastVisitDate = dLastDate
            Else
                _objDialysis.DialLastVisitDate = Nothing
            End If
            ' The current-visit codes are sent only when their description text is non-empty;
            ' otherwise the property is left unset.
            If txtCurMachineUsed.Value.Trim().Length > 0 Then
                _objDialysis.PostMachine = hidCurMachineUsedCode.Value.Trim()
            End If
            If txtCurBrand.Value.Trim().Length > 0 Then
                _objDialysis.PostDialyzerBrand = hidCurBrandCode.Value.Trim()
            End If
            If txtCurDialiserType.Value.Trim().Length > 0 Then
                _objDialysis.PostDialyserType = hidCurDialiserTypeCode.Value.Trim()
            End If
            _objDialysis.PostReuseNo = If(txtCurReuseNo.Value.Trim.Length <= 0, "0", txtCurReuseNo.Value)

            ' Medication rows marked "C" by DeleteRow are skipped, so rows hidden by ItemDataBound
            ' are not saved. In VB an empty string compares equal to Nothing, so a blank
            ' hdnMedSlno takes the else branch and a newly added row is sent with MediSlNo 0.
            _objDialysisPlanDTO.lstDialMedication = New List(Of DialysisMedication)
            If rptrProcedures.Items.Count > 0 Then

                For i As Integer = 0 To rptrProcedures.Items.Count - 1
                    If CType(rptrProcedures.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value <> "C" Then
                        Dim _dialMedication As New Cylaza.Mediware.CAS.Core.DialysisMedication
                        _dialMedication.DialSLNo = txtSlNo.Value.Trim
                        _dialMedication.ItemCode = CType(rptrProcedures.Items(i).FindControl("hdnMedicode"), HtmlInputHidden).Value
                        _dialMedication.MediRemarks = CType(rptrProcedures.Items(i).FindControl("hdnRemarks"), HtmlInputHidden).Value
                        If CType(rptrProcedures.Items(i).FindControl("hdnMedSlno"), HtmlInputHidden).Value <> Nothing Then
                            _dialMedication.MediSlNo = CType(rptrProcedures.Items(i).FindControl("hdnMedSlno"), HtmlInputHidden).Value
                        Else
                            _dialMedication.MediSlNo = 0
                        End If
                        _objDialysisPlanDTO.lstDialMedication.Add(_dialMedication)
                    End If
                Next
            End If

            ' Objective answers and access-status answers go into the same list, objectives first.
            ' Each checkbox becomes "Y" or "N", paired with the question id from its hidden field.
            _objDialysisPlanDTO.lstPlanobjectives = New List(Of HDialysisPlanListDTO)
            If rptrdialobjectives.Items.Count > 0 Then
                For i As Integer = 0 To rptrdialobjectives.Items.Count - 1
                    Dim _planobjective As New HDialysisPlanListDTO
                    _planobjective.DvSlno = txtSlNo.Value.Trim
                    _planobjective.QuestionId = CType(rptrdialobjectives.Items(i).FindControl("hdnQuesID"), HtmlInputHidden).Value
                    If CType(rptrdialobjectives.Items(i).FindControl("chkobjective"), HtmlInputCheckBox).Checked Then
                        _planobjective.Value = "Y"
                    Else
                        _planobjective.Value = "N"
                    End If
                    _objDialysisPlanDTO.lstPlanobjectives.Add(_planobjective)
                Next
            End If
            intCommCheck = rptrdialobjectives.Items.Count

            If rptraccessstatus.Items.Count > 0 Then
                For i As Integer = 0 To rptraccessstatus.Items.Count - 1
                    Dim _planaccessstat As New HDialysisPlanListDTO
                    _planaccessstat.DvSlno = txtSlNo.Value.Trim
                    _planaccessstat.QuestionId = CType(rptraccessstatus.Items(i).FindControl("hdnAccId"), HtmlInputHidden).Value
                    If CType(rptraccessstatus.Items(i).FindControl("chkaccstatus"), HtmlInputCheckBox).Checked Then
                        _planaccessstat.Value = "Y"
                    Else
                        _planaccessstat.Value = "N"
                    End If
                    _objDialysisPlanDTO.lstPlanobjectives.Add(_planaccessstat)
                Next
            End If
            ' Every commorbidity item is sent with "Y" or "N", not only the ticked ones, so
            ' unticking an item is also recorded. The patient number comes from the Pt_No query
            ' string and the user from the session.
            _objDialysisPlanDTO.LstCommorbidities = New List(Of PatientCommorbidities)
            For Each item As ListItem In chkcommorbidities.Items
                Dim objcomm As New Cylaza.Mediware.CAS.Core.PatientCommorbidities
                objcomm.CommorbidityCode = item.Value
                objcomm.PatientNo = Request("Pt_No").Trim()

                If item.Selected = True Then
                    objcomm.CommStat = "Y"
                Else
                    objcomm.CommStat = "N"
                End If
                objcomm.UserCode = Session("UserCode").ToString()
                _objDialysisPlanDTO.LstCommorbidities.Add(objcomm)
            Next

            Return True
        Catch ex As Exception
            Dim objGenFn As New GenFunction
            objGenFn.AddToLogFile("Method : " & MethodInfo.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the medication table from each rendered item's hidden fields, because the repeater
    ''' holds no table of its own on a postback. AddRow adds a row or updates one picked by EditRow.
    ''' EditRow copies a row into the footer inputs. DeleteRow marks a row "C" and rebinds. The
    ''' early exits on validation warnings skip the closing Recall script.
    ''' </summary>
    Protected Sub rptrProcedures_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptrProcedures.ItemCommand
        Dim _dtProcedures As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim iSlNo As Integer = 0
        Dim iCount As Integer = 0
        Dim screxist As Integer
        Dim objGenFn As New GenFunction
        _dtProcedures.Columns.Add("slno")
        _dtProcedures.Columns.Add("IT_CODE")
        _dtProcedures.Columns.Add("ITC_DESC")
        _dtProcedures.Columns.Add("DMC_REMARKS")
        _dtProcedures.Columns.Add("DMN_SLNO")
        _dtProcedures.Columns.Add("ItemCancel")
        Select Case e.CommandName
            Case "AddRow"

                ' The footer is taken as the repeater's last child control, so this lookup depends
                ' on the repeater having a footer template.
                Dim Footctrl As Control = rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0)
                Dim footmedcode As String = CType(Footctrl.FindControl("hidFooterMedCode"), HtmlInputHidden).Value
                If footmedcode.Trim.Length <= 0 Then
                    objGenFn.RunScript(Me, "ShowError('Warning','Please select medicine.');", False)
                    Exit Sub
                End If
                Footctrl = Nothing
                With rptrProcedures
                    _dtProcedures.Clear()
                    ' Existing items are renumbered 1 to n in item order, hidden cancelled items
                    ' included, so the numbers line up with the slno values used in the last bind.
                    For i = 0 To rptrProcedures.Items.Count - 1

                        dr = _dtProcedures.NewRow
                        iCount = iCount + 1
                        dr("slno") = iCount

                        dr("IT_CODE") = CType(.Items(i).FindControl("hdnMedicode"), HtmlInputHidden).Value
                        dr("ITC_DESC") = CType(.Items(i).FindControl("hdnMediName"), HtmlInputHidden).Value
                        dr("DMC_REMARKS") = CType(.Items(i).FindControl("hdnRemarks"), HtmlInputHidden).Value
                        dr("ItemCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        dr("DMN_SLNO") = CType(.Items(i).FindControl("hdnMedSlno"), HtmlInputHidden).Value
                        _dtProcedures.Rows.Add(dr)
                    Next
                End With
                Dim ctrl As Control = rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0)
                ' A footer slno set by EditRow picks that existing row for an in-place update. An
                ' empty or unmatched slno means a new row, which is refused when the same code and
                ' description pair is already listed; quotes are doubled so the filter stays
                ' valid.
                Dim FooterSelitems() As DataRow = _dtProcedures.Select("slno='" & CType(ctrl.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'")
                If FooterSelitems.Count() <> 0 Then
                    dr = _dtProcedures.Select("slno='" & CType(ctrl.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'").FirstOrDefault
                Else
                    screxist = _dtProcedures.Select("IT_CODE='" & CType(ctrl.FindControl("hidFooterMedCode"), HtmlInputHidden).Value.Replace("'", "''") & "' AND ITC_DESC='" & CType(ctrl.FindControl("txtMedDesc"), HtmlInputText).Value.Replace("'", "''") & "'").Count()
                    If screxist = 0 Then
                        ' A new row takes the next number: with three existing items it gets slno
                        ' 4.
                        dr = _dtProcedures.NewRow
                        iCount = iCount + 1
                        dr("slno") = iCount
                    Else
                        objGenFn.RunScript(Me, "ShowError('Warning','Medicine details already added');", False)
                        Exit Sub
                    End If
                End If
                dr("IT_CODE") = CType(ctrl.FindControl("hidFooterMedCode"), HtmlInputHidden).Value
                dr("ITC_DESC") = CType(ctrl.FindControl("txtMedDesc"), HtmlInputText).Value
                dr("DMC_REMARKS") = CType(ctrl.FindControl("txtRemarks"), HtmlInputText).Value
                dr("ItemCancel") = CType(ctrl.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value
                ' The row's fields are set before this count. An edited row already sits in the
                ' table and matches itself, so it is not added twice. A new, still detached row is
                ' not seen by Select, gives 0 and is added. New rows get no DMN_SLNO value.
                screxist = _dtProcedures.Select("IT_CODE='" & CType(ctrl.FindControl("hidFooterMedCode"), HtmlInputHidden).Value.Replace("'", "''") & "' AND ITC_DESC='" & CType(ctrl.FindControl("txtMedDesc"), HtmlInputText).Value.Replace("'", "''") & "'").Count()
                If screxist = 0 Then
                    _dtProcedures.Rows.Add(dr)
                End If
                ctrl = Nothing

                _dtProcedures.AcceptChanges()
                rptrProcedures.DataSource = _dtProcedures
                rptrProcedures.DataBind()

                ' Rebinding replaces the footer controls, so the footer is looked up again before
                ' focusing its description box.
                rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0).FindControl("txtMedDesc").Focus()
            Case "EditRow"
                With rptrProcedures
                    _dtProcedures.Clear()
                    For i = 0 To rptrProcedures.Items.Count - 1
                        ' Copies the matching item into the footer inputs and their hidden copies.
                        ' The footer slno it sets makes the next AddRow update this row instead of
                        ' appending one. The table is cleared but not rebound, so the listed items
                        ' stay as rendered.
                        If e.CommandArgument = CType(.Items(i).FindControl("hdnMediSlno"), HtmlInputHidden).Value Then
                            Dim FooterCtrl As Control = rptrProcedures.Controls(rptrProcedures.Controls.Count - 1).Controls(0)
                            CType(FooterCtrl.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = CType(rptrProcedures.Items(i).FindControl("hdnMediSlno"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("hidFooterSerialNo"), HtmlInputHidden).Value = CType(rptrProcedures.Items(i).FindControl("hdnMediSlno"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("hidFooterMedCode"), HtmlInputHidden).Value = CType(rptrProcedures.Items(i).FindControl("hdnMedicode"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("txtMedDesc"), HtmlInputText).Value = CType(rptrProcedures.Items(i).FindControl("hdnMediName"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("hidFooterMedDesc"), HtmlInputHidden).Value = CType(rptrProcedures.Items(i).FindControl("hdnMediName"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("txtRemarks"), HtmlInputText).Value = CType(rptrProcedures.Items(i).FindControl("hdnRemarks"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("hidfooterRemarks"), HtmlInputHidden).Value = CType(rptrProcedures.Items(i).FindControl("hdnRemarks"), HtmlInputHidden).Value
                            CType(FooterCtrl.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value = CType(rptrProcedures.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                            FooterCtrl = Nothing

                        End If
                    Next
                End With
            ' Deleting is only a mark: the row stays in the table with its DMN_SLNO and ItemCancel
            ' "C". ItemDataBound then hides it and FillPlanDTO leaves it out.
            Case "DeleteRow"
                With rptrProcedures
                    _dtProcedures.Clear()
                    For i = 0 To rptrProcedures.Items.Count - 1
                        dr = _dtProcedures.NewRow
                        iCount = iCount + 1
                        dr("slno") = iCount

                        dr("IT_CODE") = CType(.Items(i).FindControl("hdnMedicode"), HtmlInputHidden).Value
                        dr("ITC_DESC") = CType(.Items(i).FindControl("hdnMediName"), HtmlInputHidden).Value
                        dr("DMC_REMARKS") = CType(.Items(i).FindControl("hdnRemarks"), HtmlInputHidden).Value
                        dr("ItemCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        dr("DMN_SLNO") = CType(.Items(i).FindControl("hdnMedSlno"), HtmlInputHidden).Value

                        iSlNo = dr("slno")
                        _dtProcedures.Rows.Add(dr)
                    Next
                End With
                ' CommandArgument is matched against the renumbered slno, so with items 1, 2
                ' (already cancelled) and 3, deleting "3" marks the third item.
                dr = _dtProcedures.Select("slno='" & e.CommandArgument.ToString() & "'").FirstOrDefault
                dr("ItemCancel") = "C"
                _dtProcedures.AcceptChanges()
                rptrProcedures.DataSource = _dtProcedures
                rptrProcedures.DataBind()

        End Select

        ' Registered after every command that completes, so the client refresh also runs after
        ' EditRow, which does not rebind.
        objGenFn.RunScript(Me, "Recall();", True)
    End Sub

    ''' <summary>
    ''' Hides data rows whose cancel flag is "C"; header and footer items are never hidden here.
    ''' </summary>
    Protected Sub rptrProcedures_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptrProcedures.ItemDataBound
        If (e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem) Then
            If CType(e.Item.FindControl("hdnItemCancel"), HtmlInputHidden).Value = "C" Then
                e.Item.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless a visit serial is present. FillPlanDTO runs first, then a missing
    ''' objective pre-weight stops the save with a warning on the second tab. Otherwise the visit
    ''' status is read again from the database rather than from hidStatus, and the save happens only
    ''' if the DTO filled and the user either has the edit right or the visit is not completed. On
    ''' success both loaders refresh the page from the saved serial.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtSlNo.Value.Trim.Length > 0 Then
            Dim Filled As Boolean = FillPlanDTO()
            If txtobjPrewght.Value.Trim.Length <= 0 Then
                _genfn.RunScript(Me, "$('#tab2').trigger('click');ShowError('Warning','Please enter preweight ');", False)
                txtobjPrewght.Focus()
                _genfn.RunScript(Me, "chkheparin();", True)
            Else
                ' True when any row for the visit has DVC_STATUS 'C'; an empty result counts as
                ' not completed.
                Dim Completed As Boolean = _objDialysisBLL.GetDialysisVisits(_objDialysisPlanDTO.DvSlno, "").Select("DVC_STATUS = 'C'").Length > 0
                ' AndAlso short-circuits, so SaveUpdateHDPlan is never called when filling failed,
                ' or when the visit is completed and the flag is "N"; either case falls to the
                ' error message.
                Dim Result As Boolean = Filled AndAlso (_IsMenuAuthorize = "Y" OrElse Not Completed) AndAlso _objDialysisBLL.SaveUpdateHDPlan(_objDialysisPlanDTO, _objDialysis, hidPageMode.Value)
                If Result Then
                    _genfn.RunScript(Me, "ShowSuccess();", True)
                    ' The reload uses the saved serial from the DTO rather than the VisitNo query
                    ' string that Page_Load uses.
                    LoadDialProcedures(_objDialysisPlanDTO.DvSlno)
                    LoadPreviousPlanDetails(_objDialysisPlanDTO.DvSlno)
                Else
                    _genfn.RunScript(Me, "ShowError('Error','Unable to save dialysis plan details');", False)
                End If

                _genfn.RunScript(Me, "chkheparin();", True)
            End If
        End If
    End Sub

    Protected Sub rptraccessstatus_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptraccessstatus.ItemDataBound

    End Sub

    ''' <summary>
    ''' Binds the commorbidity descriptions as text and their codes as values. LoadCommorbidities
    ''' matches on these values, so it must run after this.
    ''' </summary>
    Private Sub FillCheckboxList()
        Dim dtcombo As New DataTable
        Dim commbll As New DialysisBLL
        dtcombo = commbll.GetCommorbidities()
        chkcommorbidities.DataSource = dtcombo
        chkcommorbidities.DataTextField = "CBC_DESCRIPTION"
        chkcommorbidities.DataValueField = "CBC_CODE"
        chkcommorbidities.DataBind()
    End Sub


End Class
