-- Stands in for FCCdata.db, the FCC amateur licence database that another program makes and keeps
-- in FCCLookup under the common documents folder. Only the tables and columns that the FCC look-up
-- (clslk, ClsGlobal.sql_template1) reads, with a few licences: license_status 'A' is active.
-- Make it with: sqlite3 FCCdata.db < fccdata.sql
CREATE TABLE fcc_en (unique_system_identifier INTEGER, call_sign TEXT, entity_name TEXT, first_name TEXT,
  last_name TEXT, street_address TEXT, po_box TEXT, city TEXT, state TEXT, zip_code TEXT);
CREATE TABLE fcc_am (unique_system_identifier INTEGER, operator_class TEXT, previous_callsign TEXT);
CREATE TABLE fcc_hd (unique_system_identifier INTEGER, license_status TEXT, effective_date TEXT, expired_date TEXT);
INSERT INTO fcc_en VALUES
  (1001, 'W1XYZ', 'Jones, Alice', 'Alice', 'Jones', '12 Main St', '', 'Newington', 'CT', '06111'),
  (1002, 'KD2AAA', 'Brown, Robert', 'Robert', 'Brown', '40 Elm Ave', '', 'Albany', 'NY', '12203'),
  (1003, 'N0OLD', 'Green, Carl', 'Carl', 'Green', '7 Oak Rd', '', 'Topeka', 'KS', '66603');
INSERT INTO fcc_am VALUES (1001, 'E', 'KA1XYZ'), (1002, 'G', ''), (1003, 'T', '');
INSERT INTO fcc_hd VALUES (1001, 'A', '03/01/2021', '03/01/2031'), (1002, 'A', '06/15/2020', '06/15/2030'),
  (1003, 'E', '01/10/2008', '01/10/2018');
