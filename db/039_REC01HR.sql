-- Part 039_REC01HR: applicant (recruitment) master with education, training, family, work and
-- reference lines (uiMstRecruitment), and the place-of-birth list its picker shows.
CREATE TABLE IF NOT EXISTS master_placeofbirth (
    placeofbirth_id bpchar PRIMARY KEY,
    company_id bpchar,
    placeofbirth_name varchar,
    placeofbirth_description varchar,
    placeofbirth_createby varchar,
    placeofbirth_createdate datetime,
    placeofbirth_modifyby varchar,
    placeofbirth_modifydate datetime
);
CREATE OR REPLACE VIEW empMstPlaceofbirth_Name AS SELECT * FROM master_placeofbirth;
CREATE OR REPLACE VIEW gcMstPlaceofbirth_Select AS SELECT * FROM master_placeofbirth ORDER BY placeofbirth_id;
INSERT INTO master_placeofbirth (placeofbirth_id, company_id, placeofbirth_name) VALUES
    ('JKT', 'C01', 'Jakarta'), ('BDG', 'C01', 'Bandung'), ('SBY', 'C01', 'Surabaya')
ON CONFLICT DO NOTHING;

CREATE TABLE IF NOT EXISTS master_recruitmenttype (
    recruitmenttype_id bpchar PRIMARY KEY,
    recruitmenttype_name varchar
);
CREATE TABLE IF NOT EXISTS master_recruitmenttypedetail (
    recruitmenttypedetail_id bpchar PRIMARY KEY,
    recruitmenttype_id bpchar,
    recruitmenttypedetail_name varchar
);
CREATE OR REPLACE VIEW gc_MstRecruitmenttype_SelectComboDefault AS
    SELECT recruitmenttype_id, recruitmenttype_name FROM master_recruitmenttype;
CREATE OR REPLACE VIEW gc_MstRecruitmenttypedetail_SelectComboDefault AS
    SELECT recruitmenttypedetail_id, recruitmenttypedetail_name, recruitmenttype_id FROM master_recruitmenttypedetail;
INSERT INTO master_recruitmenttype VALUES ('INT', 'Internal'), ('EXT', 'External') ON CONFLICT DO NOTHING;
INSERT INTO master_recruitmenttypedetail VALUES ('JOBFAIR', 'EXT', 'Job Fair'), ('REF', 'INT', 'Referral')
ON CONFLICT DO NOTHING;

CREATE SEQUENCE IF NOT EXISTS master_recruitment_seq;
CREATE TABLE IF NOT EXISTS master_recruitment (
    recruitment_id bpchar PRIMARY KEY DEFAULT 'R' || lpad(nextval('master_recruitment_seq')::text, 5, '0'),
    recruitment_name varchar, recruitment_personalid varchar, recruitment_entrydate datetime,
    recruitment_outdate datetime, recruitment_placeofbirthid bpchar, recruitment_dateofbirth datetime,
    recruitment_gender varchar, recruitment_religion varchar, recruitment_maritalstatus varchar,
    recruitment_bloodtype varchar, recruitment_citizenship varchar, recruitment_height numeric(18, 2),
    recruitment_weight numeric(18, 2), recruitment_jamsostek varchar, recruitment_fingerid varchar,
    recruitment_idno varchar, recruitment_address1 varchar, recruitment_address2 varchar,
    recruitment_notelp1 varchar, recruitment_notelp2 varchar, recruitment_npwp varchar,
    division_id bpchar, department_id bpchar, unit_id bpchar, grade_id bpchar, race_id bpchar,
    recruitment_photo varchar, position_id bpchar, position_id2 bpchar, recruitment_deleted boolean DEFAULT false,
    recruitmenttype_id bpchar, recruitmenttypedetail_id bpchar, ptkp_id bpchar, office_id bpchar, company_id bpchar,
    recruitment_jamsostekflag bigint DEFAULT 0, recruitment_createdate datetime, recruitment_modifyby varchar,
    recruitment_modifydate datetime, recruitment_createby varchar,
    administration_status varchar, administration_date datetime, psikotes_status varchar, psikotes_date datetime,
    itvhr_status varchar, itvhr_date datetime, itvuser_status varchar, itvuser_date datetime,
    itvgm_status varchar, itvgm_date datetime, itvdir_status varchar, itvdir_date datetime,
    offering_status varchar, offering_date datetime
);
CREATE TABLE IF NOT EXISTS master_recruitmenteducation (
    recruitment_id bpchar, recruitmenteducation_id bpchar, recruitmenteducation_level varchar,
    recruitmenteducation_name varchar, recruitmenteducation_startyear integer, recruitmenteducation_endyear integer,
    recruitmenteducation_city varchar,
    PRIMARY KEY (recruitment_id, recruitmenteducation_id)
);
CREATE TABLE IF NOT EXISTS master_recruitmenttrainingexp (
    recruitment_id bpchar, recruitmenttrainingexp_id bpchar, recruitmenttrainingexp_name varchar,
    recruitmenttrainingexp_startperiod datetime, recruitmenttrainingexp_endperiod datetime,
    recruitmenttrainingexp_vendor varchar, recruitmenttrainingexp_place varchar,
    PRIMARY KEY (recruitment_id, recruitmenttrainingexp_id)
);
CREATE TABLE IF NOT EXISTS master_recruitmentfamily (
    recruitment_id bpchar, recruitmentfamily_id bpchar, recruitmentfamily_type varchar, recruitmentfamily_name varchar,
    recruitmentfamily_gender varchar, recruitmentfamily_job varchar,
    PRIMARY KEY (recruitment_id, recruitmentfamily_id)
);
CREATE TABLE IF NOT EXISTS master_recruitmentworkexp (
    recruitment_id bpchar, recruitmentworkexp_id bpchar, recruitmentworkexp_company varchar,
    recruitmentworkexp_startperiod datetime, recruitmentworkexp_endperiod datetime,
    recruitmentworkexp_lastposition varchar, recruitmentworkexp_lastsalary numeric(18, 2),
    PRIMARY KEY (recruitment_id, recruitmentworkexp_id)
);
CREATE TABLE IF NOT EXISTS master_recruitmentrelation (
    recruitment_id bpchar, recruitmentrelation_id bpchar, recruitmentrelation_name varchar,
    recruitmentrelation_relation varchar, recruitmentrelation_address varchar, recruitmentrelation_phone varchar,
    recruitmentrelation_phonenumber varchar,
    PRIMARY KEY (recruitment_id, recruitmentrelation_id)
);
CREATE OR REPLACE VIEW empMstRecruitment_SelectWS AS
    SELECT * FROM master_recruitment ORDER BY master_recruitment.recruitment_id;
