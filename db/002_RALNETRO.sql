-- Part 002_RALNETRO: monthly attendance (uiMstEmployeeabsen) and task incentive (uiMstEmployeeinsentif)
-- lines per employee, the payroll months their saves are checked against, the salary combo, the
-- employee list and the employee picker (dlgSelect_Employee).

-- Attendance month rows (clsDataset.CreateTblMstAbsen + the columns the grid shows); the screen
-- keys them by the employee id, held in employee_personalid.
CREATE TABLE IF NOT EXISTS master_absen (
    employee_personalid bpchar NOT NULL,
    tahun varchar NOT NULL,
    bulan varchar NOT NULL,
    salary_id bpchar,
    dinas numeric(18,2) DEFAULT 0, q numeric(18,2) DEFAULT 0, menit numeric(18,2) DEFAULT 0,
    sakit numeric(18,2) DEFAULT 0, izin numeric(18,2) DEFAULT 0, tk numeric(18,2) DEFAULT 0,
    hdr numeric(18,2) DEFAULT 0, hakcuti numeric(18,2) DEFAULT 0, dipakai numeric(18,2) DEFAULT 0,
    sisacuti numeric(18,2) DEFAULT 0, cuti_tahunan numeric(18,2) DEFAULT 0, cuti_bersama numeric(18,2) DEFAULT 0,
    cuti_extra numeric(18,2) DEFAULT 0, shift numeric(18,2) DEFAULT 0, uangshift numeric(18,2) DEFAULT 0,
    hkx1 numeric(18,2) DEFAULT 0, hkx2 numeric(18,2) DEFAULT 0, hlx2 numeric(18,2) DEFAULT 0,
    hlx3 numeric(18,2) DEFAULT 0, hlx4 numeric(18,2) DEFAULT 0, jmljamlembur numeric(18,2) DEFAULT 0,
    jamuml numeric(18,2) DEFAULT 0, uangmknlembur numeric(18,2) DEFAULT 0,
    absen_createby varchar, absen_createdate datetime, absen_modifyby varchar, absen_modifydate datetime,
    PRIMARY KEY (employee_personalid, tahun, bulan)
);

-- Task incentive month rows (clsDataset.CreateTblInsentif).
CREATE TABLE IF NOT EXISTS master_insentif (
    employee_id bpchar NOT NULL,
    tahun varchar NOT NULL,
    bulan varchar NOT NULL,
    jml_tugas numeric(18,2) DEFAULT 0,
    insentif numeric(18,2) DEFAULT 0,
    keterangan varchar,
    division_id bpchar, unit_id bpchar, position_id bpchar,
    insentif_createby varchar, insentif_createdate datetime, insentif_modifyby varchar, insentif_modifydate datetime,
    PRIMARY KEY (employee_id, tahun, bulan)
);

-- Payroll months: Getblth asks whether an employee (NIK) has payroll for a month, Getpayroll whether
-- a department's month is posted.
CREATE TABLE IF NOT EXISTS payroll_posting (
    tahun varchar NOT NULL,
    bulan varchar NOT NULL,
    department_id bpchar NOT NULL,
    employee_personalid bpchar NOT NULL,
    payroll_posted boolean DEFAULT false,
    PRIMARY KEY (tahun, bulan, department_id, employee_personalid)
);

-- Salary schemes for the attendance grid's salary combo.
CREATE TABLE IF NOT EXISTS master_gaji (
    salary_id bpchar PRIMARY KEY,
    salary_name varchar,
    isdisabled integer DEFAULT 0
);
CREATE OR REPLACE VIEW gc_Mstgaji_SelectComboDefault AS
    SELECT salary_id, salary_name, isdisabled FROM master_gaji ORDER BY salary_id;

-- The employee list (paged) and the employee picker.
CREATE OR REPLACE VIEW empMstEmployee_SelectWS AS
    SELECT * FROM master_employee ORDER BY employee_id;
CREATE OR REPLACE VIEW empMstEmployeeleave_Select AS
    SELECT * FROM master_employee ORDER BY employee_id;

INSERT INTO master_gaji VALUES ('S01', 'Gaji Bulanan', 0), ('S02', 'Gaji Harian', 0) ON CONFLICT DO NOTHING;
INSERT INTO payroll_posting VALUES
    ('2024', '1', 'DEP1', '2015.001', true),
    ('2024', '2', 'DEP1', '2015.001', false),
    ('2024', '2', 'DEP2', '2018.002', false)
ON CONFLICT DO NOTHING;
INSERT INTO master_absen (employee_personalid, tahun, bulan, salary_id, hdr, sakit, absen_createby, absen_createdate)
VALUES ('E0001', '2024', '1', 'S01', 21, 1, 'admin', '2024-02-01') ON CONFLICT DO NOTHING;
INSERT INTO master_insentif (employee_id, tahun, bulan, jml_tugas, insentif, keterangan, insentif_createby, insentif_createdate)
VALUES ('E0001', '2024', '1', 3, 150000, 'Lembur proyek', 'admin', '2024-02-01') ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter) VALUES
    ('Master Employee Absen', 'RALNETRO', 'RALNETRO.dll', 'uiMstEmployeeabsen', 'company=C01;CHANNEL=BR'),
    ('Master Employee Insentif', 'RALNETRO', 'RALNETRO.dll', 'uiMstEmployeeinsentif', 'company=C01;CHANNEL=BR');
