-- The reference tables of pskexpress.s3db (ClsGlobal.PKDB): the program runs this script once, when PKDB is missing.
-- pkey lets the Databases menu grids save their edits.
BEGIN TRANSACTION;

CREATE TABLE country (dxcc INTEGER, prefix TEXT, name TEXT, latitude TEXT, longitude TEXT, pkey INTEGER PRIMARY KEY);
-- The first row by name is a placeholder: Form1 drops the first item of the country list.
INSERT INTO country (dxcc, prefix, name, latitude, longitude) VALUES
 (0, '', '', '0', '0'),
 (291, 'K', 'United States', '37.53', '-91.67'),
 (1, 'VE', 'Canada', '44.35', '-78.75'),
 (223, 'G', 'England', '52.77', '-1.47'),
 (230, 'DL', 'Germany', '51.00', '10.00'),
 (339, 'JA', 'Japan', '36.40', '138.38'),
 (248, 'I', 'Italy', '42.82', '12.58'),
 (150, 'VK', 'Australia', '-23.70', '132.33');

-- new is the country prefix that old, the start of a call sign, belongs to.
CREATE TABLE prefix (old TEXT, new TEXT, pkey INTEGER PRIMARY KEY);
INSERT INTO prefix (old, new) VALUES
 ('K', 'K'), ('W', 'K'), ('N', 'K'), ('AA', 'K'), ('AB', 'K'), ('AC', 'K'),
 ('VE', 'VE'), ('VA', 'VE'),
 ('G', 'G'), ('M', 'G'), ('2E', 'G'),
 ('DL', 'DL'), ('DA', 'DL'), ('DJ', 'DL'), ('DK', 'DL'),
 ('JA', 'JA'), ('JH', 'JA'), ('JR', 'JA'),
 ('I', 'I'), ('IK', 'I'),
 ('VK', 'VK');

CREATE TABLE state (id TEXT, name TEXT, pkey INTEGER PRIMARY KEY);
INSERT INTO state (id, name) VALUES
 ('CA', 'California'), ('CT', 'Connecticut'), ('FL', 'Florida'), ('NY', 'New York'), ('TX', 'Texas');

-- state holds the state id in lower case.
CREATE TABLE county (name TEXT, state TEXT, pkey INTEGER PRIMARY KEY);
INSERT INTO county (name, state) VALUES
 ('Los Angeles', 'ca'), ('San Diego', 'ca'),
 ('Fairfield', 'ct'), ('Hartford', 'ct'), ('New Haven', 'ct'),
 ('Miami-Dade', 'fl'),
 ('Albany', 'ny'), ('Kings', 'ny'),
 ('Harris', 'tx');

-- In ClsGlobal.strBands order; Form1 adds GEN when it is missing.
CREATE TABLE bands (name TEXT, pkey INTEGER PRIMARY KEY);
INSERT INTO bands (name) VALUES
 ('160M'), ('80M'), ('60M'), ('40M'), ('30M'), ('20M'), ('17M'), ('15M'), ('12M'), ('10M'), ('6M'), ('2M'), ('1.25M'), ('70CM'), ('23CM');

-- Award member lists, refilled by ClsGlobal.Read*Data from the data files.
CREATE TABLE EPC (callsign TEXT, number INTEGER, pkey INTEGER PRIMARY KEY);
INSERT INTO EPC (callsign, number) VALUES ('K1ABC', 1), ('G3ABC', 2);
CREATE TABLE P070 (callsign TEXT, number INTEGER, pkey INTEGER PRIMARY KEY);
INSERT INTO P070 (callsign, number) VALUES ('K1ABC', 1), ('DL1ABC', 2);
CREATE TABLE DMC (callsign TEXT, number INTEGER, pkey INTEGER PRIMARY KEY);
INSERT INTO DMC (callsign, number) VALUES ('K1ABC', 1), ('JA1ABC', 2);
CREATE TABLE DMG30 (callsign TEXT, number TEXT, pkey INTEGER PRIMARY KEY);
INSERT INTO DMG30 (callsign, number) VALUES ('K1ABC', '1'), ('VE3ABC', '2');
CREATE TABLE tenten (callsign TEXT, ten TEXT, vp TEXT, pkey INTEGER PRIMARY KEY);
INSERT INTO tenten (callsign, ten, vp) VALUES ('K1ABC', '1001', '5'), ('G3ABC', '1002', '');

COMMIT;
