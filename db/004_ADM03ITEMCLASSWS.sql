-- Part 004_ADM03ITEMCLASSWS: item, item group and item sub-group masters (uiMstIteminventory,
-- uiMstIteminventorygroup, uiMstIteminventorysubgroup). 041 reads the same item tables and
-- inserts by position: their first columns stay in its order.
CREATE TABLE IF NOT EXISTS master_iteminventorytype (iteminventorytype_id bpchar PRIMARY KEY, iteminventorytype_name varchar,
    iteminventorytype_isdisabled boolean DEFAULT false);
CREATE TABLE IF NOT EXISTS master_iteminventorysubtype (iteminventorysubtype_id bpchar PRIMARY KEY, iteminventorysubtype_name varchar,
    iteminventorytype_id bpchar, iteminventorysubtype_descr varchar, iteminventorysubtype_isregionlimited boolean DEFAULT false,
    iteminventorysubtype_isdisabled boolean DEFAULT false);
CREATE TABLE IF NOT EXISTS master_iteminventorygroup (iteminventorygroup_id bpchar PRIMARY KEY, iteminventorygroup_name varchar,
    iteminventorysubtype_id bpchar, iteminventorytype_id bpchar, region_id bpchar, iteminventorygroup_descr varchar,
    iteminventorygroup_isdisabled boolean DEFAULT false, budgetacc_id bpchar, iteminventorygroup_createby varchar,
    iteminventorygroup_createdate datetime, iteminventorygroup_modifyby varchar, iteminventorygroup_modifydate datetime, rowid varchar);
CREATE TABLE IF NOT EXISTS master_iteminventorysubgroup (iteminventorysubgroup_id bpchar PRIMARY KEY, iteminventorysubgroup_name varchar,
    iteminventorygroup_id bpchar, iteminventorysubgroup_line bigint DEFAULT 0, iteminventorytype_id bpchar, iteminventorysubtype_id bpchar,
    region_id bpchar, iteminventorysubgroup_nameshort varchar, iteminventorysubgroup_descr varchar,
    iteminventorysubgroup_isdisabled boolean DEFAULT false, iteminventorysubgroup_isgroup boolean DEFAULT false, budgetacc_id bpchar,
    acc_id_buy bpchar, acc_id_sale bpchar, acc_id_saledisc bpchar, iteminventorysubgroup_createby varchar,
    iteminventorysubgroup_createdate datetime, iteminventorysubgroup_modifyby varchar, iteminventorysubgroup_modifydate datetime, rowid varchar,
    iteminventorysubgroup_parent bpchar, iteminventorysubgroup_path varchar);
CREATE TABLE IF NOT EXISTS master_iteminventorygroupregion (iteminventorygroup_id bpchar, region_id bpchar,
    iteminventorygroupregion_default boolean DEFAULT false, PRIMARY KEY (iteminventorygroup_id, region_id));
CREATE TABLE IF NOT EXISTS master_transaksi (transaksi_id bpchar PRIMARY KEY, transaksi_name varchar, transaksitype_id bpchar,
    transaksi_isdisabled boolean DEFAULT false);
CREATE TABLE IF NOT EXISTS master_iteminventorygrouptransaksi (iteminventorygroup_id bpchar, transaksi_id bpchar,
    PRIMARY KEY (iteminventorygroup_id, transaksi_id));
CREATE TABLE IF NOT EXISTS master_iteminventoryunittype (iteminventoryunittype_id bpchar PRIMARY KEY, iteminventoryunittype_name varchar);
CREATE TABLE IF NOT EXISTS master_iteminventoryunit (iteminventoryunit_id bpchar PRIMARY KEY, iteminventoryunit_name varchar,
    iteminventoryunittype_id bpchar);
CREATE TABLE IF NOT EXISTS master_budgetacc (budgetacc_id bpchar PRIMARY KEY, budgetacc_name varchar, budgetacc_nameshort varchar,
    budgetacc_isgroup boolean DEFAULT false, budgetacc_isdisabled boolean DEFAULT false);
CREATE TABLE IF NOT EXISTS master_acc (acc_id bpchar PRIMARY KEY, acc_name varchar, acc_nameshort varchar,
    acc_isgroup boolean DEFAULT false, acc_isdisabled boolean DEFAULT false);
