-- Schema of the radiology result-entry list: only what the page's classes read and write.

CREATE TABLE users (
    us_code  text PRIMARY KEY,
    usc_name text NOT NULL
);

-- The radiology settings of each hospital (ho_code) and its radiology outlet.
CREATE TABLE rad_setting (
    ho_code          text PRIMARY KEY,
    outlet_code      text NOT NULL,
    backdays         integer NOT NULL DEFAULT 0,
    order_acceptance text NOT NULL DEFAULT 'N',
    show_procedure   text NOT NULL DEFAULT 'N'
);

-- Application settings; 'PACS' holds the PACS flag ('Y' or 'N').
CREATE TABLE app_setting (
    name  text PRIMARY KEY,
    value text NOT NULL
);

-- pcc_type 'R': a radiology category.
CREATE TABLE procedure_category (
    pc_code  text PRIMARY KEY,
    pcc_desc text NOT NULL,
    pcc_type text NOT NULL
);

CREATE TABLE procedure_group (
    pg_code    text PRIMARY KEY,
    pgc_desc   text NOT NULL,
    pgc_module text NOT NULL
);

-- The procedure groups that each user may see.
CREATE TABLE user_procedure_group (
    us_code text REFERENCES users,
    pg_code text REFERENCES procedure_group,
    PRIMARY KEY (us_code, pg_code)
);

CREATE TABLE procedure (
    pd_code  text PRIMARY KEY,
    pdc_desc text NOT NULL,
    pg_code  text NOT NULL REFERENCES procedure_group,
    pc_code  text NOT NULL REFERENCES procedure_category
);

-- ptc_pttype: 'VV' VVIP, 'VI' VIP, anything else an ordinary patient.
CREATE TABLE patient (
    pt_no      text PRIMARY KEY,
    ptc_name   text NOT NULL,
    ptc_pttype text NOT NULL DEFAULT 'GN',
    insured    text NOT NULL DEFAULT 'N'
);

-- bmc_ipopind 'OP' or 'IP'; bmc_priority 'H' high priority; bmc_cacr the billing type
-- (C cash, M complimentary, R credit, I inpatient, O OP-credit).
CREATE TABLE bill (
    bmc_slno      integer PRIMARY KEY,
    bm_no         text NOT NULL,
    pt_no         text NOT NULL REFERENCES patient,
    outlet_code   text NOT NULL,
    bmd_date      timestamp NOT NULL,
    bmc_ipopind   text NOT NULL DEFAULT 'OP',
    bmc_er        text NOT NULL DEFAULT 'N',
    bmc_priority  text NOT NULL DEFAULT 'N',
    bmc_cacr      text NOT NULL DEFAULT 'C',
    bmc_mlc       text NOT NULL DEFAULT 'N',
    bmc_donor     text NOT NULL DEFAULT 'N',
    bmn_netamt    numeric NOT NULL DEFAULT 0,
    billingremark text
);

-- One ordered procedure of a bill.
CREATE TABLE bill_detail (
    bmc_slno        integer REFERENCES bill,
    bmc_cnt         integer,
    pd_code         text NOT NULL REFERENCES procedure,
    bdc_radorderno  text NOT NULL DEFAULT '',
    bdn_refundamt   numeric NOT NULL DEFAULT 0,
    accepted        text NOT NULL DEFAULT 'N',
    prodesc         text,
    techinstns      text NOT NULL DEFAULT '',
    tsc_urgent      text NOT NULL DEFAULT 'N',
    src_priliminary text NOT NULL DEFAULT 'N',
    scan_entered    text NOT NULL DEFAULT 'N',
    scan_no         text NOT NULL DEFAULT '',
    remarks         text,
    priority        text NOT NULL DEFAULT 'N',
    raddoctor       text NOT NULL DEFAULT '',
    PRIMARY KEY (bmc_slno, bmc_cnt)
);

-- A verified result and the user who verified it.
CREATE TABLE result_verified (
    pd_code  text,
    bmc_slno integer,
    bmc_cnt  integer,
    us_code  text NOT NULL REFERENCES users,
    PRIMARY KEY (pd_code, bmc_slno, bmc_cnt)
);

-- A result locked for entry by a user on a machine.
CREATE TABLE result_lock (
    pd_code     text,
    bmc_slno    integer,
    bmc_cnt     integer,
    us_code     text NOT NULL REFERENCES users,
    rlc_machine text,
    PRIMARY KEY (pd_code, bmc_slno, bmc_cnt)
);
