-- Part 008_ADM03ORGWS: branch, region and organisation unit masters (uiMstBranch, uiMstRegion,
-- uiMstStrukturunit). The masters themselves are core's tables; levels and cost centres are shared
-- with 009, which loads after this file.
CREATE TABLE IF NOT EXISTS master_costcenter (
    costcenter_id bpchar PRIMARY KEY,
    costcenter_name varchar
);
CREATE TABLE IF NOT EXISTS master_strukturlevel (
    strukturlevel_id bpchar PRIMARY KEY,
    strukturlevel_name varchar
);
CREATE TABLE IF NOT EXISTS master_branchprop (
    branch_id bpchar, branchprop_line bigint, branchprop_number bigint, branchprop_name varchar,
    branchprop_value varchar, branchprop_descr varchar, rowid varchar, PRIMARY KEY (branch_id, branchprop_line)
);
CREATE TABLE IF NOT EXISTS master_regionprop (
    region_id bpchar, regionprop_line bigint, regionprop_number bigint, regionprop_name varchar,
    regionprop_value varchar, regionprop_descr varchar, rowid varchar, PRIMARY KEY (region_id, regionprop_line)
);
CREATE TABLE IF NOT EXISTS master_strukturunitprop (
    strukturunit_id bpchar, strukturunitprop_line bigint, strukturunitprop_number bigint, strukturunitprop_name varchar,
    strukturunitprop_value varchar, strukturunitprop_descr varchar, rowid varchar,
    PRIMARY KEY (strukturunit_id, strukturunitprop_line)
);
CREATE TABLE IF NOT EXISTS master_strukturunitapprovalauth (
    strukturunit_id bpchar, strukturunitapprovalauth_line bigint, strukturunitapprovalauth_type varchar,
    strukturunitapprovalauth_seq bigint, strukturunitapprovalauth_name varchar, strukturunitapprovalauth_position varchar,
    strukturunitapprovalauth_descr varchar, strukturunitapprovalauth_value bigint, strukturunitapprovalauth_date datetime,
    strukturunitapprovalauth_isdisabled boolean DEFAULT false, strukturunitapprovalauth_header varchar,
    strukturunitapprovalauth_minvalues numeric(18, 2), strukturunitapprovalauth_maxvalues numeric(18, 2), username varchar,
    PRIMARY KEY (strukturunit_id, strukturunitapprovalauth_line)
);

-- Lists (clsDataset columns), in tree order; combos with the group flag as 0/1.
CREATE OR REPLACE VIEW adm03_MstBranch_Select AS
    SELECT branch_id, branch_name, branch_address, branch_city, branch_telp, branch_isdisabled, branch_type, branch_isgroup,
           branch_parent, branch_path, branch_createby, branch_createdate, branch_modifyby, branch_modifydate, branch_extid, rowid
    FROM master_branch ORDER BY COALESCE(branch_path, rpad(branch_id, 7)), branch_id;
CREATE OR REPLACE VIEW adm03_MstStrukturunit_Select AS
    SELECT strukturunit_id, strukturunit_name, strukturunit_nameshort, strukturunit_namereport, strukturunit_pic,
           strukturunit_parent, strukturunit_path, strukturunit_isgroup, strukturunit_isdisabled, strukturunit_createby,
           strukturunit_createdate, strukturunit_modifyby, strukturunit_modifydate, strukturlevel_id AS strukturunitlevel_id,
           costcenter_id AS strukturunitcostcenter_id, rowid
    FROM master_strukturunit ORDER BY COALESCE(strukturunit_path, rpad(strukturunit_id, 7)), strukturunit_id;
CREATE OR REPLACE VIEW adm03_MstBranch_SelectComboDefault AS
    SELECT branch_id, branch_name, branch_isgroup::int AS branch_isgroup FROM master_branch
    ORDER BY COALESCE(branch_path, rpad(branch_id, 7));
CREATE OR REPLACE VIEW adm03_MstRegion_SelectComboDefault AS
    SELECT region_id, region_name, strukturunit_id, region_isgroup::int AS region_isgroup FROM master_region
    ORDER BY COALESCE(region_path, rpad(region_id, 5));
