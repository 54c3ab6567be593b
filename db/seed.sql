-- Seed data: settings, lookups and three patients. The layout is the UAE one ("U"); for the
-- region/taluk/district/state layout run: UPDATE op_regsettings SET opc_newregtype = 'N';
INSERT INTO op_regsettings VALUES ('U', '999-9999-9999999-9', '999-9999999', 'Y', 'EMIRATI');

INSERT INTO mandatory_field VALUES
    ('OP VISIT', 'ptc_mobile', 'Mobile No'),
    ('OP VISIT', 'Ptc_Nationality', 'Nationality'),
    ('OP VISIT', 'Ptc_Language', 'Languages Spoken'),
    ('OP VISIT', 'Vt_Code', 'Visa Status');

INSERT INTO hospital_settings VALUES ('http://127.0.0.1:8080/PhotoStore', 'ftp://127.0.0.1:2121', 'photo', 'photo');

INSERT INTO salutation VALUES ('MR', 'Mr.', 'M'), ('MRS', 'Mrs.', 'F'), ('MS', 'Ms.', 'F'), ('BABY', 'Baby', NULL), ('MASTER', 'Master', 'M');
INSERT INTO patient_type VALUES ('GEN', 'General'), ('INS', 'Insurance'), ('STF', 'Staff');
INSERT INTO visa_type VALUES ('RES', 'Resident'), ('VIS', 'Visit'), ('CIT', 'Citizen');
INSERT INTO nationality VALUES ('ARE', 'EMIRATI', 'UNITED ARAB EMIRATES'), ('IND', 'INDIAN', 'INDIA'),
    ('GBR', 'BRITISH', 'UNITED KINGDOM'), ('PHL', 'FILIPINO', 'PHILIPPINES');
INSERT INTO region VALUES ('DXB', 'DUBAI'), ('AUH', 'ABU DHABI'), ('TVM', 'THIRUVANANTHAPURAM');
INSERT INTO taluk VALUES ('NEY', 'NEYYATTINKARA'), ('CHI', 'CHIRAYINKEEZHU');
INSERT INTO district VALUES ('DU', 'DUBAI'), ('TV', 'THIRUVANANTHAPURAM');
INSERT INTO state VALUES ('KL', 'KERALA'), ('TN', 'TAMIL NADU');
INSERT INTO religion VALUES ('ISL', 'ISLAM'), ('HIN', 'HINDU'), ('CHR', 'CHRISTIAN');
INSERT INTO occupation VALUES ('ENG', 'ENGINEER'), ('TEA', 'TEACHER'), ('NUR', 'NURSE');
INSERT INTO organisation VALUES ('EMR', 'EMIRATES GROUP'), ('ADN', 'ADNOC');
INSERT INTO relation VALUES ('FAT', 'FATHER'), ('MOT', 'MOTHER'), ('SPO', 'SPOUSE'), ('SON', 'SON');
INSERT INTO marital_status VALUES ('MAR', 'MARRIED'), ('SIN', 'SINGLE');
INSERT INTO blood_group VALUES ('OP', 'O+'), ('AP', 'A+'), ('BN', 'B-');
INSERT INTO scheme VALUES ('NON', 'NONE'), ('SEN', 'SENIOR CITIZEN');
INSERT INTO source_info VALUES ('NEWS', 'NEWSPAPER'), ('WEB', 'WEBSITE'), ('REF', 'REFERRAL');

-- A local patient with every field.
INSERT INTO op_patient VALUES ('P0001', 'MR', 'AHMED ALI HASSAN', 'AHMED', 'ALI', 'HASSAN', '1985-03-05', 'M', 41, 9, 10,
    'PO BOX 1234', 'DUBAI', 'VILLA 12, STREET 5', 'AL WASL ROAD', 'DXB', 'NEY', 'DU', 'KL',
    '00000', '050-1234567', '04-3456789', '04-3456780', 'GEN', '784-1985-1234567-1', 'EMIRATI', 'ARE',
    'ahmed@example.com', 'ARABIC, ENGLISH', 'S-100', 'NON', 'WEB', 'CIT', 'VI',
    'ENG', 'N', 'EMR', 'SENIOR ENGINEER', '04-1112223', 'E100', 'SON', 'OP', '050-7654321', 'ALI HASSAN', 'FAT',
    'ALI HASSAN', 'FATIMA', 120000, 'ISL', 'OFF-77', 'MAR', 'MARIAM', 'TEA', 'AP', 'P', 'P', 28, 25,
    'B.TECH', 'M.A.', 'ALI HASSAN', 'M', 70, 'FAT', '050-0000001', 'N',
    'EMIRATES TOWERS', 'JUMEIRAH 1', 'HOUSE 7', 'OLD TOWN', 'NEAR PARK', 'TVM', 'CHI', 'TV', 'TN', '695001',
    'ARE', NULL, NULL, '2020-01-15 09:30:00');

-- A foreigner with passport details.
INSERT INTO op_patient (pt_no, sa_code, ptc_ptname, ptc_firstname, ptc_lastname, ptd_dob, ptc_sex, ptn_yearage, ptn_monthage, ptn_dayage,
    ptc_loadd1, ptc_loadd2, ptc_loadd3, rg_code, ptc_dtcode, ptc_mobile, pt_code, ptc_nationality, nc_code, ptc_email,
    ptc_language, vt_code, ptc_pttype, ptc_retired, ptc_foreigner, ptc_cncode, ptd_date)
VALUES ('P0002', 'MRS', 'PRIYA NAIR', 'PRIYA', 'NAIR', '1990-07-21', 'F', 36, 4, 24,
    'PO BOX 77', 'SHARJAH', 'FLAT 301', 'DXB', 'DU', '055-2223334', 'INS', 'INDIAN', 'IND', 'priya@example.com',
    'MALAYALAM', 'RES', 'NO', 'N', 'Y', 'IND', '2021-06-01 11:00:00');
INSERT INTO patient_passport VALUES ('P0002', 'INDIAN', 'IND', 'K1234567', 'KOCHI', '2018-02-10', '2028-02-09',
    'D-998', 'RESIDENCE VISA', '2023-05-01', '2026-04-30', 'VISA RENEWAL DUE', '2024-01-10 10:00:00');

-- A patient with no date of birth and no e-mail.
INSERT INTO op_patient (pt_no, sa_code, ptc_ptname, ptc_firstname, ptd_dob, ptc_sex, ptn_yearage, ptn_monthage, ptn_dayage,
    ptc_mobile, pt_code, ptc_nationality, nc_code, ptc_language, vt_code, ptc_pttype, ptc_foreigner, ptd_date)
VALUES ('P0003', 'MS', 'SARA', 'SARA', NULL, 'F', 30, 0, 0,
    '052-9998887', 'GEN', 'FILIPINO', 'PHL', 'TAGALOG', 'VIS', 'NO', 'N', NULL);
