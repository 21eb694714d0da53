-- Part 038_CALBETIA: premium (tax item) lines per employee and month (uiMstEmployeepremi,
-- clsDataset.CreateTblMstItempajak). The employee list, combos and payroll months are 000's and 002's.
CREATE TABLE IF NOT EXISTS master_itempajak (
    employee_id bpchar NOT NULL,
    tahun varchar NOT NULL,
    bulan varchar NOT NULL,
    item varchar NOT NULL,
    amount numeric(18,2) DEFAULT 0,
    itempajak_createby varchar, itempajak_createdate datetime, itempajak_modifyby varchar, itempajak_modifydate datetime,
    PRIMARY KEY (employee_id, tahun, bulan, item)
);

INSERT INTO master_itempajak (employee_id, tahun, bulan, item, amount, itempajak_createby, itempajak_createdate)
VALUES ('E0001', '2024', '1', 'Premi Hadir', 200000, 'admin', '2024-02-01') ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter) VALUES
    ('Master Premi', 'CALBETIA', 'CALBETIA.dll', 'uiMstEmployeepremi', 'company=C01;CHANNEL=BR');