CREATE OR REPLACE VIEW adm03_MstStrukturunit_SelectComboLevel AS
    SELECT strukturlevel_id, strukturlevel_name FROM master_strukturlevel ORDER BY strukturlevel_id;
CREATE OR REPLACE VIEW adm03_MstStrukturunit_SelectComboCostCenter AS
    SELECT costcenter_id, costcenter_name FROM master_costcenter ORDER BY costcenter_id;
CREATE OR REPLACE VIEW adm03_MstUser_SelectComboDefault AS
    SELECT username, COALESCE(user_fullname, username) AS username_name FROM master_user ORDER BY username;

-- uiMstRegion's stored procedures. adm03_MstRegion_Select also serves DataFill, which passes the
-- criteria alone (then it arrives as the first argument).
CREATE OR REPLACE FUNCTION adm03_MstRegion_Select(channel_id text, criteria text DEFAULT NULL)
RETURNS SETOF master_region LANGUAGE plpgsql AS $$
BEGIN
    criteria := CASE WHEN criteria IS NULL THEN channel_id ELSE criteria END;
    RETURN QUERY EXECUTE 'SELECT * FROM master_region'
        || CASE WHEN COALESCE(criteria, '') = '' THEN '' ELSE ' WHERE ' || criteria END
        || ' ORDER BY COALESCE(region_path, rpad(region_id, 5)), region_id';
END $$;
CREATE OR REPLACE FUNCTION adm03_MstRegionprop_Select(channel_id text, criteria text)
RETURNS SETOF master_regionprop LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_regionprop'
        || CASE WHEN COALESCE(criteria, '') = '' THEN '' ELSE ' WHERE ' || criteria END || ' ORDER BY regionprop_line';
END $$;
-- Every branch, selected where it is linked to the region.
CREATE OR REPLACE FUNCTION adm03_MstRegion_SelectBranch(p_region_id text)
RETURNS TABLE (selected boolean, region_id varchar, branch_id varchar, branch_name varchar, regionbranch_codes varchar,
               regionbranch_codesal varchar, regionbranch_codeh varchar, regionbranch_codel varchar, regionbranch_pic varchar,
               regionbranch_telp varchar, regionbranch_modem varchar, regionbranch_isdisabled boolean, rowid varchar)
LANGUAGE sql AS $$
    SELECT l.branch_id IS NOT NULL, p_region_id::varchar, b.branch_id::varchar, b.branch_name, l.regionbranch_codes,
           l.regionbranch_codesal, l.regionbranch_codeh, l.regionbranch_codel, l.regionbranch_pic, l.regionbranch_telp,
           l.regionbranch_modem, COALESCE(l.regionbranch_isdisabled, false), l.rowid
    FROM master_branch b LEFT JOIN master_regionbranch l ON l.branch_id = b.branch_id AND l.region_id = p_region_id
    ORDER BY COALESCE(b.branch_path, rpad(b.branch_id, 7)), b.branch_id;
$$;
-- The region's path: its parent's path and its own id, five characters a level.
CREATE OR REPLACE FUNCTION adm03_MstRegion_Path(p_region_id text) RETURNS varchar LANGUAGE sql AS $$
    SELECT COALESCE((SELECT p.region_path FROM master_region r JOIN master_region p ON p.region_id = r.region_parent
                     WHERE r.region_id = p_region_id AND p.region_id <> r.region_id), '') || rpad(p_region_id, 5);
$$;
-- Insert: "#Manual" (or no id) takes the next R0000 number. Returns the saved row.
CREATE OR REPLACE FUNCTION adm03_MstRegion_Insert(p_region_id text, p_region_name text, p_region_nameshort text,
    p_region_isdisabled boolean, p_region_pic text, p_region_isgroup boolean, p_region_parent text, p_region_path text,
    p_region_createby text, p_region_createdate datetime, p_region_modifyby text, p_region_modifydate datetime,
    p_strukturunit_id text, p_region_extid text, p_rowid text)