CREATE OR REPLACE VIEW empMstRecruitment_Select AS SELECT * FROM master_recruitment;

INSERT INTO master_recruitment (recruitment_name, recruitment_personalid, recruitment_entrydate, recruitment_placeofbirthid,
                                recruitment_dateofbirth, recruitment_gender, race_id, company_id, office_id, division_id,
                                department_id, unit_id, grade_id, position_id, administration_status, recruitment_createby,
                                recruitment_createdate)
SELECT name, 'P' || lpad(n::text, 4, '0'), date '2024-01-01' + n, pob, date '1995-01-01' + n * 30,
       CASE WHEN n % 2 = 0 THEN 'Female' ELSE 'Male' END, CASE WHEN n % 3 = 0 THEN '2' ELSE '1' END, 'C01', 'HO',
       div, dep, unt, '1', 'POS1', 'Passed', 'admin', now()
FROM (VALUES (1, 'Andi Wijaya', 'JKT', 'DIV1', 'DEP1', 'UNT1'), (2, 'Budi Santoso', 'BDG', 'DIV1', 'DEP1', 'UNT1'),
             (3, 'Citra Lestari', 'SBY', 'DIV2', 'DEP2', 'UNT2'), (4, 'Dewi Anggraini', 'JKT', 'DIV1', 'DEP1', 'UNT1'),
             (5, 'Eko Prasetyo', 'BDG', 'DIV2', 'DEP2', 'UNT2'), (6, 'Fajar Nugroho', 'SBY', 'DIV1', 'DEP1', 'UNT1'),
             (7, 'Gita Permata', 'JKT', 'DIV2', 'DEP2', 'UNT2'), (8, 'Hadi Susanto', 'BDG', 'DIV1', 'DEP1', 'UNT1'),
             (9, 'Indah Sari', 'SBY', 'DIV2', 'DEP2', 'UNT2'), (10, 'Joko Widodo', 'JKT', 'DIV1', 'DEP1', 'UNT1'),
             (11, 'Kartika Putri', 'BDG', 'DIV2', 'DEP2', 'UNT2'), (12, 'Lukman Hakim', 'SBY', 'DIV1', 'DEP1', 'UNT1'))
     AS seed (n, name, pob, div, dep, unt)
WHERE NOT EXISTS (SELECT 1 FROM master_recruitment);
INSERT INTO master_recruitmenteducation VALUES ('R00001', '10', 'S1', 'Universitas Indonesia', 2013, 2017, 'Depok')
ON CONFLICT DO NOTHING;
INSERT INTO master_recruitmentfamily VALUES ('R00001', '10', 'Istri', 'Sari', 'Female', 'Guru') ON CONFLICT DO NOTHING;
INSERT INTO master_recruitmentworkexp VALUES ('R00001', '10', 'PT Maju', '2018-01-01', '2022-12-31', 'Staff', 5000000)
ON CONFLICT DO NOTHING;
INSERT INTO master_recruitmentrelation VALUES ('R00001', '10', 'Rudi', 'Saudara', 'Jakarta', '021-555', '0812')
ON CONFLICT DO NOTHING;
INSERT INTO master_recruitmenttrainingexp VALUES ('R00001', '10', 'K3', '2019-03-01', '2019-03-05', 'Depnaker', 'Jakarta')
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Master Recruitment', 'REC01HR', 'REC01HR.dll', 'uiMstRecruitment', 'company=C01;CHANNEL=HR');
