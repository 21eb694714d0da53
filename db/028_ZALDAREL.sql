-- Part 028_ZALDAREL: training master with its detail lines (uiMstTraining); its uiMstComponent
-- uses 007's component schema.
CREATE SEQUENCE IF NOT EXISTS master_training_seq;
CREATE TABLE IF NOT EXISTS master_training (
    training_id varchar PRIMARY KEY,
    training_name varchar,
    training_hour integer DEFAULT 0,
    training_vendor varchar,
    training_trainer varchar,
    training_materi varchar,
    training_location varchar,
    training_date datetime,
    training_point varchar,
    training_result varchar,
    training_createby varchar,
    training_createdate datetime,
    training_modifyby varchar,
    training_modifydate datetime,
    company_id varchar
);
CREATE TABLE IF NOT EXISTS master_trainingdetail (
    rowid varchar PRIMARY KEY DEFAULT gen_random_uuid()::varchar,
    training_id varchar REFERENCES master_training ON DELETE CASCADE,
    trainingdetail_line integer,
    trainingdetail_name varchar,
    trainingdetail_value varchar,
    trainingdetail_descr varchar
);

-- The list (DataFill, criteria "") and the OleDb open (criteria training_id='x').
CREATE OR REPLACE FUNCTION gcMstTraining_Select(criteria text) RETURNS SETOF master_training
    LANGUAGE plpgsql STABLE AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_training WHERE ' || coalesce(nullif(criteria, ''), 'true') || ' ORDER BY training_id';
END $$;
CREATE OR REPLACE FUNCTION gcMstTrainingdetail_Select(criteria text)
    RETURNS TABLE (training_id varchar, trainingdetail_line integer, trainingdetail_name varchar, trainingdetail_value varchar,
                   trainingdetail_descr varchar, rowid varchar)
    LANGUAGE plpgsql STABLE AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT training_id, trainingdetail_line, trainingdetail_name, trainingdetail_value, trainingdetail_descr, rowid '
        || 'FROM master_trainingdetail WHERE ' || coalesce(nullif(criteria, ''), 'true') || ' ORDER BY trainingdetail_line';
END $$;

-- Insert: a blank id gets the next number.
CREATE OR REPLACE FUNCTION gcMstTraining_Insert(p_id varchar, p_name varchar, p_hour integer, p_vendor varchar, p_trainer varchar,
        p_materi varchar, p_location varchar, p_date datetime, p_point varchar, p_result varchar, p_createby varchar,
        p_createdate datetime, p_modifyby varchar, p_modifydate datetime, p_company varchar)
    RETURNS SETOF master_training LANGUAGE sql AS $$
    INSERT INTO master_training VALUES (coalesce(nullif(p_id, ''), nextval('master_training_seq')::varchar), p_name, p_hour,
           p_vendor, p_trainer, p_materi, p_location, p_date, p_point, p_result, p_createby, now(), p_modifyby, p_modifydate, p_company)
    RETURNING *
$$;
CREATE OR REPLACE FUNCTION gcMstTraining_Update(p_id varchar, p_name varchar, p_hour integer, p_vendor varchar, p_trainer varchar,
        p_materi varchar, p_location varchar, p_date datetime, p_point varchar, p_result varchar, p_createby varchar,
        p_createdate datetime, p_modifyby varchar, p_modifydate datetime, p_company varchar)
    RETURNS SETOF master_training LANGUAGE sql AS $$
    UPDATE master_training SET training_name = p_name, training_hour = p_hour, training_vendor = p_vendor,
           training_trainer = p_trainer, training_materi = p_materi, training_location = p_location, training_date = p_date,
           training_point = p_point, training_result = p_result, training_modifyby = p_modifyby, training_modifydate = now(),
           company_id = p_company
    WHERE training_id = p_id RETURNING *
$$;
CREATE OR REPLACE FUNCTION gcMstTraining_Delete(p_id varchar, p_name varchar, p_hour integer, p_vendor varchar, p_trainer varchar,
        p_materi varchar, p_location varchar, p_date datetime, p_point varchar, p_result varchar, p_createby varchar,
        p_createdate datetime, p_modifyby varchar, p_modifydate datetime, p_company varchar)
    RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_training WHERE training_id = p_id
$$;

-- Detail lines: new ones get a rowid, changed and deleted ones are found by it.
CREATE OR REPLACE FUNCTION gcMstTrainingdetail_Insert(p_training varchar, p_line integer, p_name varchar, p_value varchar,
        p_descr varchar, p_rowid varchar)
    RETURNS SETOF master_trainingdetail LANGUAGE sql AS $$
    INSERT INTO master_trainingdetail VALUES (coalesce(nullif(p_rowid, ''), gen_random_uuid()::varchar), p_training, p_line, p_name,
           p_value, p_descr)
    RETURNING *
$$;
CREATE OR REPLACE FUNCTION gcMstTrainingdetail_Update(p_training varchar, p_line integer, p_name varchar, p_value varchar,
        p_descr varchar, p_rowid varchar)
    RETURNS SETOF master_trainingdetail LANGUAGE sql AS $$
    UPDATE master_trainingdetail SET trainingdetail_line = p_line, trainingdetail_name = p_name, trainingdetail_value = p_value,
           trainingdetail_descr = p_descr
    WHERE rowid = p_rowid RETURNING *
$$;
CREATE OR REPLACE FUNCTION gcMstTrainingdetail_Delete(p_training varchar, p_line integer, p_name varchar, p_value varchar,
        p_descr varchar, p_rowid varchar)
    RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_trainingdetail WHERE rowid = p_rowid
$$;

INSERT INTO master_training (training_id, training_name, training_hour, training_vendor, training_trainer, training_materi,
                             training_location, training_date, training_createby, training_createdate, company_id) VALUES
    ('TR01', 'Dasar K3', 8, 'Lembaga K3', 'Budi', 'Keselamatan kerja', 'Jakarta', '2024-02-05', 'admin', now(), 'C01'),
    ('TR02', 'Excel Lanjut', 16, 'Pusat Komputer', 'Sari', 'Pivot dan makro', 'Bandung', '2024-03-11', 'admin', now(), 'C01')
ON CONFLICT DO NOTHING;
INSERT INTO master_trainingdetail (training_id, trainingdetail_line, trainingdetail_name, trainingdetail_value, trainingdetail_descr)
SELECT t, l, n, v, d FROM (VALUES ('TR01', 10, 'Sesi', '1', 'Teori'), ('TR01', 20, 'Sesi', '2', 'Praktik'),
                                  ('TR02', 10, 'Modul', 'A', 'Pivot')) AS seed (t, l, n, v, d)
WHERE NOT EXISTS (SELECT 1 FROM master_trainingdetail);

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter) VALUES
    ('Master Component', 'ZALDAREL', 'ZALDAREL.dll', 'uiMstComponent', 'Company=C01;CHANNEL=HR'),
    ('Master Training', 'ZALDAREL', 'ZALDAREL.dll', 'uiMstTraining', 'Company=C01;CHANNEL=TTV');