RETURNS SETOF master_region LANGUAGE plpgsql AS $$
DECLARE id text := p_region_id;
BEGIN
    IF COALESCE(id, '') IN ('', '#Manual') THEN
        SELECT 'R' || lpad((COALESCE(max(substr(region_id, 2)::int), 0) + 1)::text, 4, '0') INTO id
        FROM master_region WHERE region_id ~ '^R[0-9]{4}$';
    END IF;
    INSERT INTO master_region (region_id, region_name, region_nameshort, region_isdisabled, region_pic, region_isgroup,
        region_parent, strukturunit_id, region_extid, region_createby, region_createdate, rowid)
    VALUES (id, p_region_name, p_region_nameshort, p_region_isdisabled, p_region_pic, p_region_isgroup, p_region_parent,
        p_strukturunit_id, p_region_extid, p_region_createby, now(), p_rowid);
    UPDATE master_region SET region_path = adm03_MstRegion_Path(id) WHERE region_id = id;
    RETURN QUERY SELECT * FROM master_region WHERE region_id = id;
END $$;
CREATE OR REPLACE FUNCTION adm03_MstRegion_Update(p_region_id text, p_region_name text, p_region_nameshort text,
    p_region_isdisabled boolean, p_region_pic text, p_region_isgroup boolean, p_region_parent text, p_region_path text,
    p_region_createby text, p_region_createdate datetime, p_region_modifyby text, p_region_modifydate datetime,
    p_strukturunit_id text, p_region_extid text, p_rowid text)
RETURNS SETOF master_region LANGUAGE plpgsql AS $$
BEGIN
    UPDATE master_region SET region_name = p_region_name, region_nameshort = p_region_nameshort,
        region_isdisabled = p_region_isdisabled, region_pic = p_region_pic, region_isgroup = p_region_isgroup,
        region_parent = p_region_parent, strukturunit_id = p_strukturunit_id, region_extid = p_region_extid,
        region_modifyby = p_region_modifyby, region_modifydate = now(), rowid = p_rowid
    WHERE region_id = p_region_id;
    UPDATE master_region SET region_path = adm03_MstRegion_Path(p_region_id) WHERE region_id = p_region_id;
    RETURN QUERY SELECT * FROM master_region WHERE region_id = p_region_id;
END $$;
CREATE OR REPLACE FUNCTION adm03_MstRegion_Delete(p_region_id text, p_region_name text, p_region_nameshort text,
    p_region_isdisabled boolean, p_region_pic text, p_region_isgroup boolean, p_region_parent text, p_region_path text,
    p_region_createby text, p_region_createdate datetime, p_region_modifyby text, p_region_modifydate datetime,
    p_strukturunit_id text, p_region_extid text, p_rowid text)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_regionprop WHERE region_id = p_region_id;
    DELETE FROM master_regionbranch WHERE region_id = p_region_id;
    DELETE FROM master_region WHERE region_id = p_region_id;
$$;
CREATE OR REPLACE FUNCTION adm03_MstRegionprop_Insert(p_region_id text, p_line bigint, p_number bigint, p_name text,
    p_value text, p_descr text, p_rowid text)
RETURNS SETOF master_regionprop LANGUAGE sql AS $$
    INSERT INTO master_regionprop VALUES (p_region_id, p_line, p_number, p_name, p_value, p_descr, p_rowid) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION adm03_MstRegionprop_Update(p_region_id text, p_line bigint, p_number bigint, p_name text,
    p_value text, p_descr text, p_rowid text)
RETURNS SETOF master_regionprop LANGUAGE sql AS $$
    UPDATE master_regionprop SET regionprop_number = p_number, regionprop_name = p_name, regionprop_value = p_value,
        regionprop_descr = p_descr, rowid = p_rowid
    WHERE region_id = p_region_id AND regionprop_line = p_line RETURNING *;
$$;
CREATE OR REPLACE FUNCTION adm03_MstRegionprop_Delete(p_region_id text, p_line bigint, p_number bigint, p_name text,
    p_value text, p_descr text, p_rowid text)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_regionprop WHERE region_id = p_region_id AND regionprop_line = p_line;
