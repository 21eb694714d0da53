-- Part 041_DALROLOR: vendor proposals (uiTrnBidder and its approval/winner screens), tenders,
-- vendors and the item inventory lookups.
CREATE TABLE IF NOT EXISTS master_rekanan (
    rekanan_id bpchar PRIMARY KEY,
    rekanan_name varchar
);
CREATE TABLE IF NOT EXISTS master_rekananevaluation (
    rekanan_id bpchar,
    rekananevaluation_rating numeric(18, 2) DEFAULT 0,
    rekananevaluation_date datetime
);
CREATE TABLE IF NOT EXISTS master_tender (
    tender_id bpchar PRIMARY KEY,
    tender_name varchar,
    tender_date datetime,
    tender_idr numeric(18, 2) DEFAULT 0,
    tender_foreign numeric(18, 2) DEFAULT 0,
    tender_foreignrate numeric(18, 2) DEFAULT 0,
    tender_descr varchar,
    project_id bpchar,
    strukturunit_id bpchar,
    currency_id bpchar,
    tender_isclosed boolean DEFAULT false,
    tender_isposted boolean DEFAULT false
);
CREATE SEQUENCE IF NOT EXISTS transaksi_bidder_seq;
CREATE TABLE IF NOT EXISTS transaksi_bidder (
    bidder_id bpchar PRIMARY KEY DEFAULT 'BD' || lpad(nextval('transaksi_bidder_seq')::text, 8, '0'),
    bidder_date datetime,
    bidder_descr varchar,
    bidder_iswinner boolean DEFAULT false,
    bidder_isapprove boolean DEFAULT false,
    bidder_islocked boolean DEFAULT false,
    bidder_createby varchar,
    bidder_createdate datetime,
    bidder_modifyby varchar,
    bidder_modifydate datetime,
    project_id bpchar,
    rekanan_id bpchar,
    tender_id bpchar,
    strukturunit_id bpchar
);
CREATE TABLE IF NOT EXISTS transaksi_bidderdetil (
    bidder_id bpchar,
    bidderdetil_line bigint,
    bidderdetil_descr varchar,
    bidderdetil_qty numeric(18, 2) DEFAULT 0,
    bidderdetil_subtotal numeric(18, 2) DEFAULT 0,
    bidderdetil_unitid varchar,
    bidderdetil_idr numeric(18, 2) DEFAULT 0,
    bidderdetil_foreign numeric(18, 2) DEFAULT 0,
    bidderdetil_foreignrate numeric(18, 2) DEFAULT 0,
    bidderdetil_top varchar,
    bidderdetil_delivery varchar,
    currency_id bpchar,
    PRIMARY KEY (bidder_id, bidderdetil_line)
);
CREATE TABLE IF NOT EXISTS transaksi_bidderapproval (
    bidder_id bpchar,
    bidderapproval_line bigint,
    bidderapproval_seq bigint,
    bidderapproval_action varchar,
    bidderapproval_header varchar,
    bidderapproval_name varchar,
    bidderapproval_position varchar,
    bidderapproval_username varchar,
    bidderapproval_iscommited bigint DEFAULT 0,
    bidderapproval_date datetime,
    bidderapproval_value bigint DEFAULT 0,
    rowid varchar,
    PRIMARY KEY (bidder_id, bidderapproval_line)
);
CREATE TABLE IF NOT EXISTS master_iteminventorytype (iteminventorytype_id bpchar PRIMARY KEY, iteminventorytype_name varchar);
CREATE TABLE IF NOT EXISTS master_iteminventorysubtype (iteminventorysubtype_id bpchar PRIMARY KEY, iteminventorysubtype_name varchar, iteminventorytype_id bpchar);
CREATE TABLE IF NOT EXISTS master_iteminventorygroup (iteminventorygroup_id bpchar PRIMARY KEY, iteminventorygroup_name varchar, iteminventorysubtype_id bpchar);
CREATE TABLE IF NOT EXISTS master_iteminventorysubgroup (iteminventorysubgroup_id bpchar PRIMARY KEY, iteminventorysubgroup_name varchar, iteminventorygroup_id bpchar);
CREATE TABLE IF NOT EXISTS master_iteminventory (
    iteminventory_id bpchar PRIMARY KEY,
    iteminventory_name varchar,
    iteminventory_factorycode varchar,
    iteminventorytype_id bpchar,
    iteminventorysubtype_id bpchar,
    iteminventorygroup_id bpchar,
    iteminventorysubgroup_id bpchar,
    iteminventoryunit_id bpchar,
    iteminventory_isdisabled boolean DEFAULT false
);

CREATE OR REPLACE VIEW td03_TrnBidder_Select AS
    SELECT b.*, p.project_name, r.rekanan_name, t.tender_name, s.strukturunit_name
    FROM transaksi_bidder b LEFT JOIN master_project p ON p.project_id = b.project_id
    LEFT JOIN master_rekanan r ON r.rekanan_id = b.rekanan_id LEFT JOIN master_tender t ON t.tender_id = b.tender_id
    LEFT JOIN master_strukturunit s ON s.strukturunit_id = b.strukturunit_id;
CREATE OR REPLACE VIEW td03_TrnBidder_SelectBYWS AS SELECT * FROM td03_TrnBidder_Select ORDER BY bidder_id;
CREATE OR REPLACE VIEW td03_MstTender_Select AS SELECT tender_id, tender_name FROM master_tender ORDER BY tender_id;
CREATE OR REPLACE VIEW td03_TrnBidder_SelectTender AS
    SELECT t.*, p.project_name, s.strukturunit_name FROM master_tender t
    LEFT JOIN master_project p ON p.project_id = t.project_id LEFT JOIN master_strukturunit s ON s.strukturunit_id = t.strukturunit_id
    ORDER BY t.tender_id;
