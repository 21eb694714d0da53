-- Part 009_SELTETOR: organisation, partner and security masters.
-- Tables of the masters core lacks (branch, channel, region, unit and the security tables are core's).

CREATE TABLE IF NOT EXISTS master_costcenter (
    costcenter_id bpchar PRIMARY KEY,
    costcenter_name varchar
);
CREATE TABLE IF NOT EXISTS master_currency (
    currency_id bpchar PRIMARY KEY,
    currency_name varchar,
    currency_shortname varchar,
    currency_isdisabled boolean DEFAULT false,
    currency_defaultrate numeric(18, 2)
);
CREATE TABLE IF NOT EXISTS master_rekanantype (
    rekanantype_id bpchar PRIMARY KEY,
    rekanantype_name varchar,
    rekanantype_descr varchar
);
CREATE TABLE IF NOT EXISTS master_strukturlevel (
    strukturlevel_id bpchar PRIMARY KEY,
    strukturlevel_name varchar
);
CREATE TABLE IF NOT EXISTS master_sub1 (
    sub1_id bpchar PRIMARY KEY,
    sub1_name varchar,
    sub1_descr varchar,
    sub1_field1 varchar,
    sub1_field2 varchar,
    sub1_field3 varchar,
    sub1_field4 varchar,
    sub1_isdisabled boolean DEFAULT false
);
CREATE TABLE IF NOT EXISTS master_sub2 (
    sub2_id bpchar PRIMARY KEY,
    sub2_name varchar,
    sub2_descr varchar,
    sub2_field1 varchar,
    sub2_field2 varchar,
    sub2_field3 varchar,
    sub2_field4 varchar,
    sub2_isdisabled boolean DEFAULT false,
    sub1_id bpchar
);
CREATE TABLE IF NOT EXISTS master_rekanan (
    rekanan_id bpchar PRIMARY KEY, rekanan_badanhukum varchar, rekanan_name varchar, rekanan_namereport varchar,
    rekanan_address varchar, rekanan_city varchar, rekanan_telp varchar, rekanan_fax varchar, rekanan_email varchar,
    rekanan_url varchar, rekanan_pkpname varchar, rekanan_taxprefix varchar, rekanan_buyup varchar,
    rekanan_buyupposition varchar, rekanan_buyaddress varchar, rekanan_create_by varchar, rekanan_create_date datetime,
    rekanan_modified_by varchar, rekanan_modified_date datetime, rekanan_isdisabled boolean DEFAULT false,
    rekanantype_id bpchar, taxsign_id varchar
);
-- A new partner comes without an id (uiMstRekanan's id box is read-only): it takes the next RKnn.
CREATE OR REPLACE FUNCTION master_rekanan_nextid() RETURNS bpchar LANGUAGE sql AS $$
    SELECT 'RK' || lpad(n::text, greatest(length(n::text), 2), '0')
    FROM (SELECT coalesce(max(substr(rekanan_id, 3)::int), 0) + 1 AS n FROM master_rekanan WHERE rekanan_id ~ '^RK[0-9]+$') m;
$$;
ALTER TABLE master_rekanan ALTER rekanan_id SET DEFAULT master_rekanan_nextid();
CREATE TABLE IF NOT EXISTS master_rekanancontact (
    rekanan_id bpchar, rekanancontact_line bigint, rekanancontact_name varchar, rekanancontact_hp varchar,
    rekanancontact_telp varchar, rekanancontact_email varchar, PRIMARY KEY (rekanan_id, rekanancontact_line)
);
CREATE TABLE IF NOT EXISTS master_rekananbank (
    rekanan_id bpchar, rekananbank_line bigint, rekananbank_name varchar, rekananbank_rekening varchar,
    rekananbank_accountname varchar, PRIMARY KEY (rekanan_id, rekananbank_line)
);
-- The regions, branches and units a user may work in (uiMstUser), one of each his default.
CREATE TABLE IF NOT EXISTS master_userregion (
    username bpchar, region_id bpchar, userregion_isdefault boolean DEFAULT false, PRIMARY KEY (username, region_id)
);
CREATE TABLE IF NOT EXISTS master_userbranch (
    username bpchar, branch_id bpchar, userbranch_isdefault boolean DEFAULT false, PRIMARY KEY (username, branch_id)
);
CREATE TABLE IF NOT EXISTS master_userstrukturunit (
    username bpchar, strukturunit_id bpchar, userstrukturunit_isdefault boolean DEFAULT false,
    PRIMARY KEY (username, strukturunit_id)
);
-- A renamed user, group or program carries the rows that name it, as references ON UPDATE CASCADE would
-- (arguments: the key column, then those tables); deletes are left as they were.
CREATE OR REPLACE FUNCTION master_key_rename() RETURNS trigger LANGUAGE plpgsql AS $$
DECLARE t text;
BEGIN
    FOREACH t IN ARRAY TG_ARGV[1:] LOOP
        EXECUTE format('UPDATE %1$I SET %2$I = ($2).%2$I WHERE %2$I = ($1).%2$I', t, TG_ARGV[0]) USING OLD, NEW;
    END LOOP;
    RETURN NULL;
END $$;
CREATE OR REPLACE TRIGGER master_user_rename AFTER UPDATE OF username ON master_user FOR EACH ROW
    EXECUTE FUNCTION master_key_rename('username', 'master_groupuser', 'master_userprogram', 'master_userregion', 'master_userbranch', 'master_userstrukturunit');
CREATE OR REPLACE TRIGGER master_group_rename AFTER UPDATE OF group_id ON master_group FOR EACH ROW
    EXECUTE FUNCTION master_key_rename('group_id', 'master_groupuser', 'master_groupprogram', 'master_userprogram');
CREATE OR REPLACE TRIGGER master_program_rename AFTER UPDATE OF program_id ON master_program FOR EACH ROW
    EXECUTE FUNCTION master_key_rename('program_id', 'master_groupprogram', 'master_userprogram');

-- ms_MstX_Select(criteria): the list (DataFill, criteria "") and one record (OleDb, "x_id='...'");
-- ms_MstX_Insert/_Update return the saved row, ms_MstX_Delete takes the same list (only the id used).
CREATE OR REPLACE FUNCTION ms_MstBranch_Select(criteria text) RETURNS SETOF master_branch LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_branch' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY branch_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstChannel_Select(criteria text) RETURNS SETOF master_channel LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_channel' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY channel_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstChannel_Insert(p_channel_id bpchar, p_channel_name varchar, p_channel_number varchar, p_channel_namereport varchar, p_channel_isdisabled boolean) RETURNS SETOF master_channel LANGUAGE sql AS $$
    INSERT INTO master_channel (channel_id, channel_name, channel_number, channel_namereport, channel_isdisabled) VALUES (p_channel_id, p_channel_name, p_channel_number, p_channel_namereport, p_channel_isdisabled) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstChannel_Update(p_channel_id bpchar, p_channel_name varchar, p_channel_number varchar, p_channel_namereport varchar, p_channel_isdisabled boolean) RETURNS SETOF master_channel LANGUAGE sql AS $$
    UPDATE master_channel SET channel_name = p_channel_name, channel_number = p_channel_number, channel_namereport = p_channel_namereport, channel_isdisabled = p_channel_isdisabled WHERE channel_id = p_channel_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstChannel_Delete(p_channel_id bpchar, p_channel_name varchar, p_channel_number varchar, p_channel_namereport varchar, p_channel_isdisabled boolean) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_channel WHERE channel_id = p_channel_id;
$$;
CREATE OR REPLACE FUNCTION ms_MstCostcenter_Select(criteria text) RETURNS SETOF master_costcenter LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_costcenter' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY costcenter_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstCostcenter_Insert(p_costcenter_id bpchar, p_costcenter_name varchar) RETURNS SETOF master_costcenter LANGUAGE sql AS $$
    INSERT INTO master_costcenter (costcenter_id, costcenter_name) VALUES (p_costcenter_id, p_costcenter_name) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstCostcenter_Update(p_costcenter_id bpchar, p_costcenter_name varchar) RETURNS SETOF master_costcenter LANGUAGE sql AS $$
    UPDATE master_costcenter SET costcenter_name = p_costcenter_name WHERE costcenter_id = p_costcenter_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstCostcenter_Delete(p_costcenter_id bpchar, p_costcenter_name varchar) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_costcenter WHERE costcenter_id = p_costcenter_id;
$$;
CREATE OR REPLACE FUNCTION ms_MstCurrency_Select(criteria text) RETURNS SETOF master_currency LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_currency' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY currency_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstCurrency_Insert(p_currency_id bpchar, p_currency_name varchar, p_currency_shortname varchar, p_currency_isdisabled boolean, p_currency_defaultrate numeric) RETURNS SETOF master_currency LANGUAGE sql AS $$
    INSERT INTO master_currency (currency_id, currency_name, currency_shortname, currency_isdisabled, currency_defaultrate) VALUES (p_currency_id, p_currency_name, p_currency_shortname, p_currency_isdisabled, p_currency_defaultrate) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstCurrency_Update(p_currency_id bpchar, p_currency_name varchar, p_currency_shortname varchar, p_currency_isdisabled boolean, p_currency_defaultrate numeric) RETURNS SETOF master_currency LANGUAGE sql AS $$
    UPDATE master_currency SET currency_name = p_currency_name, currency_shortname = p_currency_shortname, currency_isdisabled = p_currency_isdisabled, currency_defaultrate = p_currency_defaultrate WHERE currency_id = p_currency_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstCurrency_Delete(p_currency_id bpchar, p_currency_name varchar, p_currency_shortname varchar, p_currency_isdisabled boolean, p_currency_defaultrate numeric) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_currency WHERE currency_id = p_currency_id;
$$;
CREATE OR REPLACE FUNCTION ms_MstRegion_Select(criteria text) RETURNS SETOF master_region LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_region' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY region_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstRekanantype_Select(criteria text) RETURNS SETOF master_rekanantype LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_rekanantype' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY rekanantype_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstRekanantype_Insert(p_rekanantype_id bpchar, p_rekanantype_name varchar, p_rekanantype_descr varchar) RETURNS SETOF master_rekanantype LANGUAGE sql AS $$
    INSERT INTO master_rekanantype (rekanantype_id, rekanantype_name, rekanantype_descr) VALUES (p_rekanantype_id, p_rekanantype_name, p_rekanantype_descr) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstRekanantype_Update(p_rekanantype_id bpchar, p_rekanantype_name varchar, p_rekanantype_descr varchar) RETURNS SETOF master_rekanantype LANGUAGE sql AS $$
    UPDATE master_rekanantype SET rekanantype_name = p_rekanantype_name, rekanantype_descr = p_rekanantype_descr WHERE rekanantype_id = p_rekanantype_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstRekanantype_Delete(p_rekanantype_id bpchar, p_rekanantype_name varchar, p_rekanantype_descr varchar) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_rekanantype WHERE rekanantype_id = p_rekanantype_id;
$$;
CREATE OR REPLACE FUNCTION ms_MstStrukturlevel_Select(criteria text) RETURNS SETOF master_strukturlevel LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_strukturlevel' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY strukturlevel_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstStrukturlevel_Insert(p_strukturlevel_id bpchar, p_strukturlevel_name varchar) RETURNS SETOF master_strukturlevel LANGUAGE sql AS $$
    INSERT INTO master_strukturlevel (strukturlevel_id, strukturlevel_name) VALUES (p_strukturlevel_id, p_strukturlevel_name) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstStrukturlevel_Update(p_strukturlevel_id bpchar, p_strukturlevel_name varchar) RETURNS SETOF master_strukturlevel LANGUAGE sql AS $$
    UPDATE master_strukturlevel SET strukturlevel_name = p_strukturlevel_name WHERE strukturlevel_id = p_strukturlevel_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstStrukturlevel_Delete(p_strukturlevel_id bpchar, p_strukturlevel_name varchar) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_strukturlevel WHERE strukturlevel_id = p_strukturlevel_id;
$$;
CREATE OR REPLACE FUNCTION ms_MstStrukturunit_Select(criteria text) RETURNS SETOF master_strukturunit LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_strukturunit' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY strukturunit_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstSub1_Select(criteria text) RETURNS SETOF master_sub1 LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_sub1' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY sub1_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstSub1_Insert(p_sub1_id bpchar, p_sub1_name varchar, p_sub1_descr varchar, p_sub1_field1 varchar, p_sub1_field2 varchar, p_sub1_field3 varchar, p_sub1_field4 varchar, p_sub1_isdisabled boolean) RETURNS SETOF master_sub1 LANGUAGE sql AS $$
    INSERT INTO master_sub1 (sub1_id, sub1_name, sub1_descr, sub1_field1, sub1_field2, sub1_field3, sub1_field4, sub1_isdisabled) VALUES (p_sub1_id, p_sub1_name, p_sub1_descr, p_sub1_field1, p_sub1_field2, p_sub1_field3, p_sub1_field4, p_sub1_isdisabled) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstSub1_Update(p_sub1_id bpchar, p_sub1_name varchar, p_sub1_descr varchar, p_sub1_field1 varchar, p_sub1_field2 varchar, p_sub1_field3 varchar, p_sub1_field4 varchar, p_sub1_isdisabled boolean) RETURNS SETOF master_sub1 LANGUAGE sql AS $$
    UPDATE master_sub1 SET sub1_name = p_sub1_name, sub1_descr = p_sub1_descr, sub1_field1 = p_sub1_field1, sub1_field2 = p_sub1_field2, sub1_field3 = p_sub1_field3, sub1_field4 = p_sub1_field4, sub1_isdisabled = p_sub1_isdisabled WHERE sub1_id = p_sub1_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstSub1_Delete(p_sub1_id bpchar, p_sub1_name varchar, p_sub1_descr varchar, p_sub1_field1 varchar, p_sub1_field2 varchar, p_sub1_field3 varchar, p_sub1_field4 varchar, p_sub1_isdisabled boolean) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_sub1 WHERE sub1_id = p_sub1_id;
$$;
CREATE OR REPLACE FUNCTION ms_MstSub2_Select(criteria text) RETURNS SETOF master_sub2 LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM master_sub2' || CASE WHEN coalesce(criteria, '') <> '' THEN ' WHERE ' || criteria ELSE '' END || ' ORDER BY sub2_id';
END $$;
CREATE OR REPLACE FUNCTION ms_MstSub2_Insert(p_sub2_id bpchar, p_sub2_name varchar, p_sub2_descr varchar, p_sub2_field1 varchar, p_sub2_field2 varchar, p_sub2_field3 varchar, p_sub2_field4 varchar, p_sub2_isdisabled boolean, p_sub1_id bpchar) RETURNS SETOF master_sub2 LANGUAGE sql AS $$
    INSERT INTO master_sub2 (sub2_id, sub2_name, sub2_descr, sub2_field1, sub2_field2, sub2_field3, sub2_field4, sub2_isdisabled, sub1_id) VALUES (p_sub2_id, p_sub2_name, p_sub2_descr, p_sub2_field1, p_sub2_field2, p_sub2_field3, p_sub2_field4, p_sub2_isdisabled, p_sub1_id) RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstSub2_Update(p_sub2_id bpchar, p_sub2_name varchar, p_sub2_descr varchar, p_sub2_field1 varchar, p_sub2_field2 varchar, p_sub2_field3 varchar, p_sub2_field4 varchar, p_sub2_isdisabled boolean, p_sub1_id bpchar) RETURNS SETOF master_sub2 LANGUAGE sql AS $$
    UPDATE master_sub2 SET sub2_name = p_sub2_name, sub2_descr = p_sub2_descr, sub2_field1 = p_sub2_field1, sub2_field2 = p_sub2_field2, sub2_field3 = p_sub2_field3, sub2_field4 = p_sub2_field4, sub2_isdisabled = p_sub2_isdisabled, sub1_id = p_sub1_id WHERE sub2_id = p_sub2_id RETURNING *;
$$;
CREATE OR REPLACE FUNCTION ms_MstSub2_Delete(p_sub2_id bpchar, p_sub2_name varchar, p_sub2_descr varchar, p_sub2_field1 varchar, p_sub2_field2 varchar, p_sub2_field3 varchar, p_sub2_field4 varchar, p_sub2_isdisabled boolean, p_sub1_id bpchar) RETURNS void LANGUAGE sql AS $$
    DELETE FROM master_sub2 WHERE sub2_id = p_sub2_id;
$$;

-- Lists the web-service screens read.
CREATE OR REPLACE VIEW ms_MstRekanan_Select AS
    SELECT * FROM master_rekanan ORDER BY rekanan_id;
CREATE OR REPLACE VIEW ms_MstGroup_Select AS
    SELECT * FROM master_group ORDER BY group_id;
CREATE OR REPLACE VIEW ms_MstUser_Select AS
    SELECT * FROM master_user ORDER BY username;
CREATE OR REPLACE VIEW ms_MstUserGroup_Select AS
    SELECT g.group_id, g.group_name, gu.username
    FROM master_groupuser gu JOIN master_group g ON g.group_id = gu.group_id ORDER BY g.group_id;

-- Seed rows.
INSERT INTO master_costcenter VALUES ('CC01', 'Umum'), ('CC02', 'Produksi') ON CONFLICT DO NOTHING;
INSERT INTO master_currency VALUES ('IDR', 'Rupiah', 'Rp', false, 1), ('USD', 'US Dollar', 'US$', false, 15000)
ON CONFLICT DO NOTHING;
INSERT INTO master_rekanantype VALUES ('SUP', 'Supplier', 'Pemasok'), ('CUS', 'Customer', 'Pelanggan') ON CONFLICT DO NOTHING;
INSERT INTO master_strukturlevel VALUES ('L1', 'Direktorat'), ('L2', 'Divisi') ON CONFLICT DO NOTHING;
INSERT INTO master_sub1 (sub1_id, sub1_name, sub1_descr) VALUES ('S1A', 'Sub Satu A', 'Contoh'), ('S1B', 'Sub Satu B', 'Contoh')
ON CONFLICT DO NOTHING;
INSERT INTO master_sub2 (sub2_id, sub2_name, sub2_descr, sub1_id) VALUES ('S2A', 'Sub Dua A', 'Contoh', 'S1A'), ('S2B', 'Sub Dua B', 'Contoh', 'S1B')
ON CONFLICT DO NOTHING;
INSERT INTO master_region (region_id, region_name, region_nameshort) VALUES ('R02', 'Bandung', 'BDG') ON CONFLICT DO NOTHING;
INSERT INTO master_branch (branch_id, branch_name, branch_city, branch_type) VALUES ('B02', 'Cabang Bandung', 'Bandung', 'Cabang')
ON CONFLICT DO NOTHING;
INSERT INTO master_channel VALUES ('TV', 'Televisi', '02', 'PT SAMPLE TV', 'Jl. Contoh No. 2, Jakarta', false)
ON CONFLICT DO NOTHING;
INSERT INTO master_strukturunit (strukturunit_id, strukturunit_name, strukturunit_nameshort, strukturunit_namereport,
        strukturunit_parent, strukturlevel_id, costcenter_id)
    VALUES ('20', 'Divisi Umum', 'Divisi Umum', 'DIVISI UMUM', '10', 'L2', 'CC01')
ON CONFLICT DO NOTHING;
INSERT INTO master_rekanan (rekanan_id, rekanan_name, rekanan_city, rekanantype_id, rekanan_create_by, rekanan_create_date)
    VALUES ('RK01', 'PT Pemasok Satu', 'Jakarta', 'SUP', 'admin', now()), ('RK02', 'CV Pelanggan Dua', 'Bandung', 'CUS', 'admin', now())
ON CONFLICT DO NOTHING;
INSERT INTO master_rekanancontact VALUES ('RK01', 10, 'Budi', '0811', '021-1', 'budi@example.com') ON CONFLICT DO NOTHING;
INSERT INTO master_rekananbank VALUES ('RK01', 10, 'Bank Satu', '123-456', 'PT Pemasok Satu') ON CONFLICT DO NOTHING;
INSERT INTO master_user (username, user_password, user_fullname, user_default_channel_id)
    VALUES ('staff', 'BA4173ACA41FDA133D83141162AC42F5ED4E19', 'Staff HR', 'HO') ON CONFLICT DO NOTHING;
INSERT INTO master_group (group_name, group_description) SELECT 'Staff', 'HR staff'
WHERE NOT EXISTS (SELECT 1 FROM master_group WHERE group_name = 'Staff');
INSERT INTO master_userregion VALUES ('admin', 'R01', true) ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Master Channel', 'SELTETOR', 'SELTETOR.dll', 'uiMstChannel', ''),
       ('Master Cost Center', 'SELTETOR', 'SELTETOR.dll', 'uiMstCostcenter', ''),
       ('Master Currency', 'SELTETOR', 'SELTETOR.dll', 'uiMstCurrency', ''),
       ('Master Rekanan Type', 'SELTETOR', 'SELTETOR.dll', 'uiMstRekanantype', ''),
       ('Master Struktur Level', 'SELTETOR', 'SELTETOR.dll', 'uiMstStrukturlevel', ''),
       ('Master Sub 1', 'SELTETOR', 'SELTETOR.dll', 'uiMstSub1', ''),
       ('Master Sub 2', 'SELTETOR', 'SELTETOR.dll', 'uiMstSub2', ''),
       ('Master Rekanan', 'SELTETOR', 'SELTETOR.dll', 'uiMstRekanan', 'CHANNEL=HO;FORMMODE=ENTRY'),
       ('Master Group', 'SELTETOR', 'SELTETOR.dll', 'uiMstGroup', ''),
       ('Master User', 'SELTETOR', 'SELTETOR.dll', 'uiMstUser', ''),
       ('Master User Program', 'SELTETOR', 'SELTETOR.dll', 'uiMstUserProgram', '');
