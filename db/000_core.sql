-- Stand-in for the suite's SQL Server database, part 1 of db/: what many parts share.
-- PostgreSQL 15. Tables follow the clsDataset table factories; each list/combo procedure that
-- the screens pass to DataFill/DataFillFromCache/ComboFill is a view of that name (the service
-- runs SELECT * FROM name WHERE criteria), or a function of that name taking the criteria.
-- Names are unquoted; table names follow the database's own convention that the given SQL
-- shows (master_employee, transaction_absence). Each part adds db/NNN_NAME.sql.

-- SQL Server ways the given SQL relies on ---------------------------------------------------
-- dbo schema on the search path (dbo.f_absenceperiod ...), for this session and later ones.
CREATE SCHEMA IF NOT EXISTS dbo;
SET search_path = public, dbo;
ALTER ROLE CURRENT_USER SET search_path = public, dbo;

-- CAST('...' AS DATETIME) and datetime columns.
DO $$ BEGIN
    CREATE DOMAIN datetime AS timestamp;
EXCEPTION WHEN duplicate_object THEN NULL;
END $$;

-- bit flags compared with numbers: isdisabled=0, x_isgroup=1 ('0'/'1' need nothing).
CREATE OR REPLACE FUNCTION bit_eq(boolean, integer) RETURNS boolean
    LANGUAGE sql IMMUTABLE AS 'SELECT $1 = ($2 <> 0)';
CREATE OR REPLACE FUNCTION bit_ne(boolean, integer) RETURNS boolean
    LANGUAGE sql IMMUTABLE AS 'SELECT $1 <> ($2 <> 0)';
DO $$ BEGIN
    CREATE OPERATOR = (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = bit_eq);
    CREATE OPERATOR <> (LEFTARG = boolean, RIGHTARG = integer, FUNCTION = bit_ne);
EXCEPTION WHEN duplicate_function THEN NULL;
END $$;

-- Settings (uiBase.MergeProgramSetting / GetSetting) ----------------------------------------
CREATE TABLE IF NOT EXISTS master_setting (
    setting_id bpchar PRIMARY KEY,
    setting_value varchar
);
CREATE TABLE IF NOT EXISTS master_settingprogram (
    program_id bpchar,
    setting_id bpchar,
    setting_value varchar,
    PRIMARY KEY (program_id, setting_id)
);
CREATE OR REPLACE VIEW ms_MstSetting_Select AS
    SELECT setting_id, setting_value FROM master_setting;
CREATE OR REPLACE VIEW ms_MstSettingProgram_Select AS
    SELECT program_id, setting_id, setting_value FROM master_settingprogram;

INSERT INTO master_setting (setting_id, setting_value) VALUES
    ('page', '10'),
    ('start_page', '1'),
    ('channel_id', 'HO'),
    ('currency_id', 'IDR'),
    ('coorporate_id', 'C01'),
    ('PKKUWT_BY_NAME_LEFT', 'Admin HRD'),
    ('PKKUWT_POSITION_LEFT', 'HRD Manager'),
    ('mail_address', 'payroll@localhost'),
    ('smtp_client', '127.0.0.1'),
    ('password_mail', '')
ON CONFLICT DO NOTHING;

-- General lookups -----------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS master_general (
    general_type bpchar,
    general_code bpchar,
    general_name varchar,
    PRIMARY KEY (general_type, general_code)
);
CREATE OR REPLACE VIEW gcMstGeneral_Select AS
    SELECT general_type, general_code, general_name FROM master_general;
CREATE OR REPLACE VIEW gcMstGeneral_SelectWS AS
    SELECT general_type, general_code, general_name FROM master_general;

