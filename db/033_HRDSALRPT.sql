-- Part 033_HRDSALRPT: salary recap reports (uiRptRekapGajiAll, uiRptRekapGajiDiv). The month's pay of
-- each employee, read by the web methods RetrieveReportRekapAll/RetrieveReportRekapDiv.
CREATE TABLE IF NOT EXISTS payroll_recap (
    employee_id bpchar,
    payroll_year integer,
    payroll_month integer,
    employeerekening_no varchar,
    gaji_pokok numeric(18, 2) DEFAULT 0,
    uang_lembur numeric(18, 2) DEFAULT 0,
    uang_makan numeric(18, 2) DEFAULT 0,
    uang_transport numeric(18, 2) DEFAULT 0,
    uml numeric(18, 2) DEFAULT 0,
    tunj_jabatan numeric(18, 2) DEFAULT 0,
    tunjangan_kemahalan numeric(18, 2) DEFAULT 0,
    fixed_over_time numeric(18, 2) DEFAULT 0,
    lain_lain_penambah numeric(18, 2) DEFAULT 0,
    kerajinan numeric(18, 2) DEFAULT 0,
    insentif numeric(18, 2) DEFAULT 0,
    premi_rapel numeric(18, 2) DEFAULT 0,
    rapel_upah numeric(18, 2) DEFAULT 0,
    pot_kehadiran numeric(18, 2) DEFAULT 0,
    iuran_koperasi numeric(18, 2) DEFAULT 0,
    koperasi_wajib numeric(18, 2) DEFAULT 0,
    pinjaman numeric(18, 2) DEFAULT 0,
    potongan_lain numeric(18, 2) DEFAULT 0,
    jamsostek numeric(18, 2) DEFAULT 0,
    bpjs numeric(18, 2) DEFAULT 0,
    bpjs_pensiun_kryw numeric(18, 2) DEFAULT 0,
    bpjs_pensiun_prsh numeric(18, 2) DEFAULT 0,
    jkk numeric(18, 2) DEFAULT 0,
    jkm numeric(18, 2) DEFAULT 0,
    jht numeric(18, 2) DEFAULT 0,
    salary_bruto numeric(18, 2) DEFAULT 0,
    biaya_jabatan numeric(18, 2) DEFAULT 0,
    pkp numeric(18, 2) DEFAULT 0,
    pajak numeric(18, 2) DEFAULT 0,
    take_home_pay numeric(18, 2) DEFAULT 0,
    hdr integer DEFAULT 0,
    jmljamlembur numeric(18, 2) DEFAULT 0,
    PRIMARY KEY (employee_id, payroll_year, payroll_month)
);
-- A pay row with the employee's organisation names.
CREATE OR REPLACE VIEW payroll_recap_select AS
    SELECT p.*, e.employee_personalid, e.employee_name, e.employee_entrydate, e.employee_outdate,
           e.division_id, e.department_id, e.unit_id, v.division_name, d.department_name, u.unit_name, o.position_name
    FROM payroll_recap p JOIN master_employee e ON e.employee_id = p.employee_id
    LEFT JOIN master_division v ON v.division_id = e.division_id
    LEFT JOIN master_department d ON d.department_id = e.department_id
    LEFT JOIN master_unit u ON u.unit_id = e.unit_id
    LEFT JOIN master_position o ON o.position_id = e.position_id;

-- January and February 2024 for the two seeded employees (one in each division).
INSERT INTO payroll_recap (employee_id, payroll_year, payroll_month, employeerekening_no, gaji_pokok, uang_lembur,
        uang_makan, uang_transport, tunj_jabatan, kerajinan, iuran_koperasi, jamsostek, bpjs, jkk, jkm, jht,
        salary_bruto, biaya_jabatan, pkp, pajak, take_home_pay, hdr, jmljamlembur)
SELECT e, 2024, m, r, g, 250000 * m, 440000, 220000, t, 100000, 50000, g * 0.02, g * 0.01, g * 0.0024, g * 0.003,
       g * 0.037, g + t + 250000 * m + 760000, 250000, g * 12 - 54000000, p, g + t + 250000 * m + 710000 - g * 0.03 - p, 22 - m, 4 * m
FROM (VALUES ('E0001', '1230001001', 6000000, 500000, 50000), ('E0002', '1230001002', 9000000, 1500000, 225000))
     AS seed (e, r, g, t, p), generate_series(1, 2) AS m
ON CONFLICT DO NOTHING;
-- January of this year too.
INSERT INTO payroll_recap (employee_id, payroll_year, payroll_month, gaji_pokok, take_home_pay)
SELECT e, extract(year FROM now())::int, 1, g, g FROM (VALUES ('E0001', 5000000), ('E0002', 9000000)) AS seed (e, g)
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Rekap Gaji', 'HRDSALRPT', 'HRDSALRPT.dll', 'uiRptRekapGajiAll', 'CHANNEL=HO'),
       ('Rekap Gaji Divisi', 'HRDSALRPT', 'HRDSALRPT.dll', 'uiRptRekapGajiDiv', 'CHANNEL=HO');