CREATE TABLE IF NOT EXISTS master_iteminventory (
    iteminventory_id bpchar PRIMARY KEY, iteminventory_name varchar, iteminventory_factorycode varchar,
    iteminventorytype_id bpchar, iteminventorysubtype_id bpchar, iteminventorygroup_id bpchar, iteminventorysubgroup_id bpchar,
    iteminventoryunit_id bpchar, iteminventory_isdisabled boolean DEFAULT false,
    iteminventory_line bigint DEFAULT 0, iteminventory_article varchar, iteminventory_material varchar, iteminventory_color varchar,
    iteminventory_size varchar, iteminventory_descr varchar, iteminventory_isassembly boolean DEFAULT false,
    iteminventory_isbufferenable boolean DEFAULT false, iteminventory_isdefaultcost boolean DEFAULT false,
    iteminventory_createby varchar, iteminventory_createdate datetime, iteminventory_modifyby varchar, iteminventory_modifydate datetime,
    iteminventory_buypricedefault numeric(18, 2) DEFAULT 0, iteminventory_sellpricedefault numeric(18, 2) DEFAULT 0,
    iteminventory_discountdefault numeric(18, 2) DEFAULT 0, iteminventory_minsupplies numeric(18, 2) DEFAULT 0,
    iteminventory_maxsupplies numeric(18, 2) DEFAULT 0, iteminventory_format varchar, iteminventoryunittype_id bpchar,
    region_id bpchar, season_id bpchar, channel_id bpchar, rowid varchar);
-- The item's detail tables: key (iteminventory_id, line), named as the screen's tables.
CREATE TABLE IF NOT EXISTS master_iteminventoryprop (iteminventory_id bpchar, iteminventoryprop_line bigint,
    iteminventoryprop_name varchar, iteminventoryprop_value varchar, iteminventoryprop_descr varchar, rowid varchar,
    PRIMARY KEY (iteminventory_id, iteminventoryprop_line));
CREATE TABLE IF NOT EXISTS master_iteminventoryruleprice (iteminventory_id bpchar, iteminventoryruleprice_line bigint,
    iteminventoryruleprice_descr varchar, iteminventoryruleprice_date datetime, iteminventoryruleprice_datestart datetime,
    iteminventoryruleprice_dateend datetime, iteminventoryruleprice_idr numeric(18, 2) DEFAULT 0,
    iteminventoryruleprice_foreign numeric(18, 2) DEFAULT 0, iteminventoryruleprice_isdisabled boolean DEFAULT false, currency_id bpchar,
    PRIMARY KEY (iteminventory_id, iteminventoryruleprice_line));
CREATE TABLE IF NOT EXISTS master_iteminventoryruledisc (iteminventory_id bpchar, iteminventoryruledisc_line bigint,
    iteminventoryruledisc_descr varchar, iteminventoryruledisc_date datetime, iteminventoryruledisc_datestart datetime,
    iteminventoryruledisc_dateend datetime, iteminventoryruledisc_percent numeric(18, 2) DEFAULT 0,
    iteminventoryruledisc_isdisabled boolean DEFAULT false, PRIMARY KEY (iteminventory_id, iteminventoryruledisc_line));
CREATE TABLE IF NOT EXISTS master_iteminventorybuffer (iteminventory_id bpchar, iteminventorybuffer_line bigint,
    iteminventorybuffer_min numeric(18, 2) DEFAULT 0, iteminventorybuffer_max numeric(18, 2) DEFAULT 0, branch_id bpchar,
    PRIMARY KEY (iteminventory_id, iteminventorybuffer_line));
CREATE TABLE IF NOT EXISTS master_iteminventorybeginbalance (iteminventory_id bpchar, region_id bpchar, branch_id bpchar,
    strukturunit_id bpchar, inventorymovingsaldo_qty numeric(18, 2) DEFAULT 0, inventorymovingsaldo_idr numeric(18, 2) DEFAULT 0,
    inventorymovingsaldo_foreign numeric(18, 2) DEFAULT 0, iteminventoryunit_id bpchar, currency_id bpchar,
    PRIMARY KEY (iteminventory_id, region_id, branch_id, strukturunit_id));
CREATE TABLE IF NOT EXISTS master_iteminventoryassembly (iteminventory_id bpchar, iteminventory_line bigint,
    iteminventory_assid bpchar, iteminventory_qty numeric(18, 2) DEFAULT 0, iteminventoryunit_id bpchar,
    iteminventory_createby varchar, iteminventory_createdate datetime, iteminventory_modifyby varchar, iteminventory_modifydate datetime,
    PRIMARY KEY (iteminventory_id, iteminventory_line));
CREATE TABLE IF NOT EXISTS master_iteminventorycost (iteminventory_id bpchar, iteminventorycost_line bigint, iteminventorycost_descr varchar,
    iteminventorycost_idr numeric(18, 2) DEFAULT 0, PRIMARY KEY (iteminventory_id, iteminventorycost_line));