INSERT INTO master_general (general_type, general_code, general_name) VALUES
    ('Month_name', '1', 'Januari'), ('Month_name', '2', 'Februari'), ('Month_name', '3', 'Maret'),
    ('Month_name', '4', 'April'), ('Month_name', '5', 'Mei'), ('Month_name', '6', 'Juni'),
    ('Month_name', '7', 'Juli'), ('Month_name', '8', 'Agustus'), ('Month_name', '9', 'September'),
    ('Month_name', '10', 'Oktober'), ('Month_name', '11', 'November'), ('Month_name', '12', 'Desember'),
    ('Gender', '1', 'Male'), ('Gender', '2', 'Female'),
    ('Day_code', '1', 'Kerja'), ('Day_code', '2', 'Libur'),
    ('Salary_type', '1', 'Bulanan'), ('Salary_type', '2', 'Harian'),
    ('Education_level', '1', 'SMA'), ('Education_level', '2', 'D3'), ('Education_level', '3', 'S1'),
    ('Family', '1', 'Suami'), ('Family', '2', 'Istri'), ('Family', '3', 'Anak'),
    ('Relation', '1', 'Orang Tua'), ('Relation', '2', 'Saudara'),
    ('Status_hidup', '1', 'Hidup'), ('Status_hidup', '2', 'Meninggal'),
    ('Mutasi', '1', 'Mutasi'), ('Mutasi', '2', 'Promosi'), ('Mutasi', '3', 'Permanent')
ON CONFLICT DO NOTHING;

-- Channel (009 manages it; reports read its name and address) --------------------------------
CREATE TABLE IF NOT EXISTS master_channel (
    channel_id bpchar PRIMARY KEY,
    channel_name varchar,
    channel_number varchar,
    channel_namereport varchar,
    channel_address varchar,
    channel_isdisabled boolean DEFAULT false
);
CREATE OR REPLACE VIEW ms_MstChannel_Select AS SELECT * FROM master_channel;

INSERT INTO master_channel VALUES ('HO', 'Head Office', '01', 'PT SAMPLE', 'Jl. Contoh No. 1, Jakarta', false)
ON CONFLICT DO NOTHING;

