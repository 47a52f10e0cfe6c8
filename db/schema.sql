-- The tables of the hospital database that the Dialysis Plan page reads and writes.

CREATE TABLE vitals_range (
    temp_norm_min numeric, temp_norm_max numeric,
    pulse_norm_min numeric, pulse_norm_max numeric,
    weight_min numeric, weight_max numeric,
    resp_norm_min numeric, resp_norm_max numeric,
    sbp_norm_min numeric, sbp_norm_max numeric,
    dbp_norm_min numeric, dbp_norm_max numeric
);

CREATE TABLE hospital_settings (default_unit_of_temp char(1) NOT NULL);

CREATE TABLE app_user (user_code varchar(20) PRIMARY KEY, user_name varchar(100) NOT NULL);

-- The menus granted to a user in a module (DL: dialysis).
CREATE TABLE user_menu (
    user_code varchar(20) NOT NULL REFERENCES app_user,
    module_code varchar(10) NOT NULL,
    cmenu_uniqueid varchar(50) NOT NULL,
    PRIMARY KEY (user_code, module_code, cmenu_uniqueid)
);

CREATE TABLE blood_group (bg_code varchar(10) PRIMARY KEY, bloodgroup varchar(20) NOT NULL);
CREATE TABLE access_type (as_code varchar(10) PRIMARY KEY, asc_desc varchar(50) NOT NULL, asc_alias varchar(20));
CREATE TABLE heparin_type (htc_code varchar(10) PRIMARY KEY, htc_decription varchar(50) NOT NULL);
CREATE TABLE commorbidity (cbc_code varchar(10) PRIMARY KEY, cbc_description varchar(100) NOT NULL);
CREATE TABLE dialysis_staff (st_code varchar(10) PRIMARY KEY, stc_desc varchar(100) NOT NULL);
CREATE TABLE item (it_code varchar(20) PRIMARY KEY, itc_desc varchar(150) NOT NULL);
CREATE TABLE equipment (eq_code varchar(10) PRIMARY KEY, eq_name varchar(150) NOT NULL);
CREATE TABLE dialyzer_brand (dbc_code varchar(10) PRIMARY KEY, dbc_desc varchar(150) NOT NULL);
CREATE TABLE dialyser_type (dtc_code varchar(10) PRIMARY KEY, dtc_desc varchar(100) NOT NULL);

-- Questions of the plan, by group: O001 dialysis objectives, A001 access status.
CREATE TABLE hemodialysis_question (
    hq_id serial PRIMARY KEY,
    hq_group varchar(10) NOT NULL,
    hq_question varchar(200) NOT NULL
);

CREATE TABLE patient (pt_no varchar(20) PRIMARY KEY, ptc_ptname varchar(100) NOT NULL);

-- The patient's dialysis registration: start, dry weight and serology.
CREATE TABLE dialysis_patient (
    pt_no varchar(20) PRIMARY KEY REFERENCES patient,
    dpd_startdate date,
    dpn_dryweight numeric,
    dpc_hiv char(1) NOT NULL DEFAULT 'N',
    dpc_hcv char(1) NOT NULL DEFAULT 'N',
    dpc_hbv char(1) NOT NULL DEFAULT 'N',
    dpc_hbsab char(1) NOT NULL DEFAULT 'N',
    dpc_antihbsabresult varchar(50),
    dpd_hiv_date date, dpd_hcv_date date, dpd_hbv_date date, dpd_hbsab_date date
);

CREATE TABLE patient_commorbidity (
    pt_no varchar(20) NOT NULL REFERENCES patient,
    cbc_code varchar(10) NOT NULL REFERENCES commorbidity,
    pcc_status char(1) NOT NULL,
    user_code varchar(20),
    PRIMARY KEY (pt_no, cbc_code)
);

