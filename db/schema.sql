-- Schema of the outpatient registration data that the patient editing page reads and writes.
-- Loaded by run.sh; it drops and recreates everything.
DROP SCHEMA IF EXISTS public CASCADE;
CREATE SCHEMA public;

-- Lookups: each code on the page and its description.
CREATE TABLE salutation (sa_code varchar(10) PRIMARY KEY, sac_alias varchar(20) NOT NULL, sac_sex char(1));
CREATE TABLE patient_type (pt_code varchar(10) PRIMARY KEY, ptc_desc varchar(40) NOT NULL);
CREATE TABLE visa_type (vt_code varchar(10) PRIMARY KEY, vtc_desc varchar(40) NOT NULL);
CREATE TABLE nationality (nc_code varchar(10) PRIMARY KEY, ncc_nation varchar(40) NOT NULL, ncc_country varchar(40) NOT NULL);
CREATE TABLE region (rg_code varchar(10) PRIMARY KEY, rgc_desc varchar(40) NOT NULL);
CREATE TABLE taluk (tk_code varchar(10) PRIMARY KEY, tkc_desc varchar(40) NOT NULL);
CREATE TABLE district (dt_code varchar(10) PRIMARY KEY, dt_desc varchar(40) NOT NULL);
CREATE TABLE state (st_code varchar(10) PRIMARY KEY, st_desc varchar(40) NOT NULL);
CREATE TABLE religion (rl_code varchar(10) PRIMARY KEY, rlc_desc varchar(30) NOT NULL);
CREATE TABLE occupation (oc_code varchar(10) PRIMARY KEY, occ_desc varchar(30) NOT NULL);
CREATE TABLE organisation (or_code varchar(10) PRIMARY KEY, orc_desc varchar(40) NOT NULL);
CREATE TABLE relation (re_code varchar(10) PRIMARY KEY, rec_desc varchar(40) NOT NULL);
CREATE TABLE marital_status (ms_code varchar(10) PRIMARY KEY, msc_desc varchar(30) NOT NULL);
CREATE TABLE blood_group (bg_code varchar(10) PRIMARY KEY, bgc_desc varchar(8) NOT NULL);
CREATE TABLE scheme (sc_code varchar(10) PRIMARY KEY, scc_desc varchar(40) NOT NULL);
CREATE TABLE source_info (is_code varchar(10) PRIMARY KEY, isc_desc varchar(150) NOT NULL);

-- Registration settings: the layout ("U" or other), the ID and mobile formats, DOB calculation.
CREATE TABLE op_regsettings (
    opc_newregtype varchar(1), opc_nationalidformat varchar(30), opc_mobilenoformat varchar(30),
    dob_autocal varchar(1), opc_nation varchar(40));

-- The fields a screen requires, named as the page's data-manname values.
CREATE TABLE mandatory_field (
    mdc_screen varchar(20) NOT NULL, mdc_field varchar(40) NOT NULL, fielddesc varchar(60) NOT NULL,
    PRIMARY KEY (mdc_screen, mdc_field));

CREATE TABLE hospital_settings (
    webimagepath varchar(200), ftpimagepath varchar(200), ftpusername varchar(40), ftppassword varchar(40));