-- Organisation --------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS master_company (
    company_id bpchar PRIMARY KEY,
    company_name varchar,
    company_isdisabled boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_directorat (
    directorat_id bpchar PRIMARY KEY,
    company_id bpchar,
    directorat_name varchar,
    directorat_isdisabled boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_office (
    office_id bpchar PRIMARY KEY,
    company_id bpchar,
    office_name varchar,
    office_isdisabled boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_division (
    division_id bpchar PRIMARY KEY,
    company_id bpchar,
    office_id bpchar,
    directorat_id bpchar,
    division_name varchar,
    division_description varchar,
    division_address varchar,
    division_city varchar,
    division_ext varchar,
    division_isdisable boolean DEFAULT false,
    division_isgroup boolean DEFAULT false,
    division_createby varchar,
    division_createdate datetime,
    division_modifyby varchar,
    division_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_department (
    department_id bpchar PRIMARY KEY,
    company_id bpchar,
    office_id bpchar,
    division_id bpchar,
    department_name varchar,
    department_description varchar,
    department_address varchar,
    department_ext varchar,
    department_city varchar,
    department_isdisabled boolean DEFAULT false,
    department_createby varchar,
    department_createdate datetime,
    department_modifyby varchar,
    department_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_unit (
    unit_id bpchar PRIMARY KEY,
    company_id bpchar,
    division_id bpchar,
    department_id bpchar,
    area_id bpchar,
    unit_name varchar,
    unit_description varchar,
    unit_city varchar,
    unit_ext varchar,
    unit_isdisabled boolean DEFAULT false,
    unit_createby varchar,
    unit_createdate datetime,
    unit_modifyby varchar,
    unit_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_grade (
    grade_id bpchar PRIMARY KEY,
    grade_name varchar,
    grade_description varchar,
    grade_level bigint,
    grade_createby varchar,
    grade_createdate datetime,
    grade_modifyby varchar,
    grade_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_position (
    position_id bpchar PRIMARY KEY,
    office_id bpchar,
    grade_id bpchar,
    unit_id bpchar,
    position_name varchar,
    position_description varchar,
    position_level bigint,
    position_createby varchar,
    position_createdate datetime,
    position_modifyby varchar,
    position_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_ptkp (
    ptkp_id bpchar PRIMARY KEY,
    company_id bpchar,
    ptkp_name varchar,
    ptkp_description varchar,
    ptkp_amount bigint,
    ptkp_createby varchar,
    ptkp_createdate datetime,
    ptkp_modifyby varchar,
    ptkp_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_employeetype (
    employeetype_id bpchar PRIMARY KEY,
    company_id bpchar,
    employeetype_name varchar,
    employeetype_description varchar,
    employeetype_createby varchar,
    employeetype_createdate datetime,
    employeetype_modifyby varchar,
    employeetype_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_race (
    race_id bpchar PRIMARY KEY,
    company_id bpchar,
    race_name varchar,
    race_description varchar,
    race_isdisabled boolean DEFAULT false,
    race_isgroup boolean DEFAULT false,
    race_createby varchar,
    race_createdate datetime,
    race_modifyby varchar,
    race_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_component (
    component_id bigint GENERATED BY DEFAULT AS IDENTITY PRIMARY KEY,
    component_name varchar,
    component_istax boolean DEFAULT false,
    component_isplus boolean DEFAULT false,
    component_istemp boolean DEFAULT false,
    component_isfix boolean DEFAULT false,
    component_isjamsostek boolean DEFAULT false,
    component_isovertime boolean DEFAULT false,
    component_createby varchar,
    component_createdate datetime,
    component_modifyby varchar,
    component_modifydate datetime
);

CREATE OR REPLACE VIEW gc_MstCompany_SelectComboDefault AS
    SELECT company_id, company_name, company_isdisabled AS isdisabled FROM master_company;
CREATE OR REPLACE VIEW gc_Mstdirectorat_SelectComboDefault AS
    SELECT directorat_id, directorat_name, company_id, directorat_isdisabled AS isdisabled FROM master_directorat;
CREATE OR REPLACE VIEW gc_MstOffice_SelectComboDefault AS
    SELECT office_id, office_name, company_id, office_isdisabled AS isdisabled FROM master_office;
CREATE OR REPLACE VIEW gc_Mstdivision_SelectComboDefault AS
    SELECT division_id, division_name, company_id, directorat_id, office_id, division_isdisable AS isdisabled
    FROM master_division;
CREATE OR REPLACE VIEW gc_Mstdepartment_SelectComboDefault AS
    SELECT d.department_id, d.department_name, d.company_id, v.directorat_id, d.office_id, d.division_id,
           d.department_isdisabled AS isdisabled
    FROM master_department d LEFT JOIN master_division v ON v.division_id = d.division_id;
CREATE OR REPLACE VIEW gc_Mstunit_SelectComboDefault AS
    SELECT unit_id, unit_name, company_id, division_id, department_id, unit_isdisabled AS isdisabled FROM master_unit;
CREATE OR REPLACE VIEW gc_Mstgrade_SelectComboDefault AS
    SELECT grade_id, grade_name, grade_level FROM master_grade;
CREATE OR REPLACE VIEW gc_Mstposition_SelectComboDefault AS
    SELECT position_id, position_name, grade_id, unit_id, office_id FROM master_position;
CREATE OR REPLACE VIEW gc_Mstptkp_SelectComboDefault AS
    SELECT ptkp_id, ptkp_name, ptkp_amount FROM master_ptkp;
CREATE OR REPLACE VIEW gc_Mstemployeetype_SelectComboDefault AS
    SELECT employeetype_id, employeetype_name FROM master_employeetype;

CREATE OR REPLACE VIEW gcMstDivision_Select AS SELECT * FROM master_division;
CREATE OR REPLACE VIEW gcMstDepartment_Select AS SELECT * FROM master_department;
CREATE OR REPLACE VIEW gcMstRace_Select AS SELECT * FROM master_race;
CREATE OR REPLACE VIEW gcMstComponent_Select AS SELECT * FROM master_component;
-- dlgTrnuom passes a bare department id as the criteria; the lists pass "".
CREATE OR REPLACE FUNCTION gcMstUnit_Select(criteria text) RETURNS SETOF master_unit
    LANGUAGE sql STABLE AS $$
    SELECT * FROM master_unit WHERE coalesce(criteria, '') = '' OR department_id = criteria
$$;

INSERT INTO master_company VALUES ('C01', 'PT SAMPLE', false) ON CONFLICT DO NOTHING;
INSERT INTO master_directorat VALUES ('DIR1', 'C01', 'Direktorat Operasional', false) ON CONFLICT DO NOTHING;
INSERT INTO master_office VALUES ('HO', 'C01', 'Head Office', false), ('JKT', 'C01', 'Kantor Jakarta', false)
ON CONFLICT DO NOTHING;
INSERT INTO master_division (division_id, company_id, office_id, directorat_id, division_name) VALUES
    ('DIV1', 'C01', 'HO', 'DIR1', 'Human Resources'), ('DIV2', 'C01', 'HO', 'DIR1', 'Finance')
ON CONFLICT DO NOTHING;
INSERT INTO master_department (department_id, company_id, office_id, division_id, department_name) VALUES
    ('DEP1', 'C01', 'HO', 'DIV1', 'Personalia'), ('DEP2', 'C01', 'HO', 'DIV2', 'Akuntansi')
ON CONFLICT DO NOTHING;
INSERT INTO master_unit (unit_id, company_id, division_id, department_id, unit_name) VALUES
    ('UNT1', 'C01', 'DIV1', 'DEP1', 'Payroll'), ('UNT2', 'C01', 'DIV2', 'DEP2', 'Pajak')
ON CONFLICT DO NOTHING;
INSERT INTO master_grade (grade_id, grade_name, grade_level) VALUES ('1', 'Staff', 1), ('2', 'Manager', 2)
ON CONFLICT DO NOTHING;
INSERT INTO master_position (position_id, office_id, grade_id, unit_id, position_name, position_level) VALUES
    ('POS1', 'HO', '1', 'UNT1', 'Staff Payroll', 1), ('POS2', 'HO', '2', 'UNT2', 'Manager Pajak', 2)
ON CONFLICT DO NOTHING;
INSERT INTO master_ptkp (ptkp_id, company_id, ptkp_name, ptkp_amount) VALUES
    ('TK0', 'C01', 'TK/0', 54000000), ('K1', 'C01', 'K/1', 63000000)
ON CONFLICT DO NOTHING;
INSERT INTO master_employeetype (employeetype_id, company_id, employeetype_name) VALUES
    ('1', 'C01', 'Tetap'), ('2', 'C01', 'Kontrak')
ON CONFLICT DO NOTHING;
INSERT INTO master_race (race_id, company_id, race_name) VALUES ('1', 'C01', 'Islam'), ('2', 'C01', 'Kristen')
ON CONFLICT DO NOTHING;
INSERT INTO master_component (component_id, component_name, component_isplus, component_isfix)
    OVERRIDING SYSTEM VALUE VALUES (1, 'Gaji Pokok', true, true), (2, 'Tunjangan Jabatan', true, true)
ON CONFLICT DO NOTHING;
DO $$ BEGIN PERFORM setval(pg_get_serial_sequence('master_component', 'component_id'), (SELECT max(component_id) FROM master_component)); END $$;

-- Region, branch and organisation unit (009 and 008 manage them; 004, 035, 041 read them) -----
CREATE TABLE IF NOT EXISTS master_region (
    region_id bpchar PRIMARY KEY,
    region_name varchar,
    region_nameshort varchar,
    region_isdisabled boolean DEFAULT false,
    region_pic varchar,
    region_isgroup boolean DEFAULT false,
    region_parent bpchar,
    region_path varchar,
    strukturunit_id bpchar,
    region_extid varchar,
    region_createby varchar,
    region_createdate datetime,
    region_modifyby varchar,
    region_modifydate datetime,
    rowid varchar
);
CREATE TABLE IF NOT EXISTS master_branch (
    branch_id bpchar PRIMARY KEY,
    branch_name varchar,
    branch_address varchar,
    branch_city varchar,
    branch_telp varchar,
    branch_type varchar,
    branch_extid varchar,
    branch_isdisabled boolean DEFAULT false,
    branch_isgroup boolean DEFAULT false,
    branch_parent bpchar,
    branch_path varchar,
    branch_createby varchar,
    branch_createdate datetime,
    branch_modifyby varchar,
    branch_modifydate datetime,
    rowid varchar
);
-- The branches of a region (008 links them, 004 lists them): a row is a link.
CREATE TABLE IF NOT EXISTS master_regionbranch (
    region_id bpchar, branch_id bpchar, regionbranch_codes varchar, regionbranch_codesal varchar,
    regionbranch_codeh varchar, regionbranch_codel varchar, regionbranch_pic varchar, regionbranch_telp varchar,
    regionbranch_modem varchar, regionbranch_isdisabled boolean DEFAULT false, rowid varchar,
    PRIMARY KEY (region_id, branch_id)
);
CREATE TABLE IF NOT EXISTS master_strukturunit (
    strukturunit_id bpchar PRIMARY KEY,
    strukturunit_name varchar,
    strukturunit_nameshort varchar,
    strukturunit_namereport varchar,
    strukturunit_pic bpchar,
    strukturunit_parent bpchar,
    strukturunit_path varchar,
    strukturunit_isgroup boolean DEFAULT false,
    strukturunit_isdisabled boolean DEFAULT false,
    strukturlevel_id bpchar,
    costcenter_id bpchar,
    strukturunit_createby varchar,
    strukturunit_createdate datetime,
    strukturunit_modifyby varchar,
    strukturunit_modifydate datetime,
    rowid varchar
);
CREATE OR REPLACE VIEW adm03_MstStrukturunit_SelectComboDefault AS
    SELECT strukturunit_id, strukturunit_name, strukturunit_parent, strukturunit_isgroup::int AS strukturunit_isgroup,
           strukturunit_isdisabled
    FROM master_strukturunit;

INSERT INTO master_region (region_id, region_name, region_nameshort) VALUES ('R01', 'Jakarta', 'JKT')
ON CONFLICT DO NOTHING;
INSERT INTO master_branch (branch_id, branch_name, branch_city, branch_type) VALUES ('B01', 'Cabang Jakarta', 'Jakarta', 'Cabang')
ON CONFLICT DO NOTHING;
INSERT INTO master_strukturunit (strukturunit_id, strukturunit_name, strukturunit_nameshort, strukturunit_namereport,
        strukturunit_isgroup) VALUES ('10', 'Kantor Pusat', 'Kantor Pusat', 'KANTOR PUSAT', true)
ON CONFLICT DO NOTHING;

-- Employee master (the fullest clsDataset.CreateTblMstEmployee) ------------------------------
CREATE TABLE IF NOT EXISTS master_employee (
    employee_id bpchar PRIMARY KEY,
    employee_name varchar,
    employee_personalid bpchar,
    employee_entrydate datetime,
    employee_outdate datetime,
    employee_placeofbirthid bpchar,
    employee_dateofbirth datetime,
    employee_gender varchar,
    employee_religion varchar,
    employee_maritalstatus varchar,
    employee_bloodtype varchar,
    employee_citizenship varchar,
    employee_height numeric(18,2),
    employee_weight numeric(18,2),
    employee_jamsostek varchar,
    employee_fingerid varchar,
    employee_idno varchar,
    employee_address1 varchar,
    employee_address2 varchar,
    employee_notelp1 varchar,
    employee_notelp2 varchar,
    employee_npwp varchar,
    division_id bpchar,
    department_id bpchar,
    unit_id bpchar,
    grade_id bpchar,
    race_id bpchar,
    employee_photo varchar,
    position_id bpchar,
    employee_deleted boolean DEFAULT false,
    employeetype_id bpchar,
    employeetypedetail_id bpchar,
    ptkp_id bpchar,
    office_id bpchar,
    company_id bpchar,
    status_id bpchar,
    employee_costcenter varchar,
    employee_jamsostekflag bigint,
    employee_mail varchar,
    service_no varchar,
    employee_bpjs boolean DEFAULT false,
    bpjs_kesehatan_no varchar,
    employee_skno varchar,
    employee_status varchar,
    employee_mutationdate datetime,
    employee_createby varchar,
    employee_createdate datetime,
    employee_modifyby varchar,
    employee_modifydate datetime
);
CREATE OR REPLACE VIEW empMstEmployee_Select AS
    SELECT e.*, r.race_name FROM master_employee e LEFT JOIN master_race r ON r.race_id = e.race_id;

INSERT INTO master_employee (employee_id, employee_name, employee_personalid, employee_entrydate,
        employee_dateofbirth, employee_gender, employee_maritalstatus, employee_fingerid,
        company_id, office_id, division_id, department_id, unit_id, grade_id, position_id,
        employeetype_id, ptkp_id, race_id, employee_createby, employee_createdate) VALUES
    ('E0001', 'Budi Santoso', '2015.001', '2015-03-02', '1985-06-17', 'Male', 'K1', '1001',
        'C01', 'HO', 'DIV1', 'DEP1', 'UNT1', '1', 'POS1', '1', 'K1', '1', 'admin', '2015-03-02'),
    ('E0002', 'Siti Rahayu', '2018.002', '2018-07-16', '1990-01-09', 'Female', 'TK0', '1002',
        'C01', 'HO', 'DIV2', 'DEP2', 'UNT2', '2', 'POS2', '2', 'TK0', '1', 'admin', '2018-07-16')
ON CONFLICT DO NOTHING;

-- Security (009_SELTETOR's users, groups and program rights; TransBrowser's program list) -----
CREATE TABLE IF NOT EXISTS master_user (
    username bpchar PRIMARY KEY,
    user_password varchar,
    user_fullname varchar,
    user_isdisabled boolean DEFAULT false,
    user_default_channel_id bpchar,
    user_can_change_channel boolean DEFAULT false,
    user_can_browse_channel boolean DEFAULT false,
    region_id bpchar DEFAULT '0',
    branch_id bpchar DEFAULT '0',
    strukturunit_id bpchar DEFAULT '0',
    systemuser boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_group (
    group_id bigint GENERATED BY DEFAULT AS IDENTITY PRIMARY KEY,
    group_name varchar,
    group_description varchar,
    group_isdisabled boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_program (
    program_id bigint GENERATED BY DEFAULT AS IDENTITY PRIMARY KEY,
    programtype_id bigint,
    program_title varchar,
    program_icon varchar,
    program_ns varchar,
    program_dll varchar,
    program_instance varchar,
    program_creator varchar,
    program_parameter varchar,
    program_description varchar,
    program_isdisabled boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_groupuser (
    group_id bigint,
    username bpchar,
    PRIMARY KEY (group_id, username)
);
CREATE TABLE IF NOT EXISTS master_groupprogram (
    group_id bigint,
    program_id bigint,
    PRIMARY KEY (group_id, program_id)
);
-- The programs a user holds within one of his groups (uiMstUserProgram).
CREATE TABLE IF NOT EXISTS master_userprogram (
    username bpchar,
    group_id bigint,
    program_id bigint,
    PRIMARY KEY (username, group_id, program_id)
);

-- Group 1 is the administrators' group: every program row, also those the parts add later, is
-- granted to it and to each of its members.
CREATE OR REPLACE FUNCTION master_program_grant() RETURNS trigger LANGUAGE plpgsql AS $$
BEGIN
    INSERT INTO master_groupprogram (group_id, program_id)
        SELECT group_id, NEW.program_id FROM master_group WHERE group_id = 1
        ON CONFLICT DO NOTHING;
    INSERT INTO master_userprogram (username, group_id, program_id)
        SELECT username, group_id, NEW.program_id FROM master_groupuser WHERE group_id = 1
        ON CONFLICT DO NOTHING;
    RETURN NEW;
END
$$;
CREATE OR REPLACE TRIGGER master_program_grant AFTER INSERT ON master_program
    FOR EACH ROW EXECUTE FUNCTION master_program_grant();

-- admin / admin (the 38-character salted MD5 of IXRORA.DataHash.MD5.Encrypt).
INSERT INTO master_user (username, user_password, user_fullname, user_default_channel_id,
        user_can_change_channel, user_can_browse_channel, systemuser)
    VALUES ('admin', 'BA4173ACA41FDA133D83141162AC42F5ED4E19', 'Administrator', 'HO', true, true, true)
ON CONFLICT DO NOTHING;
INSERT INTO master_group (group_id, group_name, group_description) OVERRIDING SYSTEM VALUE
    VALUES (1, 'Administrator', 'All programs')
ON CONFLICT DO NOTHING;
DO $$ BEGIN PERFORM setval(pg_get_serial_sequence('master_group', 'group_id'), (SELECT max(group_id) FROM master_group)); END $$;
INSERT INTO master_groupuser (group_id, username) VALUES (1, 'admin') ON CONFLICT DO NOTHING;
INSERT INTO master_groupprogram (group_id, program_id) SELECT 1, program_id FROM master_program
ON CONFLICT DO NOTHING;
INSERT INTO master_userprogram (username, group_id, program_id) SELECT 'admin', 1, program_id FROM master_program
ON CONFLICT DO NOTHING;
