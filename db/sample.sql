-- Sample data: the master lists, two users, and the visits that the README's links open.

INSERT INTO vitals_range VALUES (95, 100.4, 60, 100, 30, 150, 12, 20, 90, 140, 60, 90);
INSERT INTO hospital_settings VALUES ('F');

INSERT INTO app_user VALUES ('NURSE1', 'Anna Nurse'), ('NURSE2', 'Ben Nurse');
INSERT INTO user_menu VALUES ('NURSE1', 'DL', 'ALLOW_DIALYSIS_ENTRY_EDIT'), ('NURSE1', 'DL', 'DIALYSIS_PLAN'),
                             ('NURSE2', 'DL', 'DIALYSIS_PLAN'), ('NURSE2', 'OP', 'ALLOW_DIALYSIS_ENTRY_EDIT');

INSERT INTO blood_group VALUES ('AP', 'A+'), ('AN', 'A-'), ('BP', 'B+'), ('BN', 'B-'), ('OP', 'O+'), ('ON', 'O-'),
                               ('ABP', 'AB+'), ('ABN', 'AB-');
INSERT INTO access_type VALUES ('AVF', 'AV Fistula', 'AVF'), ('AVG', 'AV Graft', 'AVG'), ('CVC', 'Central Venous Catheter', 'CVC');
INSERT INTO heparin_type VALUES ('UFH', 'Unfractionated'), ('LMWH', 'Low Molecular Weight');
INSERT INTO commorbidity VALUES ('DM', 'Diabetes'), ('HTN', 'Hypertension'), ('IHD', 'Heart Disease'), ('COPD', 'COPD');
INSERT INTO dialysis_staff VALUES ('S01', 'Sara Thomas'), ('S02', 'John Mathew'), ('S03', 'Maria Joseph');
INSERT INTO item VALUES ('M001', 'Heparin 5000 IU'), ('M002', 'Erythropoietin 4000 IU'), ('M003', 'Iron Sucrose 100 mg'),
                        ('M004', 'Calcium Gluconate 10%');
INSERT INTO equipment VALUES ('EQ1', 'Fresenius 4008S'), ('EQ2', 'Nipro Surdial');
INSERT INTO dialyzer_brand VALUES ('DB1', 'Fresenius'), ('DB2', 'Nipro');
INSERT INTO dialyser_type VALUES ('DT1', 'High Flux'), ('DT2', 'Low Flux');

INSERT INTO hemodialysis_question (hq_group, hq_question) VALUES
    ('O001', 'Reduce fluid overload'), ('O001', 'Control blood pressure'), ('O001', 'Correct electrolytes'),
    ('A001', 'Thrill present'), ('A001', 'Bruit present'), ('A001', 'Signs of infection');

INSERT INTO patient VALUES ('P1001', 'Ravi Kumar'), ('P1002', 'Leela Menon');
INSERT INTO dialysis_patient (pt_no, dpd_startdate, dpn_dryweight, dpc_hiv, dpc_hcv, dpc_hbv, dpc_hbsab, dpc_antihbsabresult, dpd_hbsab_date)
    VALUES ('P1001', '2026-01-10', 62.5, 'N', 'N', 'N', 'Y', '120 mIU/ml', '2026-01-05'),
           ('P1002', '2025-06-01', 55, 'N', 'N', 'N', 'N', NULL, NULL);
INSERT INTO patient_commorbidity VALUES ('P1001', 'DM', 'Y', 'NURSE1'), ('P1001', 'HTN', 'Y', 'NURSE1'), ('P1001', 'COPD', 'N', 'NURSE1');

-- The visits are numbered 1, 2, 3 in this order. Visit 1: P1001's earlier visit, completed, with its plan, medicines, post-dialysis figures and consumables.
-- Visit 2: P1001's open current visit, no plan yet. Visit 3: P1002's completed visit.
INSERT INTO dialysis_visit (pt_no, dvd_visitdate, dvc_status, dvc_patientstatus, dvc_bg_code,
                            dvc_pdmachine, dvc_pddialyzerbrand, dvc_pddialysertype, dvn_pdreuseno)
    VALUES ('P1001', '2026-12-10', 'C', 'C', 'BP', 'EQ1', 'DB1', 'DT1', 3),
           ('P1001', '2026-12-14', 'O', 'C', NULL, NULL, NULL, NULL, NULL),
           ('P1002', '2026-12-12', 'C', 'A', 'OP', 'EQ2', 'DB2', 'DT2', 1);

INSERT INTO dialysis_plan (dv_slno, dpn_obwgtgain, dpn_obprewgt, dpn_obsbp, dpn_obdbp, dpn_obdppulse, dpn_obtemp, dpn_obresp,
                           dpc_acc_type, dpc_acc_site, dpn_needlesice_a, dpn_needlesice_v, dpc_bathcond, dpn_bloodflowrate,
                           dpn_dialysateflowrate, dpn_duration, dpn_bolus, dpn_lmwh, dpn_ufgoal, dpn_ufprofile, dpn_infusion,
                           dpn_heparinfree, dpc_heparinfreereason, dpc_outsidevaccination, dpn_outsidehdcount, htc_code,
                           dpn_conductivity, dpc_dialysatekplus, dpc_edema, hdc_primingdoneby, hdc_catheterpreparedby,
                           hdc_avcannulatedby)
    VALUES (1, 2.5, 65, 150, 90, 80, 98.6, 16, 'AVF', 'Left forearm', 16, 16, 'B', 300, 500, 240, 2000, 0, '2.5 L', 1, 0,
            'N', '', '', 0, 'UFH', 14, '2', 'NIL', 'S01', 'S02', 'S03'),
           (3, 1.5, 57, 130, 80, 76, 98.4, 18, 'CVC', 'Right jugular', 0, 0, 'A', 250, 500, 240, 0, 0, '1.5 L', 1, 0,
            'Y', 'Recent bleeding', '', 0, 'UFH', 14, '2', 'NIL', 'S02', 'S03', 'S01');
INSERT INTO dialysis_medication (dv_slno, it_code, dmc_remarks) VALUES (1, 'M001', 'At start'), (1, 'M002', 'After dialysis'),
                                                                      (3, 'M003', 'Over 30 min');
INSERT INTO dialysis_plan_list VALUES (1, 1, 'Y'), (1, 2, 'N'), (1, 3, 'Y'), (1, 4, 'Y'), (1, 5, 'Y'), (1, 6, 'N');
INSERT INTO hd_post_dialysis VALUES (1, 62.8, 135, 85), (3, 55.5, 125, 78);
INSERT INTO dialysis_consumables VALUES (1, 1, 120), (3, 1, 110);

INSERT INTO immunization VALUES ('P1001', 'Hepatitis B dose 1', '2026-01-05', 'Sara Thomas', '2026-02-05', 'No reaction'),
                                ('P1001', 'Hepatitis B dose 2', '2026-02-05', 'Sara Thomas', '2026-07-05', NULL);
INSERT INTO patient_disease_status VALUES ('P1002', 'DL');
