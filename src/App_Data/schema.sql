-- Tables read and written by the discharge and visit summary investigations page.

-- Written by other parts of the hospital system.
CREATE TABLE app_user (
    us_code text PRIMARY KEY,
    username text NOT NULL
);

CREATE TABLE ip_admission (
    ipno text PRIMARY KEY,
    admitdate timestamp NOT NULL,
    ipd_disc timestamp,
    ipc_status text
);

CREATE TABLE lab_result (
    ipno text,
    pt_no text NOT NULL,
    bmc_slno text NOT NULL,
    bmc_cnt text NOT NULL,
    pd_code text NOT NULL,
    tsc_pdcodesub text NOT NULL DEFAULT '',
    pdc_desc text,
    subdesc text,
    tgn_no integer,
    pdc_reptype text,
    pg_code text,
    pgc_desc text,
    pgc_desc_testgroup text,
    pg_code_testgroup text,
    pdn_order integer,
    testtype text,
    bmd_coll timestamp NOT NULL,
    PRIMARY KEY (bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub)
);

-- Written by this page.
CREATE TABLE discharge_summary (
    ds_slno serial PRIMARY KEY,
    ipno text NOT NULL UNIQUE,
    pt_no text,
    do_code text,
    cvslno text,
    trslno text,
    us_code text,
    ipd_date timestamp,
    ipd_disc timestamp,
    other_diagnosis text,
    dsc_approval char(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE discharge_investigation (
    ds_slno integer NOT NULL REFERENCES discharge_summary,
    ipno text,
    dic_impinvgst char(1),
    bmc_slno text NOT NULL,
    bmc_cnt text NOT NULL,
    pd_code text NOT NULL,
    tsc_pdcodesub text NOT NULL,
    tgn_no integer,
    pdc_reptype text,
    pg_code text,
    pgc_desc text,
    pgc_desc_testgroup text,
    pg_code_testgroup text,
    bmd_coll timestamp,
    pdn_order integer,
    testtype text
);

CREATE TABLE visit_investigation (
    pt_no text NOT NULL,
    visitno text,
    do_code text,
    bmc_slno text NOT NULL,
    bmc_cnt text NOT NULL,
    pd_code text NOT NULL,
    tsc_pdcodesub text NOT NULL,
    tgn_no integer,
    pdc_reptype text,
    pg_code text,
    pgc_desc text,
    pgc_desc_testgroup text,
    pg_code_testgroup text,
    bmd_coll timestamp,
    pdn_order integer,
    testtype text
);

-- Who has an inpatient's discharge summary open.
CREATE TABLE ds_open_user (
    pt_no text,
    ipno text,
    cvslno text,
    user_open text NOT NULL,
    PRIMARY KEY (pt_no, ipno, cvslno)
);
