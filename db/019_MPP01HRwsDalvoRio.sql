-- Part 019_MPP01HRwsDalvoRio (the wsDalvoRio proxy): the tables of the web methods served here,
-- one per family, keyed by the call's id. The attendance upload writes 002's master_absen and the
-- salary scheme header is 002's master_gaji.

ALTER TABLE master_absen ADD COLUMN IF NOT EXISTS cuti numeric(18,2) DEFAULT 0;

-- Overtime month rows (tbl_MstLembur), keyed by the employee id as master_absen.
CREATE TABLE IF NOT EXISTS master_lembur (
    employee_personalid bpchar NOT NULL,
    tahun varchar NOT NULL,
    bulan varchar NOT NULL,
    department_id bpchar,
    jmljamlembur numeric(18,2) DEFAULT 0,
    uangmknlembur numeric(18,2) DEFAULT 0,
    lembur_createby varchar, lembur_createdate datetime, lembur_modifyby varchar, lembur_modifydate datetime,
    PRIMARY KEY (employee_personalid, tahun, bulan)
);

-- Attendance input month rows (tbl_InputAbsen).
CREATE TABLE IF NOT EXISTS master_inputabsen (
    employee_id bpchar NOT NULL,
    tahun varchar NOT NULL,
    bulan varchar NOT NULL,
    hdr numeric(18,2) DEFAULT 0, sakit numeric(18,2) DEFAULT 0, izin numeric(18,2) DEFAULT 0,
    tk numeric(18,2) DEFAULT 0, cuti numeric(18,2) DEFAULT 0,
    inputabsen_createby varchar, inputabsen_createdate datetime, inputabsen_modifyby varchar, inputabsen_modifydate datetime,
    PRIMARY KEY (employee_id, tahun, bulan)
);

-- Salary scheme lines (tbl_MstGajiDetil) of 002's master_gaji (tbl_MstGaji).
CREATE TABLE IF NOT EXISTS master_gajidetil (
    gajidetil_id serial PRIMARY KEY,
    salary_id bpchar NOT NULL,
    department_id bpchar,
    unit_id bpchar,
    gajidetil_name varchar,
    gajidetil_amount numeric(18,2) DEFAULT 0
);

-- Employee salaries (tbl_MstSalary).
CREATE TABLE IF NOT EXISTS master_salary (
    salary_id serial PRIMARY KEY,
    employee_id bpchar,
    department_id bpchar,
    unit_id bpchar,
    salary_amount numeric(18,2) DEFAULT 0,
    salary_createby varchar, salary_createdate datetime, salary_modifyby varchar, salary_modifydate datetime
);

-- Manpower planning per unit and month (tbl_MstMpp).
CREATE TABLE IF NOT EXISTS master_mpp (
    mpp_id serial PRIMARY KEY,
    tahun varchar,
    bulan varchar,
    unit_id bpchar,
    mpp_jumlah integer DEFAULT 0,
    mpp_createby varchar, mpp_createdate datetime, mpp_modifyby varchar, mpp_modifydate datetime
);

INSERT INTO master_lembur (employee_personalid, tahun, bulan, department_id, jmljamlembur, uangmknlembur, lembur_createby, lembur_createdate)
VALUES ('E0001', '2024', '1', 'DEP1', 6, 60000, 'admin', '2024-02-01') ON CONFLICT DO NOTHING;
INSERT INTO master_inputabsen (employee_id, tahun, bulan, hdr, sakit, inputabsen_createby, inputabsen_createdate)
VALUES ('E0001', '2024', '1', 21, 1, 'admin', '2024-02-01') ON CONFLICT DO NOTHING;
INSERT INTO master_gajidetil (gajidetil_id, salary_id, department_id, unit_id, gajidetil_name, gajidetil_amount)
VALUES (1, 'S01', 'DEP1', 'UNT1', 'Gaji Pokok', 5000000) ON CONFLICT DO NOTHING;
INSERT INTO master_salary (salary_id, employee_id, department_id, unit_id, salary_amount, salary_createby, salary_createdate)
VALUES (1, 'E0001', 'DEP1', 'UNT1', 5000000, 'admin', '2024-01-01') ON CONFLICT DO NOTHING;
INSERT INTO master_mpp (mpp_id, tahun, bulan, unit_id, mpp_jumlah, mpp_createby, mpp_createdate)
VALUES (1, '2024', '1', 'UNT1', 3, 'admin', '2024-01-01') ON CONFLICT DO NOTHING;
SELECT setval(pg_get_serial_sequence('master_gajidetil', 'gajidetil_id'), greatest(1, (SELECT max(gajidetil_id) FROM master_gajidetil)));
SELECT setval(pg_get_serial_sequence('master_salary', 'salary_id'), greatest(1, (SELECT max(salary_id) FROM master_salary)));
SELECT setval(pg_get_serial_sequence('master_mpp', 'mpp_id'), greatest(1, (SELECT max(mpp_id) FROM master_mpp)));
