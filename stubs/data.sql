-- Stand-in rows for what other parts of the hospital system write (users, admissions, lab results),
-- loaded by start.sh into a new emr database so that the README's example URLs show an inpatient and an outpatient.
INSERT INTO app_user VALUES ('DR01', 'Dr. Meera Nair'), ('DR02', 'Dr. Arun Kumar');

INSERT INTO ip_admission VALUES ('IP1001', CURRENT_DATE - 3 + time '10:00', NULL, 'A');

INSERT INTO lab_result (ipno, pt_no, bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub, pdc_desc, subdesc, tgn_no, pdc_reptype,
                        pg_code, pgc_desc, pgc_desc_testgroup, pg_code_testgroup, pdn_order, testtype, bmd_coll) VALUES
    ('IP1001', 'PT1001', 'B5001', '1', 'HB', '', 'Haemoglobin', '11.2 g/dL', 1, 'N', 'HAE', 'Haematology', 'Complete blood count', 'CBC', 1, 'L', CURRENT_DATE - 2 + time '09:30'),
    ('IP1001', 'PT1001', 'B5001', '2', 'WBC', '', 'Total leucocyte count', '12,400 /cumm', 1, 'N', 'HAE', 'Haematology', 'Complete blood count', 'CBC', 2, 'L', CURRENT_DATE - 2 + time '09:30'),
    ('IP1001', 'PT1001', 'B5002', '1', 'CRP', '', 'C-reactive protein', '48 mg/L', 2, 'N', 'BIO', 'Biochemistry', 'Inflammatory markers', 'INF', 1, 'L', CURRENT_DATE - 1 + time '07:45'),
    (NULL, 'PT1001', 'B3101', '1', 'FBS', '', 'Fasting blood sugar', '104 mg/dL', 3, 'N', 'BIO', 'Biochemistry', 'Glucose', 'GLU', 1, 'L', CURRENT_DATE - 90 + time '08:00'),
    (NULL, 'PT2001', 'B5101', '1', 'TSH', '', 'Thyroid stimulating hormone', '3.1 mIU/L', 4, 'N', 'BIO', 'Biochemistry', 'Thyroid profile', 'THY', 1, 'L', CURRENT_DATE + time '08:15'),
    (NULL, 'PT2001', 'B5101', '2', 'T4', '', 'Free T4', '1.2 ng/dL', 4, 'N', 'BIO', 'Biochemistry', 'Thyroid profile', 'THY', 2, 'L', CURRENT_DATE + time '08:15'),
    (NULL, 'PT2001', 'B2901', '1', 'LIP', '', 'Lipid profile', 'LDL 128 mg/dL', 5, 'N', 'BIO', 'Biochemistry', 'Lipids', 'LIP', 1, 'L', CURRENT_DATE - 30 + time '08:40');