CREATE OR REPLACE VIEW adm03_MstIteminventorytype_Select AS SELECT * FROM master_iteminventorytype;
CREATE OR REPLACE VIEW adm03_MstIteminventorysubtype_Select AS SELECT * FROM master_iteminventorysubtype;
CREATE OR REPLACE VIEW adm03_MstIteminventorygroup_Select AS SELECT * FROM master_iteminventorygroup;
-- The new-item dialog compares the flags with 0 (a string column there): they go out as 0/1.
CREATE OR REPLACE VIEW adm03_MstIteminventorysubgroup_Select AS
    SELECT iteminventorysubgroup_id, iteminventorysubgroup_name, iteminventorygroup_id, iteminventorysubgroup_line, iteminventorytype_id,
           iteminventorysubtype_id, region_id, iteminventorysubgroup_nameshort, iteminventorysubgroup_descr,
           iteminventorysubgroup_isdisabled::int AS iteminventorysubgroup_isdisabled, iteminventorysubgroup_isgroup::int AS iteminventorysubgroup_isgroup,
           budgetacc_id, acc_id_buy, acc_id_sale, acc_id_saledisc, iteminventorysubgroup_createby, iteminventorysubgroup_createdate,
           iteminventorysubgroup_modifyby, iteminventorysubgroup_modifydate, rowid, iteminventorysubgroup_parent, iteminventorysubgroup_path
    FROM master_iteminventorysubgroup;
-- The item list, paged by the screen.
CREATE OR REPLACE VIEW adm03_MstIteminventory_Select AS SELECT * FROM master_iteminventory ORDER BY iteminventory_id;
-- The regions listed for the user named (ComboFillUserParam passes the user before the criteria).
CREATE OR REPLACE FUNCTION adm03_MstRegion_SelectByUserFilter(p_username text, criteria text)
    RETURNS TABLE (region_id bpchar, region_name varchar, region_nameshort varchar, strukturunit_id bpchar, username bpchar) LANGUAGE plpgsql AS $$
BEGIN
    RETURN QUERY EXECUTE 'SELECT * FROM (SELECT r.region_id, r.region_name, r.region_nameshort, r.strukturunit_id, u.username '
        || 'FROM master_region r JOIN master_user u ON u.username = $1) s WHERE ' || coalesce(nullif(criteria, ''), 'true') USING p_username;
END $$;
CREATE OR REPLACE VIEW adm03_MstRegion_SelectComboDefault AS SELECT region_id, region_name, strukturunit_id FROM master_region;
CREATE OR REPLACE VIEW adm03_MstBranch_SelectComboDefault AS SELECT branch_id, branch_name FROM master_branch;
CREATE OR REPLACE VIEW adm03_MstBranch_SelectComboByRegion AS SELECT b.branch_id, b.branch_name, l.region_id, b.branch_isdisabled
    FROM master_branch b JOIN master_regionbranch l ON l.branch_id = b.branch_id;
CREATE OR REPLACE VIEW adm03_MstIteminventoryunittype_SelectComboDefault AS SELECT * FROM master_iteminventoryunittype;
CREATE OR REPLACE VIEW adm03_MstIteminventoryunit_SelectComboDefault AS SELECT * FROM master_iteminventoryunit;
CREATE OR REPLACE VIEW adm03_MstIteminventorytype_SelectComboDefault AS SELECT iteminventorytype_id, iteminventorytype_name FROM master_iteminventorytype;
CREATE OR REPLACE VIEW adm03_MstIteminventorysubtype_SelectComboDefault AS
    SELECT iteminventorysubtype_id, iteminventorysubtype_name, iteminventorytype_id FROM master_iteminventorysubtype;
CREATE OR REPLACE VIEW adm03_MstIteminventorygroup_SelectComboDefault AS
    SELECT iteminventorygroup_id, iteminventorygroup_name, iteminventorysubtype_id FROM master_iteminventorygroup;
CREATE OR REPLACE VIEW adm03_MstIteminventorysubgroup_SelectComboDefault AS
    SELECT iteminventorysubgroup_id, iteminventorysubgroup_name, iteminventorygroup_id, iteminventorysubgroup_isgroup::int AS iteminventorysubgroup_isgroup
    FROM master_iteminventorysubgroup;
CREATE OR REPLACE VIEW adm03_MstIteminventory_SelectComboDefault AS
    SELECT iteminventory_id, iteminventory_name, iteminventoryunit_id, iteminventorygroup_id, iteminventorysubgroup_id FROM master_iteminventory;
CREATE OR REPLACE VIEW bgt03_MstBudgetacc_SelectComboDefault AS
    SELECT budgetacc_id, budgetacc_name, budgetacc_nameshort, budgetacc_isgroup::int AS budgetacc_isgroup, budgetacc_isdisabled::int AS budgetacc_isdisabled
    FROM master_budgetacc;
