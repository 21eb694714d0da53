-- Part 010_GALREZA: project budget tree (uiTrnMaster_Project and its stage screens), templates, progress.
CREATE TABLE IF NOT EXISTS master_project (
    project_id bpchar PRIMARY KEY,
    project_idext varchar,
    project_date datetime,
    project_name varchar,
    project_descr varchar,
    project_createdate datetime,
    project_createby varchar,
    project_modifydate datetime,
    project_modifyby varchar,
    project_isclosed smallint DEFAULT 0,
    project_isgroup boolean DEFAULT false,
    project_datestart datetime,
    project_weight numeric(18, 2) DEFAULT 0,
    project_duration bigint DEFAULT 0,
    project_idr numeric(18, 2) DEFAULT 0,
    project_foreign numeric(18, 2) DEFAULT 0,
    project_foreignrate numeric(18, 2) DEFAULT 0,
    project_path varchar,
    project_parent bpchar,
    project_requirement varchar,
    project_type varchar,
    currency_id bpchar,
    region_id bpchar,
    strukturunit_id bpchar,
    channel_id bpchar,
    project_interval varchar,
    project_qty numeric(18, 2) DEFAULT 0,
    project_unitprice numeric(18, 2) DEFAULT 0,
    project_unitid varchar,
    project_idr_rev1 numeric(18, 2) DEFAULT 0,
    project_foreign_rev1 numeric(18, 2) DEFAULT 0,
    project_foreignrate_rev1 numeric(18, 2) DEFAULT 0,
    project_idr_rev2 numeric(18, 2) DEFAULT 0,
    project_foreign_rev2 numeric(18, 2) DEFAULT 0,
    project_foreignrate_rev2 numeric(18, 2) DEFAULT 0,
    project_isapproved boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_projectprogress (
    project_id bpchar,
    projectprogress_percentage numeric(18, 2) DEFAULT 0,
    projectprogress_date datetime,
    projectprogress_descr varchar,
    projectprogress_createby varchar,
    projectprogress_createdate datetime,
    projectprogress_modifyby varchar,
    projectprogress_modifydate datetime
);
CREATE TABLE IF NOT EXISTS master_projecttemplate (
    projecttemplate_id bpchar PRIMARY KEY,
    projecttemplate_idext varchar,
    projecttemplate_date datetime,
    projecttemplate_name varchar,
    projecttemplate_descr varchar,
    projecttemplate_createdate datetime,
    projecttemplate_createby varchar,
    projecttemplate_modifydate datetime,
    projecttemplate_modifyby varchar,
    projecttemplate_isclosed smallint DEFAULT 0,
    projecttemplate_isgroup boolean DEFAULT false,
    projecttemplate_datestart datetime,
    projecttemplate_duration bigint DEFAULT 0,
    projecttemplate_idr numeric(18, 2) DEFAULT 0,
    projecttemplate_foreign numeric(18, 2) DEFAULT 0,
    projecttemplate_foreignrate numeric(18, 2) DEFAULT 0,
    projecttemplate_path varchar,
    projecttemplate_parent bpchar,
    projecttemplate_requirement varchar,
    projecttemplate_type varchar,
    currency_id bpchar,
    region_id bpchar,
    strukturunit_id bpchar,
    channel_id bpchar,
    projecttemplate_interval varchar,
    projecttemplate_qty numeric(18, 2) DEFAULT 0,
    projecttemplate_unitprice numeric(18, 2) DEFAULT 0,
    projecttemplate_unitid varchar,
    projectprogress_percentage numeric(18, 2) DEFAULT 0,
    projectprogress_date datetime,
    projectprogress_createby varchar,
    projecttemplate_idr_rev1 numeric(18, 2) DEFAULT 0,
    projecttemplate_foreign_rev1 numeric(18, 2) DEFAULT 0,
    projecttemplate_foreignrate_rev1 numeric(18, 2) DEFAULT 0,
    projecttemplate_idr_rev2 numeric(18, 2) DEFAULT 0,
    projecttemplate_foreign_rev2 numeric(18, 2) DEFAULT 0,
    projecttemplate_foreignrate_rev2 numeric(18, 2) DEFAULT 0,
    projecttemplate_isapproved boolean DEFAULT false,
    projectprogress_descr varchar
);
CREATE TABLE IF NOT EXISTS master_currency (
    currency_id bpchar PRIMARY KEY,
    currency_name varchar,
    currency_isdisabled boolean DEFAULT false
);

-- Every node with its finish date, its last progress and its requirements' names.
CREATE OR REPLACE VIEW bgt03_MstProjectProgress_Select AS
    SELECT p.*, p.project_datestart + p.project_duration * interval '1 day' AS project_datefinish,
           COALESCE(g.projectprogress_percentage, 0) AS projectprogress_percentage, g.projectprogress_date,
           COALESCE(g.projectprogress_descr, '') AS projectprogress_descr,
           COALESCE((SELECT string_agg(r.project_name, ';') FROM master_project r
                     WHERE ';' || p.project_requirement || ';' LIKE '%;' || r.project_id || ';%'), '') AS requirement_name
    FROM master_project p
    LEFT JOIN LATERAL (SELECT * FROM master_projectprogress x WHERE x.project_id = p.project_id
                       ORDER BY x.projectprogress_date DESC LIMIT 1) g ON true
    -- Siblings in their index (project_idext, which up/down swaps), then by path.
    ORDER BY CASE WHEN p.project_idext ~ '^[0-9]+$' THEN p.project_idext::bigint END NULLS LAST, p.project_path;
CREATE OR REPLACE VIEW bgt03_MstProject_Select AS SELECT * FROM bgt03_MstProjectProgress_Select;
CREATE OR REPLACE VIEW bgt03_MstProject_SelectWPage AS
    SELECT project_id, project_name FROM master_project WHERE project_parent = '0' ORDER BY project_id;
-- The criteria names the project table as A (A.project_id = '...').
CREATE OR REPLACE FUNCTION bgt03_MstProjectProgress_SelectAll(criteria text)
RETURNS TABLE (project_id bpchar, project_name varchar, projectprogress_percentage numeric, projectprogress_date datetime,
               projectprogress_descr varchar, projectprogress_createby varchar, projectprogress_createdate datetime,
               projectprogress_modifyby varchar, projectprogress_modifydate datetime)
LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT A.project_id, A.project_name, B.projectprogress_percentage, B.projectprogress_date,
        B.projectprogress_descr, B.projectprogress_createby, B.projectprogress_createdate, B.projectprogress_modifyby,
        B.projectprogress_modifydate FROM master_project A JOIN master_projectprogress B ON B.project_id = A.project_id'
        || CASE WHEN COALESCE(criteria, '') = '' THEN '' ELSE ' WHERE ' || criteria END
        || ' ORDER BY B.projectprogress_date';
END $$;
-- The next node id: two letters and eleven digits.
CREATE OR REPLACE VIEW cp_Project_ID AS
    SELECT 'PJ' || lpad((COALESCE(max(substr(project_id, 3)::bigint), 0) + 1)::text, 11, '0') AS projectid
    FROM master_project WHERE project_id ~ '^[A-Z]{2}[0-9]{11}$';
CREATE OR REPLACE VIEW bgt03_MstProjectTemplate_Select AS
    SELECT t.*, t.projecttemplate_datestart + t.projecttemplate_duration * interval '1 day' AS projecttemplate_datefinish
    FROM master_projecttemplate t ORDER BY t.projecttemplate_path;
CREATE OR REPLACE VIEW bgt03_RptBudget_Select AS
    SELECT project_id, project_name, project_path, project_idr, 0::numeric AS actualspk, 0::numeric AS actualpayment
    FROM master_project ORDER BY project_path;
-- adm03_MstStrukturunit_Select: 008 creates it.
-- Currencies the user may use: every enabled currency for every user.
CREATE OR REPLACE VIEW adm03_MstCurrency_Select AS
    SELECT c.currency_id, c.currency_name, u.username FROM master_currency c CROSS JOIN master_user u
    WHERE NOT c.currency_isdisabled;

-- Save Template sends every row as new: insert or replace by id.
CREATE OR REPLACE FUNCTION bgt03_MstProjecttemplate_Insert(
    p_id varchar, p_date datetime, p_name varchar, p_descr varchar, p_idr numeric, p_foreign numeric, p_foreignrate numeric,
    p_createdate datetime, p_createby varchar, p_modifydate datetime, p_modifyby varchar, p_isclosed integer, p_isgroup boolean,
    p_datestart datetime, p_duration integer, p_path varchar, p_parent varchar, p_requirement varchar, p_type varchar,
    p_currency_id varchar, p_region_id varchar, p_strukturunit_id varchar, p_channel_id varchar, p_interval varchar,
    p_qty numeric, p_unitprice numeric, p_unitid varchar, p_progress_percentage numeric, p_progress_date datetime,
    p_progress_createby varchar, p_idext varchar, p_idr_rev1 numeric, p_foreign_rev1 numeric, p_foreignrate_rev1 numeric,
    p_idr_rev2 numeric, p_foreign_rev2 numeric, p_foreignrate_rev2 numeric, p_isapproved boolean, p_progress_descr varchar)
RETURNS integer LANGUAGE sql AS $$
    INSERT INTO master_projecttemplate VALUES (p_id, p_idext, p_date, p_name, p_descr, p_createdate, p_createby, p_modifydate,
        p_modifyby, p_isclosed, p_isgroup, p_datestart, p_duration, p_idr, p_foreign, p_foreignrate, p_path, p_parent,
        p_requirement, p_type, p_currency_id, p_region_id, p_strukturunit_id, p_channel_id, p_interval, p_qty, p_unitprice,
        p_unitid, p_progress_percentage, p_progress_date, p_progress_createby, p_idr_rev1, p_foreign_rev1, p_foreignrate_rev1,
        p_idr_rev2, p_foreign_rev2, p_foreignrate_rev2, p_isapproved, p_progress_descr)
    ON CONFLICT (projecttemplate_id) DO UPDATE SET (projecttemplate_idext, projecttemplate_date, projecttemplate_name,
        projecttemplate_descr, projecttemplate_modifydate, projecttemplate_modifyby, projecttemplate_isgroup,
        projecttemplate_datestart, projecttemplate_duration, projecttemplate_idr, projecttemplate_foreign,
        projecttemplate_foreignrate, projecttemplate_path, projecttemplate_parent, projecttemplate_requirement,
        projecttemplate_type, currency_id, projecttemplate_qty, projecttemplate_unitprice, projecttemplate_unitid)
      = (EXCLUDED.projecttemplate_idext, EXCLUDED.projecttemplate_date, EXCLUDED.projecttemplate_name,
        EXCLUDED.projecttemplate_descr, EXCLUDED.projecttemplate_modifydate, EXCLUDED.projecttemplate_modifyby,
        EXCLUDED.projecttemplate_isgroup, EXCLUDED.projecttemplate_datestart, EXCLUDED.projecttemplate_duration,
        EXCLUDED.projecttemplate_idr, EXCLUDED.projecttemplate_foreign, EXCLUDED.projecttemplate_foreignrate,
        EXCLUDED.projecttemplate_path, EXCLUDED.projecttemplate_parent, EXCLUDED.projecttemplate_requirement,
        EXCLUDED.projecttemplate_type, EXCLUDED.currency_id, EXCLUDED.projecttemplate_qty,
        EXCLUDED.projecttemplate_unitprice, EXCLUDED.projecttemplate_unitid);
    SELECT 1;
$$;

INSERT INTO master_currency (currency_id, currency_name) VALUES ('IDR', 'Rupiah'), ('USD', 'US Dollar')
ON CONFLICT DO NOTHING;
-- project_idext is a node's place among its siblings (Up/Down swap it).
INSERT INTO master_project (project_id, project_idext, project_name, project_date, project_datestart, project_duration, project_path,
        project_parent, project_isgroup, project_idr, currency_id, strukturunit_id, channel_id, project_requirement, project_type)
VALUES ('PJ00000000001', '1', 'Gedung Kantor', now(), now(), 30, 'PJ00000000001', '0', true, 150000000, 'IDR', '10', 'HO', '', ''),
       ('PJ00000000002', '1', 'Pondasi', now(), now(), 10, 'PJ00000000001PJ00000000002', 'PJ00000000001', false, 100000000, 'IDR', '10', 'HO', '', ''),
       ('PJ00000000003', '2', 'Atap', now(), now(), 5, 'PJ00000000001PJ00000000003', 'PJ00000000001', false, 50000000, 'IDR', '10', 'HO', '', '')
ON CONFLICT DO NOTHING;
-- More projects: one to reorder, template and print, two in revision 1 (stage 1 closed).
INSERT INTO master_project (project_id, project_idext, project_name, project_date, project_datestart, project_duration, project_path,
        project_parent, project_isgroup, project_idr, currency_id, strukturunit_id, channel_id, project_requirement, project_type, project_isclosed)
VALUES ('PJ00000000011', '1', 'Gudang', now(), now(), 20, 'PJ00000000011', '0', true, 30000000, 'IDR', '10', 'HO', '', '', 0),
       ('PJ00000000012', '1', 'Lantai', now(), now() + interval '10 days', 5, 'PJ00000000011PJ00000000012', 'PJ00000000011', false, 10000000, 'IDR', '10', 'HO', '', '', 0),
       ('PJ00000000013', '2', 'Dinding', now(), now(), 5, 'PJ00000000011PJ00000000013', 'PJ00000000011', false, 20000000, 'IDR', '10', 'HO', '', '', 0),
       ('PJ00000000021', '1', 'Jalan', now(), now(), 20, 'PJ00000000021', '0', true, 40000000, 'IDR', '10', 'HO', '', '', 1),
       ('PJ00000000022', '1', 'Aspal', now(), now(), 5, 'PJ00000000021PJ00000000022', 'PJ00000000021', false, 40000000, 'IDR', '10', 'HO', '', '', 1),
       ('PJ00000000031', '1', 'Pagar', now(), now(), 20, 'PJ00000000031', '0', true, 5000000, 'IDR', '10', 'HO', '', '', 1),
       ('PJ00000000032', '1', 'Gerbang', now(), now(), 5, 'PJ00000000031PJ00000000032', 'PJ00000000031', false, 5000000, 'IDR', '10', 'HO', '', '', 1)
ON CONFLICT DO NOTHING;
INSERT INTO master_projecttemplate (projecttemplate_id, projecttemplate_name, projecttemplate_date, projecttemplate_datestart,
        projecttemplate_duration, projecttemplate_path, projecttemplate_parent, projecttemplate_isgroup, currency_id,
        projecttemplate_requirement, projecttemplate_type, projectprogress_date)
VALUES ('TP00000000001', 'Rumah', now(), now(), 10, 'TP00000000001', '0', true, 'IDR', '', '', now()),
       ('TP00000000002', 'Pagar', now(), now(), 3, 'TP00000000001TP00000000002', 'TP00000000001', false, 'IDR', '', '', now())
ON CONFLICT DO NOTHING;
INSERT INTO master_projectprogress (project_id, projectprogress_percentage, projectprogress_date, projectprogress_descr, projectprogress_createby, projectprogress_createdate)
VALUES ('PJ00000000002', 40, now(), 'Galian selesai', 'admin', now());

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
SELECT t, 'GALREZA', 'GALREZA.dll', i, 'CHANNEL=HO;ITEMINVENTORYTYPE=AST;ITEMINVENTORYSUBTYPE='
FROM (VALUES ('Master Project', 'uiTrnMaster_Project'), ('Project Budget', 'uiTrnMaster_Project_budget'),
             ('Project Budget Close', 'uiTrnMaster_Project_budget_Close'), ('Project Revision 1', 'uiTrnMaster_project_revisi1'),
             ('Project Revision 1 Close', 'uiTrnMaster_project_revisi1_Close'), ('Project Revision 2', 'uiTrnMaster_project_revisi2'),
             ('Project Revision 2 Close', 'uiTrnMaster_project_revisi2_Close')) AS s (t, i);