CREATE OR REPLACE VIEW adm03_MstCurrency_SelectComboDefault AS SELECT currency_id, currency_name FROM master_currency;
CREATE OR REPLACE VIEW adm03_MstChannel_Select AS SELECT channel_id, channel_name FROM master_channel;
CREATE OR REPLACE VIEW adm03_MstRekanan_SelectWPage AS SELECT rekanan_id, rekanan_name FROM master_rekanan ORDER BY rekanan_id;
-- The criteria is the bare vendor id: its latest rating.
CREATE OR REPLACE FUNCTION adm03_MstRekananevaluation_SelectForBidder(criteria text)
RETURNS TABLE (rekanan_id bpchar, rekananevaluation_rating numeric) LANGUAGE sql AS $$
    SELECT e.rekanan_id, e.rekananevaluation_rating FROM master_rekananevaluation e WHERE e.rekanan_id = criteria
    ORDER BY e.rekananevaluation_date DESC LIMIT 1;
$$;
CREATE OR REPLACE VIEW adm03_MstIteminventorytype_Select AS SELECT * FROM master_iteminventorytype;
CREATE OR REPLACE VIEW adm03_MstIteminventorysubtype_Select AS SELECT * FROM master_iteminventorysubtype;
CREATE OR REPLACE VIEW adm03_MstIteminventorygroup_Select AS SELECT * FROM master_iteminventorygroup;
-- cPilih: the picker grid's tick column is bound to it.
CREATE OR REPLACE VIEW adm03_MstIteminventory_SelectBYWS AS SELECT *, false AS cpilih FROM master_iteminventory ORDER BY iteminventory_id;

INSERT INTO master_rekanan (rekanan_id, rekanan_name) VALUES ('RK001', 'PT Bangun Jaya'), ('RK002', 'CV Sinar Baja') ON CONFLICT DO NOTHING;
-- Ratings on the 0 (Negative) to 5 (Very Good) scale that uiTrnBidder's lblRating shows.
INSERT INTO master_rekananevaluation VALUES ('RK001', 4, now()), ('RK002', 2, now());
INSERT INTO master_tender VALUES ('TD001', 'Tender Pondasi', now(), 100000000, 0, 0, 'Pekerjaan pondasi', 'PJ00000000001', '10', 'IDR', false, true),
                                 ('TD002', 'Tender Atap', now(), 50000000, 0, 0, 'Pekerjaan atap', 'PJ00000000001', '10', 'IDR', false, true)
ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorytype VALUES ('T1', 'Material') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorysubtype VALUES ('ST1', 'Bangunan', 'T1') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorygroup VALUES ('G1', 'Semen', 'ST1') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventorysubgroup VALUES ('SG1', 'Semen Portland', 'G1') ON CONFLICT DO NOTHING;
INSERT INTO master_iteminventory VALUES ('IT001', 'Semen 50kg', 'F001', 'T1', 'ST1', 'G1', 'SG1', 'SAK', false),
                                        ('IT002', 'Besi 12mm', 'F002', 'T1', 'ST1', 'G1', 'SG1', 'BTG', false)
ON CONFLICT DO NOTHING;
INSERT INTO transaksi_bidder (bidder_id, bidder_date, bidder_descr, bidder_iswinner, project_id, rekanan_id, tender_id, strukturunit_id, bidder_createby, bidder_createdate)
VALUES ('BD-SEED-1', now(), 'Penawaran pondasi', true, 'PJ00000000001', 'RK001', 'TD001', '10', 'admin', now()),
       ('BD-SEED-2', now(), 'Penawaran atap', false, 'PJ00000000001', 'RK002', 'TD002', '10', 'admin', now()),
       ('BD-SEED-3', now(), 'Penawaran batal', false, 'PJ00000000001', 'RK002', 'TD002', '10', 'admin', now())
ON CONFLICT DO NOTHING;
INSERT INTO transaksi_bidderdetil VALUES ('BD-SEED-1', 10, 'Semen 50kg', 100, 6500000, 'SAK', 65000, 0, 0, '30 hari', '1 minggu', 'IDR'),
                                         ('BD-SEED-2', 10, 'Rangka atap', 1, 2000000, 'SET', 2000000, 0, 0, '30 hari', '2 minggu', 'IDR')
ON CONFLICT DO NOTHING;
INSERT INTO transaksi_bidderapproval VALUES ('BD-SEED-1', 10, 1, 'Approve', 'Manager', 'Administrator', 'Manager', 'admin', 0, NULL, 0, ''),
       ('BD-SEED-2', 10, 1, 'Approve', 'Manager', 'Administrator', 'Manager', 'admin', 1, now(), 0, '')
ON CONFLICT DO NOTHING;

INSERT INTO master_program (program_title, program_ns, program_dll, program_instance, program_parameter)
SELECT t, 'DALROLOR', 'DALROLOR.dll', i, 'CHANNEL=HO;ITEMINVENTORYTYPE=T1;ITEMINVENTORYSUBTYPE=ST1'
FROM (VALUES ('Vendor Proposal', 'uiTrnBidder'), ('Vendor Proposal Approval', 'uiTrnBidder_Approval'),
             ('Vendor Proposal Unapproval', 'uiTrnBidder_Unapproval'), ('Vendor Proposal Winner', 'uiTrnBidder_Winner'),
             ('Vendor Proposal Unwinner', 'uiTrnBidder_Unwinner')) AS s (t, i);
