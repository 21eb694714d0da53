-- Part 018_ZALTEBEX: PKWT (fixed-term contract) documents per department with a line per employee (uiTrnpkwt).
CREATE SEQUENCE IF NOT EXISTS trn_pkwt_seq;
CREATE TABLE IF NOT EXISTS trn_pkwt (
    pkwt_id varchar PRIMARY KEY DEFAULT 'PKWT' || lpad(nextval('trn_pkwt_seq')::text, 5, '0'),
    pkwt_date datetime,
    pkwt_desc varchar,
    department_id bpchar,
    pkwt_createdate datetime,
    pkwt_createby varchar,
    pkwt_modifydate datetime,
    pkwt_modifyby varchar
);
CREATE TABLE IF NOT EXISTS trn_pkwtdetail (
    pkwt_id varchar REFERENCES trn_pkwt ON DELETE CASCADE,
    pkwtdetail_line integer,
    employee_personalid bpchar,
    pkwtdetail_name varchar,
    pkwtdetail_in datetime,
    pkwtdetail_out datetime,
    pkwtdetail_descr varchar,
    PRIMARY KEY (pkwt_id, pkwtdetail_line)
);

-- One row per contract line (contracts without lines once), so the list can be searched by NIK.
CREATE OR REPLACE VIEW pkwt_List AS
    SELECT h.*, 3 AS tipe_mail, d.employee_personalid
    FROM trn_pkwt h LEFT JOIN trn_pkwtdetail d ON d.pkwt_id = h.pkwt_id;

-- The list: each contract once that has a row of pkwt_List meeting the criteria.
CREATE OR REPLACE FUNCTION pkwt_SelectWS(criteria text) RETURNS SETOF trn_pkwt AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT h.* FROM trn_pkwt h WHERE EXISTS (SELECT 1 FROM pkwt_List x WHERE x.pkwt_id = h.pkwt_id AND ('
        || coalesce(nullif(criteria, ''), 'true') || ')) ORDER BY h.pkwt_id';
END $$ LANGUAGE plpgsql;

CREATE OR REPLACE VIEW pkwt_SelectPrint AS
    SELECT h.pkwt_id, h.pkwt_date, d.employee_personalid, coalesce(e.employee_name, d.pkwtdetail_name) AS employee_name,
           d.pkwtdetail_in AS start_date, d.pkwtdetail_out AS end_date
    FROM trn_pkwt h JOIN trn_pkwtdetail d ON d.pkwt_id = h.pkwt_id
    LEFT JOIN master_employee e ON e.employee_personalid = d.employee_personalid
    ORDER BY h.pkwt_id, d.pkwtdetail_line;

CREATE OR REPLACE VIEW empMstEmployee_pkwtSelectnew AS
    SELECT employee_id, employee_name, employee_personalid, department_id FROM master_employee ORDER BY employee_id;

INSERT INTO trn_pkwt (pkwt_date, pkwt_desc, department_id, pkwt_createby, pkwt_createdate)
SELECT date '2024-01-02' + n * 7, 'Kontrak batch ' || n, d, 'admin', now()
FROM (VALUES (1, 'DEP1'), (2, 'DEP2'), (3, 'DEP1')) AS seed (n, d);
INSERT INTO trn_pkwtdetail (pkwt_id, pkwtdetail_line, employee_personalid, pkwtdetail_name, pkwtdetail_in, pkwtdetail_out, pkwtdetail_descr)
SELECT h.pkwt_id, 10, e.employee_personalid, e.employee_name, h.pkwt_date, h.pkwt_date + interval '1 year', 'PKWT 1 tahun'
FROM trn_pkwt h JOIN LATERAL (SELECT * FROM master_employee m WHERE m.department_id = h.department_id ORDER BY m.employee_id LIMIT 1) e ON true
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Transaksi PKWT', 'ZALTEBEX', 'ZALTEBEX.dll', 'uiTrnpkwt', 'CHANNEL=BR');