-- A dialysis visit: the last dialysis' figures (LD) and this visit's machine, brand and dialyser (PD).
CREATE TABLE dialysis_visit (
    dv_slno serial PRIMARY KEY,
    pt_no varchar(20) NOT NULL REFERENCES dialysis_patient,
    dvd_visitdate date NOT NULL,
    dvc_status char(1) NOT NULL DEFAULT 'O',
    dvc_patientstatus char(1),
    dvn_ldprewgt numeric, dvn_ldpostwgt numeric,
    dvn_preldsbp numeric, dvn_prelddbp numeric, dvn_ldsbp numeric, dvn_lddbp numeric,
    dvc_ldmachine varchar(150), dvc_lddialyzerbrand varchar(150), dvc_lddialysertype varchar(100),
    dvn_ldreuseno numeric, dvd_lddate date, dvn_ldbloodtubings numeric, dvn_ldfbv numeric,
    dvc_bg_code varchar(10) REFERENCES blood_group,
    dvc_subjective varchar(500),
    dvc_pdmachine varchar(10) REFERENCES equipment,
    dvc_pddialyzerbrand varchar(10) REFERENCES dialyzer_brand,
    dvc_pddialysertype varchar(10) REFERENCES dialyser_type,
    dvn_pdreuseno numeric
);

CREATE TABLE dialysis_plan (
    dv_slno integer PRIMARY KEY REFERENCES dialysis_visit,
    dpn_obwgtgain numeric, dpn_obprewgt numeric, dpn_obsbp numeric, dpn_obdbp numeric,
    dpn_obdppulse numeric, dpn_obtemp numeric, dpn_obresp numeric,
    dpc_acc_type varchar(10), dpc_acc_site varchar(50),
    dpn_needlesice_a numeric, dpn_needlesice_v numeric,
    dpc_bathcond char(1),
    dpn_bloodflowrate numeric, dpn_dialysateflowrate numeric, dpn_duration numeric,
    dpn_bolus numeric, dpn_lmwh numeric, dpn_ufgoal varchar(90), dpn_ufprofile numeric, dpn_infusion numeric,
    dpn_heparinfree char(1), dpc_heparinfreereason varchar(150),
    dpc_outsidevaccination varchar(500), dpn_outsidehdcount numeric,
    htc_code varchar(10),
    dpn_conductivity numeric, dpc_dialysatekplus varchar(20), dpc_edema varchar(23),
    hdc_primingdoneby varchar(10), hdc_catheterpreparedby varchar(10), hdc_avcannulatedby varchar(10)
);

CREATE TABLE dialysis_medication (
    dmn_slno serial PRIMARY KEY,
    dv_slno integer NOT NULL REFERENCES dialysis_visit,
    it_code varchar(20) NOT NULL REFERENCES item,
    dmc_remarks varchar(200)
);

CREATE TABLE dialysis_plan_list (
    dv_slno integer NOT NULL REFERENCES dialysis_visit,
    hq_id integer NOT NULL REFERENCES hemodialysis_question,
    dpc_value char(1) NOT NULL,
    PRIMARY KEY (dv_slno, hq_id)
);

-- Recorded by other screens of the hospital system: post-dialysis figures and consumables of a visit.
CREATE TABLE hd_post_dialysis (
    dv_slno integer PRIMARY KEY REFERENCES dialysis_visit,
    hpn_ldprewgt numeric, hpn_ldsbp numeric, hpn_lddbp numeric
);
CREATE TABLE dialysis_consumables (
    dv_slno integer PRIMARY KEY REFERENCES dialysis_visit,
    dun_bloodtubings numeric, dun_fbv numeric
);

CREATE TABLE immunization (
    pt_no varchar(20) NOT NULL REFERENCES patient,
    vaccination varchar(100) NOT NULL,
    given_date date,
    usc_name varchar(100),
    end_duedate date,
    nurse_remarks varchar(200)
);

-- Disease status recorded for a patient in a module.
CREATE TABLE patient_disease_status (
    pt_no varchar(20) NOT NULL REFERENCES patient,
    module_code varchar(10) NOT NULL,
    PRIMARY KEY (pt_no, module_code)
);
