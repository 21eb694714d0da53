-- Part 040_TELTETRA: monthly attendance recap (uiRptAbsen) and task incentive (uiRptInsentif)
-- reports over 002's master_absen and master_insentif, read by the web methods
-- RetrieveReportAbsen/RetrieveReportInsentif.

-- A recap month row (keyed by the employee id, as 002 saves it) with the employee's NIK and names.
CREATE OR REPLACE VIEW teltetra_absen_report AS
    SELECT a.*, e.employee_personalid AS nik, e.employee_name, e.department_id, e.unit_id,
           p.position_name, d.department_name, u.unit_name
    FROM master_absen a
    LEFT JOIN master_employee e ON e.employee_id = a.employee_personalid
    LEFT JOIN master_position p ON p.position_id = e.position_id
    LEFT JOIN master_department d ON d.department_id = e.department_id
    LEFT JOIN master_unit u ON u.unit_id = e.unit_id;

-- An incentive month row with the employee's organisation (the row's own division, unit and
-- position where it holds them); the ids are bpchar, so the screen's 'DIV1 ' matches as on SQL Server.
CREATE OR REPLACE VIEW teltetra_insentif_report AS
    SELECT x.*, v.division_name, u.unit_name, p.position_name
    FROM (SELECT i.employee_id, i.tahun, i.bulan, i.jml_tugas, i.insentif, i.keterangan,
                 e.employee_personalid, e.employee_name, e.company_id, e.office_id, e.department_id,
                 coalesce(i.division_id, e.division_id) AS division_id, coalesce(i.unit_id, e.unit_id) AS unit_id,
                 coalesce(i.position_id, e.position_id) AS position_id
          FROM master_insentif i LEFT JOIN master_employee e ON e.employee_id = i.employee_id) x
    LEFT JOIN master_division v ON v.division_id = x.division_id
    LEFT JOIN master_unit u ON u.unit_id = x.unit_id
    LEFT JOIN master_position p ON p.position_id = x.position_id;

-- March 2024 for both seeded employees.
INSERT INTO master_absen (employee_personalid, tahun, bulan, salary_id, hdr, sakit, izin, jmljamlembur, absen_createby, absen_createdate)
VALUES ('E0001', '2024', '3', 'S01', 20, 1, 0, 6, 'admin', '2024-04-01'),
       ('E0002', '2024', '3', 'S02', 19, 0, 2, 4, 'admin', '2024-04-01')
ON CONFLICT DO NOTHING;
INSERT INTO master_insentif (employee_id, tahun, bulan, jml_tugas, insentif, keterangan, insentif_createby, insentif_createdate)
VALUES ('E0001', '2024', '3', 4, 200000, 'Tugas luar', 'admin', '2024-04-01'),
       ('E0002', '2024', '3', 2, 100000, 'Tugas luar', 'admin', '2024-04-01')
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Laporan Rekap Absen', 'TELTETRA', 'TELTETRA.dll', 'uiRptAbsen', 'CHANNEL=HO'),
       ('Laporan Insentif', 'TELTETRA', 'TELTETRA.dll', 'uiRptInsentif', 'CHANNEL=HO');
