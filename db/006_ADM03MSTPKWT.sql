-- Part 006_ADM03MSTPKWT: the twenty HR master screens (uiMstAbsenceperiod ... uiMstWorkSchemaMonth).
-- Tables follow 007's clsDataset factories; new ids come from one sequence (the screens send "").
CREATE SEQUENCE IF NOT EXISTS seq006_id START 1001;
CREATE TABLE IF NOT EXISTS master_absenceperiod (
    absenceperiod_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    absenceperiod_start varchar,
    absenceperiod_end varchar,
    absenceperiod_year varchar,
    absenceperiod_createdate datetime,
    absenceperiod_modifyby varchar,
    absenceperiod_modifydate datetime,
    absenceperiod_createby varchar,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_allowance (
    allowance_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    allowance_name varchar,
    allowance_description varchar,
    allowance_amount numeric(18,2),
    allowance_isdaily boolean DEFAULT false,
    allowance_createby varchar,
    allowance_createdate datetime,
    allowance_modifyby varchar,
    allowance_modifydate datetime,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_area (
    area_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    area_name varchar,
    area_description varchar,
    area_isdisabled boolean DEFAULT false,
    area_isgroup boolean DEFAULT false,
    area_createby varchar,
    area_createdate datetime,
    area_modifyby varchar,
    area_modifydate datetime,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_location (
    location_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    company_id varchar,
    location_name varchar,
    location_description varchar,
    location_code varchar,
    location_kpp varchar,
    location_createby varchar,
    location_createdate datetime,
    location_modifyby varchar,
    location_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_overtime (
    overtime_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    overtime_name varchar,
    overtime_description varchar,
    overtime_hour1 numeric(18,2),
    overtime_hour2 numeric(18,2),
    overtime_hour3 numeric(18,2),
    overtime_hour4 numeric(18,2),
    overtime_hour5 numeric(18,2),
    overtime_hour6 numeric(18,2),
    overtime_hour7 numeric(18,2),
    overtime_hour8 numeric(18,2),
    overtime_hour9 numeric(18,2),
    overtime_hour10 numeric(18,2),
    overtime_createdate datetime,
    overtime_modifyby varchar,
    overtime_modifydate datetime,
    overtime_createby varchar
);
CREATE TABLE IF NOT EXISTS master_overtimedetail (
    overtimedetail_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    overtime_id varchar,
    overtimedetail_amount numeric(18,2),
    overtimedetail_constanta numeric(18,2),
    overtimedetail_maximum numeric(18,2)
);
CREATE TABLE IF NOT EXISTS master_pkp (
    pkp_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    company_id varchar,
    pkp_name varchar,
    pkp_description varchar,
    pkp_min bigint,
    pkp_max bigint,
    pkp_percentage bigint,
    pkp_amount bigint,
    pkp_createby varchar,
    pkp_createdate datetime,
    pkp_modifyby varchar,
    pkp_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_salaryperiod (
    salaryperiod_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    company_id varchar,
    salaryperiod_tahun bigint,
    salaryperiod_startdate bigint,
    salaryperiod_enddate bigint,
    salaryperiod_createdate datetime,
    salaryperiod_modifyby varchar,
    salaryperiod_modifydate datetime,
    salaryperiod_createby varchar
);
CREATE TABLE IF NOT EXISTS master_shift (
    shift_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    shift_name varchar,
    shift_description varchar,
    shift_starttime varchar,
    shift_endtime varchar,
    shift_isdisabled boolean DEFAULT false,
    shift_isgroup boolean DEFAULT false,
    shift_createdate datetime,
    shift_modifyby varchar,
    shift_modifydate datetime,
    shift_createby varchar,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_thr (
    thr_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    company_id varchar,
    thr_religion varchar,
    thr_date datetime,
    thr_createdate datetime,
    thr_modifyby varchar,
    thr_modifydate datetime,
    thr_createby varchar
);
CREATE TABLE IF NOT EXISTS master_trainingtype (
    trainingtype_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    trainingtype_name varchar,
    trainingtype_description varchar,
    trainingtype_category varchar,
    trainingtype_createby varchar,
    trainingtype_createdate datetime,
    trainingtype_modifyby varchar,
    trainingtype_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_umr (
    umr_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    umr_city varchar,
    umr_year varchar,
    umr_amount numeric(18,2),
    isdisabled boolean DEFAULT false,
    isgroup boolean DEFAULT false,
    createby varchar,
    createdate datetime,
    modifyby varchar,
    modifydate datetime,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_workschemamonth (
    workschemamonth_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    workschemamonth_month bigint,
    workschemamonth_year bigint,
    workschemamonth_createdate datetime,
    workschemamonth_createby varchar,
    workschemamonth_modifydate datetime,
    workschemamonth_modifyby varchar
);
CREATE TABLE IF NOT EXISTS master_workschemamonthdetail (
    workschemamonthdetail_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    workschemamonth_id varchar,
    workschemamonthdetail_date datetime,
    workschemamonthdetail_code varchar,
    workschemamonthdetail_description varchar,
    workschemamonthdetail_createdate datetime,
    workschemamonthdetail_modifyby varchar,
    workschemamonthdetail_modifydate datetime,
    workschemamonthdetail_createby varchar,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_employeetypedetail (
    employeetypedetail_id varchar PRIMARY KEY DEFAULT nextval('seq006_id')::text,
    employeetype_id varchar,
    employeetypedetail_name varchar,
    employeetypedetail_description varchar
);
CREATE TABLE IF NOT EXISTS master_employeepkwt (
    employee_id bpchar PRIMARY KEY,
    employee_periode1 datetime,
    employee_periode2 datetime,
    tipe_mail varchar,
    employee_createby varchar,
    employee_createdate datetime,
    employee_modifyby varchar,
    employee_modifydate datetime
);
-- The org, grade, PTKP, race and place-of-birth masters of other parts: new rows take their id
-- from the sequence too.
ALTER TABLE master_department ALTER COLUMN department_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_division ALTER COLUMN division_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_unit ALTER COLUMN unit_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_grade ALTER COLUMN grade_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_position ALTER COLUMN position_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_ptkp ALTER COLUMN ptkp_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_race ALTER COLUMN race_id SET DEFAULT nextval('seq006_id')::text;
ALTER TABLE master_employeetype ALTER COLUMN employeetype_id SET DEFAULT nextval('seq006_id')::text;
-- 039_REC01HR loads after this file and keeps this table (same columns).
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
ALTER TABLE master_placeofbirth ALTER COLUMN placeofbirth_id SET DEFAULT nextval('seq006_id')::text;

-- The list views (DataFillPage), each ordered for paging.
CREATE OR REPLACE VIEW gcMstAbsencePeriod_SelectWS AS SELECT * FROM master_absenceperiod ORDER BY absenceperiod_id;
CREATE OR REPLACE VIEW gcMstAllowance_SelectWS AS SELECT * FROM master_allowance ORDER BY allowance_id;
CREATE OR REPLACE VIEW gcMstArea_SelectWS AS SELECT * FROM master_area ORDER BY area_id;
CREATE OR REPLACE VIEW gcMstDepartment_SelectWS AS SELECT * FROM master_department ORDER BY department_id;
CREATE OR REPLACE VIEW gcMstDivision_SelectWS AS SELECT * FROM master_division ORDER BY division_id;
CREATE OR REPLACE VIEW gcMstEmployeetype_SelectWS AS SELECT * FROM master_employeetype ORDER BY employeetype_id;
CREATE OR REPLACE VIEW gcMstGrade_SelectWS AS SELECT * FROM master_grade ORDER BY grade_id;
CREATE OR REPLACE VIEW gcMstLocation_SelectWS AS SELECT * FROM master_location ORDER BY location_id;
CREATE OR REPLACE VIEW gcMstOvertime_SelectWS AS SELECT * FROM master_overtime ORDER BY overtime_id;
CREATE OR REPLACE VIEW gcMstPkp_SelectWS AS SELECT * FROM master_pkp ORDER BY pkp_id;
CREATE OR REPLACE VIEW gcMstPlaceofbirth_SelectWS AS SELECT * FROM master_placeofbirth ORDER BY placeofbirth_id;
CREATE OR REPLACE VIEW gcMstPtkp_SelectWS AS SELECT * FROM master_ptkp ORDER BY ptkp_id;
CREATE OR REPLACE VIEW gcMstRace_SelectWS AS SELECT * FROM master_race ORDER BY race_id;
-- The TAHUN search compares the numeric year with LIKE '%..%', as SQL Server converts it implicitly.
CREATE OR REPLACE FUNCTION like006(bigint, text) RETURNS boolean LANGUAGE sql IMMUTABLE AS 'SELECT $1::text LIKE $2';
DO $$ BEGIN
    CREATE OPERATOR ~~ (LEFTARG = bigint, RIGHTARG = text, FUNCTION = like006);
EXCEPTION WHEN duplicate_function THEN NULL;
END $$;
CREATE OR REPLACE VIEW gcMstSalaryperiod_SelectWS AS SELECT * FROM master_salaryperiod ORDER BY salaryperiod_id;
CREATE OR REPLACE VIEW gcMstShift_SelectWS AS SELECT * FROM master_shift ORDER BY shift_id;
-- THR and UMR are searched by NAME and DESCRIPTION too: the religion or city names the row, with its date or year it describes it.
CREATE OR REPLACE VIEW gcMstThr_SelectWS AS
    SELECT *, thr_religion AS thr_name, concat_ws(' ', thr_religion, to_char(thr_date, 'YYYY-MM-DD')) AS thr_description
    FROM master_thr ORDER BY thr_id;
CREATE OR REPLACE VIEW gcMstTraining_SelectWS AS SELECT * FROM master_trainingtype ORDER BY trainingtype_id;
CREATE OR REPLACE VIEW gcMstUmr_SelectWS AS
    SELECT *, umr_city AS umr_name, concat_ws(' ', umr_city, umr_year) AS umr_description FROM master_umr ORDER BY umr_id;
CREATE OR REPLACE VIEW gcMstWorkschemamonth_SelectWS AS SELECT * FROM master_workschemamonth ORDER BY workschemamonth_id;
-- PKWT: the contract periods with the employee's name and organisation.
CREATE OR REPLACE VIEW empMstEmployeepkwt_Select AS
    SELECT p.employee_id, e.employee_name, e.employee_personalid, p.employee_periode1, p.employee_periode2, p.tipe_mail,
           v.division_name, d.department_name, u.unit_name, o.office_name, c.company_name,
           p.employee_createby, p.employee_createdate, p.employee_modifyby, p.employee_modifydate
    FROM master_employeepkwt p JOIN master_employee e ON e.employee_id = p.employee_id
    LEFT JOIN master_division v ON v.division_id = e.division_id LEFT JOIN master_department d ON d.department_id = e.department_id
    LEFT JOIN master_unit u ON u.unit_id = e.unit_id LEFT JOIN master_office o ON o.office_id = e.office_id
    LEFT JOIN master_company c ON c.company_id = e.company_id;
-- The screen's criteria name the employee table as a, or its columns alone.
CREATE OR REPLACE FUNCTION empMstEmployee_Selectpkwt(criteria text) RETURNS SETOF empMstEmployeepkwt_Select
    LANGUAGE plpgsql STABLE AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT s.* FROM empMstEmployeepkwt_Select s'
        || CASE WHEN coalesce(trim(criteria), '') = '' THEN '' ELSE ' WHERE s.employee_id IN (SELECT a.employee_id FROM master_employee a WHERE '
            || criteria || ')' END || ' ORDER BY s.employee_id';
END $$;

INSERT INTO master_absenceperiod (absenceperiod_id, absenceperiod_year, absenceperiod_start, absenceperiod_end, company_id) VALUES
    ('1', '2024', '21', '20', 'C01'), ('2', '2025', '21', '20', 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_allowance (allowance_id, allowance_name, allowance_description, allowance_amount, allowance_isdaily, company_id) VALUES
    ('1', 'Transport', 'Tunjangan transport', 25000, true, 'C01'), ('2', 'Makan', 'Uang makan', 30000, true, 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_area (area_id, area_name, area_description, company_id) VALUES
    ('1', 'Jabodetabek', 'Jakarta dan sekitarnya', 'C01'), ('2', 'Jawa Barat', 'Bandung', 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_location (location_id, location_name, location_description, location_code, location_kpp, company_id) VALUES
    ('1', 'Kantor Pusat', 'Jakarta', 'JKT', 'KPP Jakarta', 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_overtime (overtime_id, overtime_name, overtime_description, overtime_hour1, overtime_hour2, overtime_hour3, overtime_hour4,
    overtime_hour5, overtime_hour6, overtime_hour7, overtime_hour8, overtime_hour9, overtime_hour10) VALUES
    ('1', 'Hari kerja', 'Lembur hari kerja', 1.5, 2, 2, 2, 2, 2, 2, 2, 2, 2) ON CONFLICT DO NOTHING;
INSERT INTO master_overtimedetail (overtimedetail_id, overtime_id, overtimedetail_amount, overtimedetail_constanta, overtimedetail_maximum) VALUES
    ('1', '1', 10000, 1.5, 4) ON CONFLICT DO NOTHING;
INSERT INTO master_pkp (pkp_id, pkp_name, pkp_description, pkp_min, pkp_max, pkp_percentage, pkp_amount, company_id) VALUES
    ('1', 'Lapis 1', 'Sampai 60 juta', 0, 60000000, 5, 0, 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_salaryperiod (salaryperiod_id, salaryperiod_tahun, salaryperiod_startdate, salaryperiod_enddate, company_id) VALUES
    ('1', 2025, 26, 25, 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_shift (shift_id, shift_name, shift_description, shift_starttime, shift_endtime, company_id) VALUES
    ('1', 'Pagi', 'Shift pagi', '07:00:00', '15:00:00', 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_thr (thr_id, thr_religion, thr_date, company_id) VALUES ('1', 'Islam', '2025-03-31', 'C01') ON CONFLICT DO NOTHING;
-- Training types are seeded by 007.
INSERT INTO master_umr (umr_id, umr_city, umr_year, umr_amount, company_id) VALUES
    ('1', 'Jakarta', '2025', 5396761, 'C01'), ('2', 'Bandung', '2025', 4482914, 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_workschemamonth (workschemamonth_id, workschemamonth_month, workschemamonth_year) VALUES
    ('1', 1, 2025) ON CONFLICT DO NOTHING;
INSERT INTO master_employeepkwt (employee_id, employee_periode1, employee_periode2) VALUES
    ('E0002', '2018-07-16', '2019-07-15') ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
SELECT t, 'ADM03MSTPKWT', 'ADM03MSTPKWT.dll', i, 'Company=C01;CHANNEL=HR'
FROM (VALUES ('Master Absence Period', 'uiMstAbsenceperiod'), ('Master Allowance', 'uiMstAllowance'), ('Master Area', 'uiMstArea'),
             ('Master Department', 'uiMstDepartment'), ('Master Division', 'uiMstDivision'), ('Master Employee Type', 'uiMstEmployeetype'),
             ('Master Grade', 'uiMstGrade'), ('Master Location', 'uiMstLocation'), ('Master Overtime', 'uiMstOvertime'),
             ('Master PKP', 'uiMstPkp'), ('Master PKWT', 'uiMstPkwt'), ('Master Place of Birth', 'uiMstPlaceofbirth'),
             ('Master PTKP', 'uiMstPtkp'), ('Master Race', 'uiMstRace'), ('Master Salary Period', 'uiMstSalaryperiod'),
             ('Master Shift', 'uiMstShift'), ('Master THR', 'uiMstThr'), ('Master Training Type', 'uiMstTraining'),
             ('Master UMR', 'uiMstUmr'), ('Master Work Schema', 'uiMstWorkSchemaMonth')) AS p (t, i);

-- The OleDb procedures of the save-before-move path (SaveMaster/SaveDetil): each takes its
-- values by position, in the order the screen adds its parameters, and returns the written row
-- (the adapter copies its columns back, the new id among them). Insert and Update both write
-- the row (a blank id takes the table's default; so does a new detail line's, which the screen
-- numbers 10, 20 ... locally); Delete removes the row of the first value.
CREATE OR REPLACE FUNCTION pkwt006_save(t regclass, k text, names text[], vals text[]) RETURNS jsonb
    LANGUAGE plpgsql AS $$
DECLARE
    v jsonb := '{}';
    cols text;
    upd text;
    r jsonb;
BEGIN
    FOR i IN 1 .. array_length(names, 1) LOOP
        IF names[i] <> k OR coalesce(vals[i], '') <> '' THEN v := v || jsonb_build_object(names[i], vals[i]); END IF;
    END LOOP;
    SELECT string_agg(quote_ident(a.attname), ', '), string_agg('EXCLUDED.' || quote_ident(a.attname), ', ')
        INTO cols, upd FROM pg_attribute a WHERE a.attrelid = t AND a.attnum > 0 AND NOT a.attisdropped AND v ? a.attname::text;
    EXECUTE format('INSERT INTO %s AS x (%s) SELECT %s FROM jsonb_populate_record(NULL::%s, $1) ON CONFLICT (%I) DO UPDATE SET (%s) = ROW(%s) RETURNING to_jsonb(x)',
                   t, cols, cols, t, k, cols, upd) USING v INTO r;
    RETURN r;
END $$;
DO $$
DECLARE p record;
BEGIN
    FOR p IN SELECT * FROM (VALUES
        ('gcMstAbsencePeriod', 'master_absenceperiod', 'absenceperiod_id,company_id,absenceperiod_year,absenceperiod_start,absenceperiod_end,absenceperiod_createdate,absenceperiod_modifyby,absenceperiod_modifydate,absenceperiod_createby'),
        ('gcMstAllowance', 'master_allowance', 'allowance_id,allowance_name,allowance_description,allowance_amount,allowance_isdaily,allowance_createby,allowance_createdate,allowance_modifyby,allowance_modifydate,company_id'),
        ('gcMstArea', 'master_area', 'area_id,area_name,area_description,area_isdisabled,area_isgroup,area_createby,area_createdate,area_modifyby,area_modifydate,company_id'),
        ('gcMstDepartment', 'master_department', 'department_id,company_id,office_id,division_id,department_name,department_description,department_address,department_ext,department_city,department_createdate,department_modifyby,department_modifydate,department_createby'),
        ('gcMstUnit', 'master_unit', 'unit_id,company_id,division_id,department_id,area_id,unit_name,unit_description,unit_city,unit_ext,unit_createby,unit_createdate,unit_modifyby,unit_modifydate'),
        ('gcMstDivision', 'master_division', 'division_id,company_id,office_id,division_name,division_description,division_address,division_city,division_ext,division_createby,division_createdate,division_modifyby,division_modifydate'),
        ('gcMstEmployeetype', 'master_employeetype', 'employeetype_id,employeetype_name,employeetype_description,employeetype_createby,employeetype_createdate,employeetype_modifyby,employeetype_modifydate'),
        ('gcMstEmployeetypedetail', 'master_employeetypedetail', 'employeetypedetail_id,employeetype_id,employeetypedetail_name,employeetypedetail_description'),
        ('gcMstGrade', 'master_grade', 'grade_id,grade_name,grade_description,grade_level,grade_createdate,grade_modifyby,grade_modifydate,grade_createby'),
        ('gcMstPosition', 'master_position', 'position_id,office_id,grade_id,position_name,position_description,position_level'),
        ('gcMstLocation', 'master_location', 'location_id,company_id,location_name,location_description,location_code,location_kpp,location_createby,location_createdate,location_modifyby,location_modifydate'),
        ('gcMstOvertime', 'master_overtime', 'overtime_id,overtime_name,overtime_description,overtime_hour1,overtime_hour2,overtime_hour3,overtime_hour4,overtime_hour5,overtime_hour6,overtime_hour7,overtime_hour8,overtime_hour9,overtime_hour10,overtime_createdate,overtime_modifyby,overtime_modifydate,overtime_createby'),
        ('gcMstOvertimedetail', 'master_overtimedetail', 'overtimedetail_id,overtime_id,overtimedetail_amount,overtimedetail_constanta,overtimedetail_maximum'),
        ('gcMstPkp', 'master_pkp', 'pkp_id,company_id,pkp_name,pkp_description,pkp_min,pkp_max,pkp_percentage,pkp_amount,pkp_createby,pkp_createdate,pkp_modifyby,pkp_modifydate'),
        ('gcMstPlaceofbirth', 'master_placeofbirth', 'placeofbirth_id,company_id,placeofbirth_name,placeofbirth_description,placeofbirth_createby,placeofbirth_createdate,placeofbirth_modifyby,placeofbirth_modifydate'),
        ('gcMstPtkp', 'master_ptkp', 'ptkp_id,company_id,ptkp_name,ptkp_description,ptkp_amount,ptkp_createby,ptkp_createdate,ptkp_modifyby,ptkp_modifydate'),
        ('gcMstRace', 'master_race', 'race_id,race_name,race_description,race_isdisabled,race_isgroup,race_createby,race_createdate,race_modifyby,race_modifydate,company_id'),
        ('gcMstSalaryperiod', 'master_salaryperiod', 'salaryperiod_id,company_id,salaryperiod_tahun,salaryperiod_startdate,salaryperiod_enddate,salaryperiod_createdate,salaryperiod_modifyby,salaryperiod_modifydate,salaryperiod_createby'),
        ('gcMstShift', 'master_shift', 'shift_id,company_id,shift_name,shift_description,shift_starttime,shift_endtime,shift_isdisabled,shift_isgroup,shift_createby,shift_createdate,shift_modifyby,shift_modifydate'),
        ('gcMstThr', 'master_thr', 'thr_id,company_id,thr_religion,thr_date,thr_createdate,thr_modifyby,thr_modifydate,thr_createby'),
        ('gcMstUmr', 'master_umr', 'umr_id,umr_city,umr_year,umr_amount,isdisabled,isgroup,createby,createdate,modifyby,modifydate,company_id'),
        ('gcMstWorkschemamonth', 'master_workschemamonth', 'workschemamonth_id,workschemamonth_month,workschemamonth_year,workschemamonth_createdate,workschemamonth_createby,workschemamonth_modifydate,workschemamonth_modifyby'),
        ('gcMstWorkschemamonthdetail', 'master_workschemamonthdetail', 'workschemamonthdetail_id,workschemamonth_id,workschemamonthdetail_date,workschemamonthdetail_code,workschemamonthdetail_description,workschemamonthdetail_createdate,workschemamonthdetail_modifyby,workschemamonthdetail_modifydate,workschemamonthdetail_createby,company_id')
    ) AS s (proc, tbl, cols) LOOP
        FOR op IN 1 .. 2 LOOP
            EXECUTE format('CREATE OR REPLACE FUNCTION %s(VARIADIC p text[]) RETURNS SETOF %s LANGUAGE sql AS %L',
                p.proc || CASE op WHEN 1 THEN '_Insert' ELSE '_Update' END, p.tbl,
                format('SELECT * FROM jsonb_populate_record(NULL::%s, pkwt006_save(%L, %L, %L, %s))', p.tbl, p.tbl, split_part(p.cols, ',', 1), string_to_array(p.cols, ','),
                       CASE WHEN op = 1 AND p.proc IN ('gcMstEmployeetypedetail', 'gcMstPosition', 'gcMstOvertimedetail', 'gcMstWorkschemamonthdetail') THEN 'ARRAY[NULL::text] || p[2:]' ELSE 'p' END));
        END LOOP;
        EXECUTE format('CREATE OR REPLACE FUNCTION %s(VARIADIC p text[]) RETURNS void LANGUAGE sql AS %L',
            p.proc || '_Delete', format('DELETE FROM %s WHERE %I = p[1]', p.tbl, split_part(p.cols, ',', 1)));
    END LOOP;
END $$;