CREATE TABLE op_patient (
    pt_no varchar(10) PRIMARY KEY,
    sa_code varchar(10) REFERENCES salutation,
    ptc_ptname varchar(100),
    ptc_firstname varchar(35), ptc_middlename varchar(30), ptc_lastname varchar(30),
    ptd_dob date, ptc_sex char(1),
    ptn_yearage integer, ptn_monthage integer, ptn_dayage integer,
    ptc_loadd1 varchar(100), ptc_loadd2 varchar(100), ptc_loadd3 varchar(100), ptc_loadd4 varchar(100),
    rg_code varchar(10), tk_code varchar(10), ptc_dtcode varchar(10), st_code varchar(10),
    ptc_lopin varchar(10), ptc_mobile varchar(20), ptc_lophone varchar(40), ptc_fax varchar(40),
    pt_code varchar(10) REFERENCES patient_type,
    ptc_civilcardno varchar(30), ptc_nationality varchar(40), nc_code varchar(10),
    ptc_email varchar(70), ptc_language varchar(100), ptc_servno varchar(15),
    sc_code varchar(10), is_code varchar(10), vt_code varchar(10), ptc_pttype varchar(2),
    oc_code varchar(10), ptc_retired char(1), or_code varchar(10), ptc_desig varchar(40),
    ptc_offphone varchar(40), ptc_empid varchar(10), srm_ed_vc_relation varchar(10),
    bg_code varchar(10), ptc_kincontactno varchar(40), ptc_guardian varchar(100), ptc_guard_recode varchar(10),
    ptc_fathername varchar(100), ptc_mothername varchar(100), ptn_annincome integer,
    rl_code varchar(10), ptc_offempid varchar(15), ms_code varchar(10),
    ptc_spouse varchar(75), ptc_spouseoccode varchar(10), ptc_spousebgcode varchar(10),
    ptc_rhstatus varchar(1), ptc_spouserhstatus varchar(1),
    ptn_marriageage integer, ptn_spousemarriageage integer,
    ptc_qualification varchar(100), ptc_spousequalifiation varchar(100),
    ptc_relation varchar(100), ptc_relsex char(1), ptn_relage integer, re_code varchar(10),
    ptc_prphone varchar(40), ptc_foreigner char(1),
    ptc_pradd1 varchar(100), ptc_pradd2 varchar(100), ptc_pradd3 varchar(100), ptc_pradd4 varchar(100), ptc_pradd5 varchar(100),
    ptc_prrgcode varchar(10), ptc_prtkcode varchar(10), ptc_prdtcode varchar(10), ptc_prstcode varchar(10), ptc_prpin varchar(10),
    ptc_cncode varchar(10),
    ptc_patientimagepath varchar(200), ptc_patientimagename varchar(200),
    ptd_date timestamp);

-- Passport and document details of a foreigner.
CREATE TABLE patient_passport (
    pt_no varchar(10) PRIMARY KEY REFERENCES op_patient,
    nationality varchar(40), nc_code varchar(10), passno varchar(40), issueplace varchar(40),
    issueddate date, passportexpiry date, docno varchar(50), docissue varchar(50),
    docdate date, docexpiry date, remarks varchar(100), editdate timestamp);

-- One entry per save; its rows: edc_list 'P' for the patient's fields, 'C' for the passport's.
CREATE TABLE patient_edit_log (
    edl_id serial PRIMARY KEY, pt_no varchar(10) NOT NULL, us_code varchar(20), edd_date timestamp NOT NULL DEFAULT now());
CREATE TABLE patient_edit_log_detail (
    edl_id integer NOT NULL REFERENCES patient_edit_log, edc_list char(1) NOT NULL,
    edc_column varchar(40) NOT NULL, edc_valueold varchar(200), edc_valuenew varchar(200), edc_columndesc varchar(60));

CREATE TABLE app_log (
    apl_id serial PRIMARY KEY, apc_module varchar(10), apc_docno varchar(20), apd_docdate timestamp,
    apc_type varchar(30), apc_before text, apc_action varchar(1), apc_after text, pt_no varchar(10),
    us_code varchar(20), apc_reason varchar(200), created_us_code varchar(20), apc_mhcode varchar(10),
    apc_machine varchar(60), apc_osuser varchar(60), apc_modulefrom varchar(20), apd_date timestamp NOT NULL DEFAULT now());

-- Photos uploaded to the photo store.
CREATE TABLE patient_photo (
    php_id serial PRIMARY KEY, pt_no varchar(10) NOT NULL REFERENCES op_patient, ptc_filename varchar(200) NOT NULL, us_code varchar(20),
    phd_date timestamp NOT NULL DEFAULT now());
