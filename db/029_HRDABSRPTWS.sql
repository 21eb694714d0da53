-- Part 029_HRDABSRPTWS: attendance reports (uiRptAbsensi, uiRptAbsensiByCriteria) over 001's
-- transaction_absence, read by the web methods RetrieveReportAbsensi/RetrieveReportAbsensiByCriteria.

-- One row per absence row with its employee, organisation names and the shift 012's roster gives
-- the employee on that day; telat = minutes clocked in after the shift start (0 without a shift or on a
-- day off, a shift whose start equals its end).
CREATE OR REPLACE VIEW hrdabs_absence_report AS
    SELECT x.*, CASE WHEN coalesce(x.absence_tin, '') = '' THEN 'Tidak Hadir'
                     WHEN x.telat > 0 THEN 'Terlambat' ELSE 'Hadir' END AS status_absen
    FROM (SELECT a.absence_id, a.absence_date, a.absence_tin, a.absence_tout, a.absence_code, a.absence_reason,
                 e.employee_id, e.employee_personalid, coalesce(e.employee_name, a.employee_name) AS employee_name,
                 e.division_id, e.department_id, e.unit_id, v.division_name, d.department_name, u.unit_name,
                 p.position_name, s.shift_starttime, s.shift_endtime,
                 CASE WHEN a.absence_tin ~ '^\d{1,2}:\d{2}' AND s.shift_starttime ~ '^\d{1,2}:\d{2}'
                      AND s.shift_starttime IS DISTINCT FROM s.shift_endtime
                      THEN greatest(0, extract(epoch FROM a.absence_tin::time - s.shift_starttime::time) / 60)::integer
                      ELSE 0 END AS telat
          FROM transaction_absence a
          LEFT JOIN master_employee e ON trim(e.employee_fingerid) = trim(a.employee_fingerid)
          LEFT JOIN master_division v ON v.division_id = e.division_id
          LEFT JOIN master_department d ON d.department_id = e.department_id
          LEFT JOIN master_unit u ON u.unit_id = e.unit_id
          LEFT JOIN master_position p ON p.position_id = e.position_id
          LEFT JOIN master_employeeshiftdetil r ON r.employee_id = e.employee_id
                AND r.employeeshift_year = extract(year FROM a.absence_date)::text
                AND r.employeeshift_month = extract(month FROM a.absence_date)::text
          LEFT JOIN master_shift s ON trim(s.shift_id) = trim(to_jsonb(r) ->> ('employeeshift_' || extract(day FROM a.absence_date)::integer))
         ) x;

-- 4-6 March 2024: both seeded employees on the morning shift (07:00) but Budi's day off (L) on the 4th, Siti late on the 5th.
INSERT INTO master_employeeshiftdetil (employee_id, employeeshift_year, employeeshift_month, employeeshift_4, employeeshift_5, employeeshift_6)
SELECT e, '2024', '3', CASE WHEN e = 'E0001' THEN 'L' ELSE 'P' END, 'P', 'P' FROM (VALUES ('E0001'), ('E0002')) AS seed (e)
WHERE NOT EXISTS (SELECT 1 FROM master_employeeshiftdetil WHERE employee_id = e AND employeeshift_year = '2024' AND employeeshift_month = '3');
INSERT INTO transaction_absence (employee_fingerid, employee_name, absence_date, absence_tin, absence_tout, absence_code, absence_reason)
SELECT f, n, make_date(2024, 3, d), CASE WHEN f = '1002' AND d = 5 THEN '07:25' ELSE '06:55' END, '15:05', 'HK', NULL
FROM (VALUES ('1001', 'Budi Santoso'), ('1002', 'Siti Rahayu')) AS e (f, n), generate_series(4, 6) AS d
WHERE NOT EXISTS (SELECT 1 FROM transaction_absence WHERE employee_fingerid = f AND absence_date = make_date(2024, 3, d));

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Laporan Absensi', 'HRDABSRPTWS', 'HRDABSRPTWS.dll', 'uiRptAbsensi', 'CHANNEL=HO'),
       ('Laporan Absensi per Kriteria', 'HRDABSRPTWS', 'HRDABSRPTWS.dll', 'uiRptAbsensiByCriteria', 'CHANNEL=HO');