$$;
-- selected links the branch to the region, else unlinks it.
CREATE OR REPLACE FUNCTION adm03_MstRegion_Branch_Attach(p_region_id text, p_branch_id text, p_selected smallint)
RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_regionbranch WHERE region_id = p_region_id AND branch_id = p_branch_id AND p_selected = 0;
    INSERT INTO master_regionbranch (region_id, branch_id) SELECT p_region_id, p_branch_id WHERE p_selected <> 0
    ON CONFLICT DO NOTHING;
$$;

-- Seed: a group and members per master, levels, cost centres, properties, links, approvals.
INSERT INTO master_strukturlevel VALUES ('L3', 'Departemen') ON CONFLICT DO NOTHING;
INSERT INTO master_costcenter VALUES ('CC03', 'Keuangan') ON CONFLICT DO NOTHING;
INSERT INTO master_branch (branch_id, branch_name, branch_city, branch_type, branch_isgroup, branch_parent, branch_path) VALUES
    ('BG01', 'Wilayah Barat', 'Jakarta', 'Wilayah', true, '0', 'BG01   '),
    ('B03', 'Cabang Bogor', 'Bogor', 'Cabang', false, 'BG01', 'BG01   B03    '),
    ('B04', 'Cabang Depok', 'Depok', 'Cabang', false, 'BG01', 'BG01   B04    ')
ON CONFLICT DO NOTHING;
INSERT INTO master_branchprop VALUES ('B03', 10, 1, 'Kode Pos', '16111', 'Kode pos kantor', '') ON CONFLICT DO NOTHING;
INSERT INTO master_region (region_id, region_name, region_nameshort, region_isgroup, region_parent, region_path) VALUES
    ('RG1', 'Jawa', 'JAWA', true, '0', 'RG1  '),
    ('R03', 'Surabaya', 'SBY', false, 'RG1', 'RG1  R03  '),
    ('R04', 'Semarang', 'SMG', false, 'RG1', 'RG1  R04  ')
ON CONFLICT DO NOTHING;
INSERT INTO master_regionprop VALUES ('R03', 10, 1, 'Zona', 'Timur', 'Zona waktu', '') ON CONFLICT DO NOTHING;
INSERT INTO master_regionbranch (region_id, branch_id) VALUES ('R01', 'B01'), ('R03', 'B03') ON CONFLICT DO NOTHING;
INSERT INTO master_strukturunit (strukturunit_id, strukturunit_name, strukturunit_nameshort, strukturunit_namereport,
        strukturunit_isgroup, strukturunit_parent, strukturunit_path, strukturlevel_id, costcenter_id) VALUES
    ('100', 'Direktorat Operasional', 'Dir. Operasional', 'DIREKTORAT OPERASIONAL', true, '0', '100    ', 'L1', 'CC01'),
    ('110', 'Divisi Produksi', 'Div. Produksi', 'DIVISI PRODUKSI', false, '100', '100    110    ', 'L2', 'CC02'),
    ('120', 'Divisi Keuangan', 'Div. Keuangan', 'DIVISI KEUANGAN', false, '100', '100    120    ', 'L2', 'CC03')
ON CONFLICT DO NOTHING;
INSERT INTO master_strukturunitprop VALUES ('110', 10, 1, 'Lokasi', 'Pabrik 1', 'Lokasi kerja', '') ON CONFLICT DO NOTHING;
INSERT INTO master_strukturunitapprovalauth VALUES
    ('110', 10, 'PR', 1, 'Kepala Divisi', 'Manager', 'Persetujuan pembelian', 0, '2024-01-01', false, '', 0, 50000000, 'admin')
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter) VALUES
    ('Organisasi - Branch', 'ADM03ORGWS', 'ADM03ORGWS.dll', 'uiMstBranch', 'CHANNEL=HR'),
    ('Organisasi - Region', 'ADM03ORGWS', 'ADM03ORGWS.dll', 'uiMstRegion', 'CHANNEL=HR'),
    ('Organisasi - Struktur Unit', 'ADM03ORGWS', 'ADM03ORGWS.dll', 'uiMstStrukturunit', 'CHANNEL=HR');
