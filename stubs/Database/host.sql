-- Stand-in for the host's database: the host's tables that the plug-in reads (rooms, persons,
-- the phone directory, Liegenschaften, occupancy), a few rows of host data, and a few rows of the
-- plug-in's own tables to start with. RKV-ID: Liegenschaft (10) - floor (14) - room.
CREATE TABLE qrr_raum (rkv_id citext, raumbuchnummer citext, tuersnr citext, nutzung citext);
CREATE TABLE t_fms_person (pnr integer PRIMARY KEY, ident citext, vnam citext, fnam citext, dstnrzk citext, dstnrk citext, dvernr integer);
CREATE TABLE t_telvz_vwMitarbeiterErw (id integer, vorname citext, nachname citext, klappe citext, adresseID integer);
CREATE TABLE t_fms_liegenschaft (liegid citext, wirtschaftskoerper citext);
CREATE TABLE t_fms_belegung (pnr integer, rkv_id citext, abteilung citext);

INSERT INTO t_fms_liegenschaft VALUES
 ('000014-001', 'WK Nord'), ('000014-002', 'WK Süd'), ('000020-001', 'WK Ost');

INSERT INTO qrr_raum VALUES
 ('000014-001-106-0001', 'RB-100', 'T-1.01', 'Büro'),
 ('000014-001-106-0002', 'RB-101', 'T-1.02', 'Büro'),
 ('000014-001-106-0003', 'RB-102', 'T-1.03', 'Technik'),
 ('000014-001-107-0001', 'RB-200', 'T-2.01', 'Büro'),
 ('000014-001-107-0002', 'RB-201', 'T-2.02', 'Technik'),
 ('000014-002-001-0001', 'RB-300', 'T-3.01', 'Lager');

INSERT INTO t_fms_person VALUES
 (42, 'HM', 'Hans', 'Meier', 'IT-1', 'IT', 1),
 (43, 'EM', 'Erika', 'Mustermann', 'VW-2', 'VW', 0),
 (44, NULL, 'Karl', 'Klein', 'VW-3', 'VW', NULL),
 (45, 'PS', 'Paula', 'Schulz', 'IT-1', 'IT', 3),
 (46, 'MM', 'Max', 'Meiners', 'IT-2', 'IT', 1);

INSERT INTO t_fms_belegung VALUES
 (42, '000014-001-106-0001', 'Informationstechnik'),
 (43, '000014-001-107-0001', 'Verwaltung');

INSERT INTO t_telvz_vwMitarbeiterErw VALUES
 (42, 'Hans', 'Meier', '23', 311), (43, 'Erika', 'Mustermann', '99', 311), (44, 'Karl', 'Klein', '77', 200);

-- The plug-in's tables.
INSERT INTO t_tel_anlagen (anlagename, anlagenliegids) VALUES ('Zentrale', '''000014-001'''), ('Außenstelle', '''000014-002''');

INSERT INTO t_telefon_apparate VALUES ('OpenStage 40', 'Unify'), ('OpenStage 60', 'Unify');

INSERT INTO t_telefon_anlage (anlageid, an_equ, an_da, an_type, an_ad) VALUES
 (1, 'a1b2c3d4', '12', 'TLA', ''), (1, 'a1b2c3d5', '13', 'TLA', 'defekt'), (1, 'x9y8z7w6', '20', 'SLMA', '');

INSERT INTO t_umnt_verteiler (anlageid, lieg_id, vert_verteilernr, vert_kabel, vert_panell, vert_inserttyp, vert_insert, vert_rbnr, vert_rbnrverteiler, bemerkung) VALUES
 (1, '000014-001', 'V1', 'K1', 'P1', 'TYP1', '1', 'RB-100', 'RB-102', 'Bemerkung 1'),
 (1, '000014-001', 'V1', 'K2', 'P1', 'TYP1', '1', 'RB-101', 'RB-102', ''),
 (1, '000014-001', 'V1', 'K3', 'P1', 'TYP2', '2', 'RB-100', 'RB-102', ''),
 (1, '000014-001', 'V2', 'K10', 'P2', 'TYP1', '1', 'RB-200', 'RB-201', '');

INSERT INTO t_telefon (anlageid, hauptnummer, klappe, klappenbezeichnung, raumohneperson, equ, apparatetyp, dosennr, tinsert, inserttyp, hauptkabel, paar1, verteilernr, verteilerkabel1, anmerkung) VALUES
 (1, '100', '23', 'Empfang', false, 'a1b2c3d4', 'OpenStage 40', 'D1', '1', 'TYP1', 'HK1', '5', 'V1', 'K1', 'Tresen'),
 (1, '100', '24', 'Besprechung', true, NULL, NULL, NULL, '1', 'TYP1', NULL, NULL, 'V1', 'K2', NULL),
 (1, '100', '25', 'Lager', NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL),
 (1, '100', '26', 'Büro Mustermann', false, 'x9y8z7w6', 'OpenStage 60', 'D7', '1', 'TYP1', 'HK2', '7', 'V2', 'K10', NULL),
 (1, '100', '27', 'Büro Klein', false, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL, NULL);

INSERT INTO ixtelefonbuch (pnr, hauptnummer, klappe, anlageid, handy) VALUES
 (42, '100', '23', 1, '0170-1'), (43, '100', '26', 1, NULL), (44, '100', '27', 1, NULL);

INSERT INTO wi_lookup VALUES ('Zylinder', 'Z1', 'Zylinder 1'), ('Zylinder', 'Z2', 'Zylinder 2');
