-- Part 025_HRDEMAILRPTWS: payslip report (uiRptSlipGajiJt), a PDF per employee, e-mail.
-- A period's payroll history: an employee's amount per salary component.
-- The payslip lines as the reports read them (020's and this part's screens): 020's payroll history
-- with the names, mail address and birth date; rowid numbers an employee's lines in a period.
CREATE OR REPLACE VIEW hrdSlipGaji_Select AS
    SELECT h.payroll_id, h.payroll_year, h.payroll_month, h.payroll_year AS payrollhistory_year,
           h.payroll_month AS payrollhistory_month, h.employee_id, h.employee_name, h.employee_personalid,
           e.employee_mail, h.employee_entrydate, h.employee_outdate, e.employee_dateofbirth, h.employee_jamsostek,
           h.bpjs_kesehatan_no, h.division_id, h.division_name, h.department_id, h.department_name, h.unit_id,
           h.unit_name, h.office_id, h.office_name, h.position_id, h.position_name, h.employeerekening_no,
           h.bank_name, h.component_id, h.component_name, h.component_isplus, h.component_istax,
           h.payrollhistory_amount, h.keterangan, h.report_column,
           row_number() OVER (PARTITION BY h.employee_id, h.payroll_year, h.payroll_month ORDER BY h.component_id) AS rowid
    FROM hrdPayrollhistory_Select h JOIN master_employee e ON e.employee_id = h.employee_id;

UPDATE master_employee SET employee_mail = 'budi.santoso@localhost' WHERE employee_id = 'E0001' AND employee_mail IS NULL;
UPDATE master_employee SET employee_mail = 'siti.rahayu@localhost' WHERE employee_id = 'E0002' AND employee_mail IS NULL;
INSERT INTO transaksi_payrollhistory (employee_id, payroll_year, payroll_month, component_id, payrollhistory_amount, keterangan)
SELECT * FROM (VALUES ('E0001', 2025, 1, 1, 5000000, 'Gaji Januari'), ('E0001', 2025, 1, 3, 500000, 'Transport'),
       ('E0002', 2025, 1, 1, 12000000, 'Gaji Januari'), ('E0002', 2025, 1, 2, 3000000, 'Jabatan'),
       ('E0002', 2025, 1, 4, 750000, 'Makan'), ('E0001', 2025, 2, 1, 5000000, 'Gaji Februari'),
       ('E0001', 2025, 2, 3, 500000, 'Transport'), ('E0002', 2025, 2, 1, 12000000, 'Gaji Februari')) AS seed
WHERE NOT EXISTS (SELECT 1 FROM transaksi_payrollhistory WHERE payroll_year = 2025);

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Slip Gaji Email', 'HRDEMAILRPTWS', 'HRDEMAILRPTWS.dll', 'uiRptSlipGajiJt', 'CHANNEL=HO');
