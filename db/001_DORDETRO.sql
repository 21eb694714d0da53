-- Part 001_DORDETRO: attendance (absence) and overtime by finger id, attendance uploads.
CREATE SEQUENCE IF NOT EXISTS transaction_absence_seq;
CREATE TABLE IF NOT EXISTS transaction_absence (
    absence_id varchar PRIMARY KEY DEFAULT nextval('transaction_absence_seq')::varchar,
    employee_fingerid varchar,
    employee_name varchar,
    absence_date datetime,
    absence_tin varchar,
    absence_tout varchar,
    absence_code varchar,
    overtime numeric(18, 4) DEFAULT 0,
    absence_reason varchar,
    absence_description varchar
);
CREATE SEQUENCE IF NOT EXISTS transaction_absenceovertime_seq;
CREATE TABLE IF NOT EXISTS transaction_absenceovertime (
    absenceovertime_id varchar PRIMARY KEY DEFAULT nextval('transaction_absenceovertime_seq')::varchar,
    absence_id varchar,
    employee_fingerid varchar,
    absenceovertime_date datetime,
    absenceovertime_tin varchar,
    absenceovertime_tout varchar,
    absenceovertime_isholiday boolean DEFAULT false,
    absenceovertime_ismanual boolean DEFAULT false,
    absenceovertime_isverify boolean DEFAULT false,
    absenceovertime_totalovertime numeric(18, 4) DEFAULT 0,
    absenceovertime_durationovertime numeric(18, 4) DEFAULT 0,
    absenceovertime_amountovertime numeric(18, 4) DEFAULT 0
);
-- The outlets' point-of-sale attendance (RetrieveAbsensiPOS).
CREATE TABLE IF NOT EXISTS absensi_pos (
    npp varchar,
    nama varchar,
    tanggalabsen datetime,
    jammasuk varchar,
    jamkeluar varchar
);

-- The attendance period of a month: its first or its last day.
CREATE OR REPLACE FUNCTION dbo.f_absenceperiod(month integer, year integer, kind varchar) RETURNS date
    LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE WHEN kind = 'start date' THEN make_date(year, month, 1)
                ELSE (make_date(year, month, 1) + interval '1 month' - interval '1 day')::date END $$;

-- Employees (the list of uiTrnAbsence and uiTrnOvertime).
CREATE OR REPLACE VIEW absTrnAbsenceSearch_SelectWS AS
    SELECT * FROM master_employee ORDER BY employee_id;
-- The lists' criteria cast employee_fingerid of employees and of their attendance to bigint, which SQL Server does with
-- an empty id too (as 0); PostgreSQL refuses '', so an employee or an attendance row saved without a finger id keeps
-- NULL, which matches none.
CREATE OR REPLACE FUNCTION master_employee_fingerid() RETURNS trigger LANGUAGE plpgsql AS $$
BEGIN
    NEW.employee_fingerid := nullif(trim(NEW.employee_fingerid), '');
    RETURN NEW;
END
$$;
CREATE OR REPLACE TRIGGER master_employee_fingerid BEFORE INSERT OR UPDATE ON master_employee
    FOR EACH ROW EXECUTE FUNCTION master_employee_fingerid();
CREATE OR REPLACE TRIGGER transaction_absence_fingerid BEFORE INSERT OR UPDATE ON transaction_absence
    FOR EACH ROW EXECUTE FUNCTION master_employee_fingerid();
-- Attendance rows with their employee (uiTrnAbsenceSearch).
CREATE OR REPLACE VIEW absTrnAbsenceSearch2_SelectWS AS
    SELECT a.absence_id, a.employee_fingerid, coalesce(e.employee_name, a.employee_name) AS employee_name, a.absence_date,
           a.absence_tin, a.absence_tout, a.absence_code, a.overtime, a.absence_reason, a.absence_description,
           e.employee_id, e.employee_personalid, e.division_id, e.office_id, e.position_id, e.unit_id, e.department_id,
           e.company_id, e.grade_id, row_number() OVER (ORDER BY a.absence_date, a.absence_id) AS row
    FROM transaction_absence a LEFT JOIN master_employee e ON trim(e.employee_fingerid) = trim(a.employee_fingerid)
    ORDER BY a.absence_date, a.absence_id;

INSERT INTO transaction_absence (employee_fingerid, employee_name, absence_date, absence_tin, absence_tout, absence_code)
SELECT f, n, date_trunc('month', now()) + d * interval '1 day', '08:00', '17:00', 'HK'
FROM (VALUES ('1001', 'Budi Santoso'), ('1002', 'Siti Rahayu')) AS e (f, n), generate_series(0, 2) AS d;
INSERT INTO transaction_absenceovertime (employee_fingerid, absenceovertime_date, absenceovertime_tin, absenceovertime_tout,
                                         absenceovertime_totalovertime, absenceovertime_durationovertime)
VALUES ('1001', date_trunc('month', now()), '17:00', '19:00', 2, 2);
INSERT INTO absensi_pos (npp, nama, tanggalabsen, jammasuk, jamkeluar) VALUES
    ('2001', 'Andi Outlet', date '2024-03-04', '09:00 ', '18:00 '),
    ('2002', 'Rina Outlet', date '2024-03-05', '10:00', '19:00'),
    ('2001', 'Andi Outlet', date '2024-04-01', '09:00', '18:00');

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter) VALUES
    ('Absence Transaction', 'DORDETRO', 'DORDETRO.dll', 'uiTrnAbsence', 'Company=C01;CHANNEL=TTV'),
    ('Absence Search', 'DORDETRO', 'DORDETRO.dll', 'uiTrnAbsenceSearch', 'Company=C01;CHANNEL=TTV'),
    ('Overtime Transaction', 'DORDETRO', 'DORDETRO.dll', 'uiTrnOvertime', 'Company=C01;CHANNEL=TTV'),
    ('Absence Upload Outlet', 'DORDETRO', 'DORDETRO.dll', 'uiTrnAbsenceOutlet', 'Company=C01;CHANNEL=TTV'),
    ('Absence Upload', 'DORDETRO', 'DORDETRO.dll', 'uiTrnAbsenceUpload', 'Company=C01;CHANNEL=TTV'),
    ('Absence Upload 2', 'DORDETRO', 'DORDETRO.dll', 'uiTrnAbsenceUploadV2', 'Company=C01;CHANNEL=ZALRIMEX'),
    ('Upload Data', 'DORDETRO', 'DORDETRO.dll', 'uiUploadData', '');
