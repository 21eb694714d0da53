-- Part 036_RENROVEX: contract articles (pasal) with their numbered description lines (uiRenroVex).
CREATE SEQUENCE IF NOT EXISTS master_pasal_seq;
CREATE TABLE IF NOT EXISTS master_pasal (
    pasal_id varchar PRIMARY KEY DEFAULT 'PS' || lpad(nextval('master_pasal_seq')::text, 4, '0'),
    pasal_name varchar,
    pasal_huruf varchar,
    pasal_descr varchar,
    pasal_createdate datetime,
    pasal_createby varchar,
    pasal_modifydate datetime,
    pasal_modifyby varchar
);
CREATE TABLE IF NOT EXISTS master_pasaldetail (
    pasal_id varchar REFERENCES master_pasal ON DELETE CASCADE,
    pasal_line integer,
    pasal_description varchar,
    pasal_createby varchar,
    pasal_createdate datetime,
    pasal_modifyby varchar,
    pasal_modifydate datetime,
    PRIMARY KEY (pasal_id, pasal_line)
);

CREATE OR REPLACE VIEW Ps_RenroVex_Select AS
    SELECT pasal_id, pasal_name, pasal_huruf, pasal_descr, pasal_createdate, pasal_createby, pasal_modifydate, pasal_modifyby
    FROM master_pasal ORDER BY pasal_id;

INSERT INTO master_pasal (pasal_name, pasal_huruf, pasal_descr, pasal_createby, pasal_createdate)
VALUES ('Masa Kontrak', 'A', 'Jangka waktu perjanjian kerja', 'admin', now()),
       ('Upah', 'B', 'Gaji dan tunjangan', 'admin', now()),
       ('Jam Kerja', 'C', 'Waktu kerja dan lembur', 'admin', now());
INSERT INTO master_pasaldetail (pasal_id, pasal_line, pasal_description, pasal_createby, pasal_createdate)
SELECT pasal_id, l * 10, pasal_name || ' ayat ' || l, 'admin', now() FROM master_pasal, generate_series(1, 2) AS l
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Master Pasal', 'RENROVEX', 'RENROVEX.dll', 'uiRenroVex', 'Company=C01;CHANNEL=HR');