CREATE OR REPLACE VIEW adm03_MstAcc_SelectComboDefault AS
    SELECT acc_id, acc_name, acc_nameshort, acc_isgroup::int AS acc_isgroup, acc_isdisabled::int AS acc_isdisabled FROM master_acc;

INSERT INTO master_setting (setting_id, setting_value) VALUES ('App_BeginBalanceYear', '2024'), ('App_BeginBalance_IsLocked', 'False'),
    ('coorporate_id', 'C01') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorytype VALUES ('AST', 'Asset') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorysubtype VALUES ('ASTGAHRD', 'Hardware', 'AST', 'Computer hardware', false) ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorygroup (iteminventorygroup_id, iteminventorygroup_name, iteminventorysubtype_id, iteminventorytype_id, region_id)
VALUES ('PC', 'Personal Computer', 'ASTGAHRD', 'AST', 'R01'), ('PRN', 'Printer', 'ASTGAHRD', 'AST', 'R01') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorysubgroup (iteminventorysubgroup_id, iteminventorysubgroup_name, iteminventorygroup_id, iteminventorysubgroup_line,
    iteminventorytype_id, iteminventorysubtype_id, region_id)
VALUES ('PCDESK', 'Desktop', 'PC', 10, 'AST', 'ASTGAHRD', 'R01'), ('PCNOTE', 'Notebook', 'PC', 20, 'AST', 'ASTGAHRD', 'R01'),
       ('PRNLASER', 'Laser printer', 'PRN', 10, 'AST', 'ASTGAHRD', 'R01') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorygroupregion VALUES ('PC', 'R01', true) ON CONFLICT DO NOTHING;
INSERT INTO master_transaksi VALUES ('PO', 'Purchase Order', 'IN'), ('SO', 'Sales Order', 'OUT') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventoryunittype VALUES ('CNT', 'Count') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventoryunit VALUES ('PCS', 'Pieces', 'CNT'), ('UNIT', 'Unit', 'CNT') ON CONFLICT DO NOTHING;
INSERT INTO master_budgetacc (budgetacc_id, budgetacc_name, budgetacc_nameshort) VALUES ('BA01', 'Capital expense', 'CAPEX') ON CONFLICT DO NOTHING;
INSERT INTO master_acc (acc_id, acc_name, acc_nameshort) VALUES ('1101', 'Fixed assets', 'FA') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventory (iteminventory_id, iteminventory_name, iteminventory_factorycode, iteminventorytype_id, iteminventorysubtype_id,
    iteminventorygroup_id, iteminventorysubgroup_id, iteminventoryunit_id, iteminventory_article, iteminventory_color, iteminventory_size,
    iteminventory_format, iteminventoryunittype_id, region_id, season_id, channel_id)
SELECT 'PC' || lpad(n::text, 4, '0'), 'Desktop ' || n, 'FC' || n, 'AST', 'ASTGAHRD', 'PC', 'PCDESK', 'UNIT', 'ART' || n, 'Black', 'M',
       '#,##0.00', 'CNT', 'R01', 'S24', 'HO'
FROM generate_series(1, 12) AS n ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventoryprop VALUES ('PC0001', 10, 'CPU', '4 core', '', '') ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
VALUES ('Master Item Inventory', 'ADM03ITEMCLASSWS', 'ADM03ITEMCLASSWS.dll', 'uiMstIteminventory',
        'CHANNEL=HO;CHANNEL_CANBE_CHANGED=True;CHANNEL_CANBE_BROWSED=True;IMGSERVER=http://127.0.0.1:18080/Image;ITEMINVENTORYTYPE=AST;ITEMINVENTORYSUBTYPE=ASTGAHRD'),
       ('Master Item Inventory Group', 'ADM03ITEMCLASSWS', 'ADM03ITEMCLASSWS.dll', 'uiMstIteminventorygroup',
        'CHANNEL=HO;CHANNEL_CANBE_CHANGED=True;CHANNEL_CANBE_BROWSED=True;ITEMINVENTORYTYPE=AST;ITEMINVENTORYSUBTYPE=ASTGAHRD'),
       ('Master Item Inventory Subgroup', 'ADM03ITEMCLASSWS', 'ADM03ITEMCLASSWS.dll', 'uiMstIteminventorysubgroup',
        'CHANNEL=HO;CHANNEL_CANBE_CHANGED=True;CHANNEL_CANBE_BROWSED=True;ITEMINVENTORYTYPE=AST;ITEMINVENTORYSUBTYPE=ASTGAHRD');
