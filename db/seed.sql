-- Seed data. Dates are relative to today, so the page's default range (yesterday..today) shows
-- indents. It empties the tables first, so it can be loaded again to reset the data.

TRUNCATE store_issue, indent_line, indent, authority, item_offer, supplier, unit_stock, store_stock,
         item, medicine_type, users, org_unit, store, hospital;

INSERT INTO hospital VALUES ('HO1', 'City General Hospital', 2, 3);
INSERT INTO store VALUES ('ST1', 'Main Pharmacy Store', 'HO1'), ('ST2', 'Casualty Sub Store', 'HO1');
INSERT INTO org_unit VALUES ('OU1', 'General Ward'), ('OU2', 'Intensive Care Unit'), ('OU3', 'Casualty');
INSERT INTO users VALUES ('US1', 'Admin'), ('US2', 'Ward Nurse');
INSERT INTO medicine_type VALUES ('MT1', 'Tablets'), ('MT2', 'Injections'), ('MT3', 'Syrups');

INSERT INTO item (IT_CODE, ITC_DESC, CMC_DESC, MFC_DESC, UNIT, ITN_STRIP, MT_CODE) VALUES
    ('IT001', 'Paracetamol 500mg Tab',   'Paracetamol',  'Acme Pharma',  'Tab',  10, 'MT1'),
    ('IT002', 'Amoxicillin 250mg Cap',   'Amoxicillin',  'Medico Labs',  'Cap',   1, 'MT1'),
    ('IT003', 'Ceftriaxone 1g Inj',      'Ceftriaxone',  'Medico Labs',  'Vial',  1, 'MT2'),
    ('IT004', 'Ondansetron 4mg Inj',     'Ondansetron',  'Acme Pharma',  'Amp',   1, 'MT2'),
    ('IT005', 'Cetirizine 10mg Tab',     'Cetirizine',   'Acme Pharma',  'Tab',  10, 'MT1'),
    ('IT006', 'Pantoprazole 40mg Tab',   'Pantoprazole', 'Medico Labs',  'Tab',  15, 'MT1'),
    ('IT007', 'Paracetamol 125mg Syrup', 'Paracetamol',  'Acme Pharma',  'Btl',   1, 'MT3');

INSERT INTO store_stock VALUES
    ('ST1', 'IT001', 500), ('ST1', 'IT002', 200), ('ST1', 'IT003', 50), ('ST1', 'IT004', 80),
    ('ST1', 'IT005', 120), ('ST1', 'IT006', 300), ('ST1', 'IT007', 40), ('ST2', 'IT001', 60);
INSERT INTO unit_stock VALUES
    ('OU1', 'IT001', 40), ('OU1', 'IT006', 10), ('OU2', 'IT003', 5), ('OU2', 'IT004', 12),
    ('OU3', 'IT001', 20), ('OU3', 'IT002', 15);

INSERT INTO supplier VALUES ('SU1', 'Apex Distributors'), ('SU2', 'Bharat Medical Agencies'),
    ('SU3', 'City Pharma Traders');

-- IT005 has no offer at all; IT003's offer has no purchase rate
INSERT INTO item_offer VALUES
    ('HO1', 'IT001', 'SU1', 10, 1, 1.50),
    ('HO1', 'IT001', 'SU2', 10, 2, 1.60),
    ('HO1', 'IT002', 'SU1', 10, 1, 12.50),
    ('HO1', 'IT002', 'SU3', 20, 1, 12.00),
    ('HO1', 'IT003', 'SU2', 5, 1, NULL),
    ('HO1', 'IT004', 'SU1', 10, 1, 8.00),
    ('HO1', 'IT006', 'SU2', 10, 2, 4.25),
    ('HO1', 'IT007', 'SU3', 12, 1, 30.00);

INSERT INTO authority VALUES ('DA1', 'Medical Superintendent'), ('DA2', 'Chief Pharmacist');

-- 101 authorised, 102 pending, 103 authorised with a purchase order, 104 pending (spare, for
-- tests that authorise one), 105 pending but older than yesterday, 106 in the other store.
INSERT INTO indent (INC_SLNO, IN_NO, IND_DATE, ST_CODE, OU_CODE, INN_ORDERFORDAY, INC_MARK, MT_CODE,
                    INC_REREQUEST, INC_REMARK, US_CODE, DA_CODE, INC_AUTHUSCODE, IND_AUTHDATE,
                    INC_MACHINE, INC_OSUSER, PO_NO) VALUES
    ('101', 'IND/101', CURRENT_DATE - 1, 'ST1', 'OU1', 7, 'Y', 'MT1', 'N', 'Weekly ward stock', 'US2',
     'DA1', 'US1', CURRENT_DATE - 1 + TIME '10:30', '127.0.0.1', 'pharmacy', NULL),
    ('102', 'IND/102', CURRENT_DATE, 'ST1', 'OU2', 3, 'N', 'MT2', 'Y', 'Urgent for ICU', 'US2',
     NULL, NULL, NULL, NULL, NULL, NULL),
    ('103', 'IND/103', CURRENT_DATE - 1, 'ST1', 'OU1', 7, 'Y', 'MT1', 'N', NULL, 'US1',
     'DA2', 'US1', CURRENT_DATE - 1 + TIME '11:00', '127.0.0.1', 'pharmacy', 'PO/501'),
    ('104', 'IND/104', CURRENT_DATE, 'ST1', 'OU3', 5, 'N', 'MT1', 'N', 'Casualty top-up', 'US1',
     NULL, NULL, NULL, NULL, NULL, NULL),
    ('105', 'IND/105', CURRENT_DATE - 5, 'ST1', 'OU1', 7, 'N', 'MT2', 'N', NULL, 'US2',
     NULL, NULL, NULL, NULL, NULL, NULL),
    ('106', 'IND/106', CURRENT_DATE, 'ST2', 'OU3', 2, 'N', 'MT1', 'N', NULL, 'US2',
     NULL, NULL, NULL, NULL, NULL, NULL);

INSERT INTO indent_line (INC_SLNO, ITN_SLNO, IT_CODE, SU_CODE, INN_QTY, INN_FREE, INN_SALEQTY, INN_RATE,
                         DO_CODE, DOC_NAME) VALUES
    ('101', 1, 'IT001', 'SU1', 100, 10, 0, 1.50, NULL, NULL),
    ('101', 2, 'IT006', 'SU2', 60, 10, 0, 4.25, NULL, NULL),
    ('102', 1, 'IT003', 'SU2', 20, 4, 0, 0, 'DO1', 'Dr. Rao'),
    ('102', 2, 'IT004', 'SU1', 30, 3, 0, 8.00, NULL, NULL),
    ('103', 1, 'IT002', 'SU1', 100, 10, 0, 12.50, NULL, NULL),
    ('103', 2, 'IT005', NULL, 50, 0, 0, 0, NULL, NULL),
    ('104', 1, 'IT001', 'SU1', 40, 4, 0, 1.50, NULL, NULL),
    ('104', 2, 'IT002', 'SU3', 20, 1, 0, 12.00, NULL, NULL),
    ('104', 3, 'IT005', NULL, 30, 0, 0, 0, NULL, NULL),
    ('105', 1, 'IT003', 'SU2', 10, 2, 0, 0, NULL, NULL),
    ('105', 2, 'IT004', 'SU1', 10, 1, 0, 8.00, NULL, NULL),
    ('106', 1, 'IT001', 'SU1', 20, 2, 0, 1.50, NULL, NULL),
    ('106', 2, 'IT005', NULL, 10, 0, 0, 0, NULL, NULL);

-- issued from the stores: today, yesterday and earlier
INSERT INTO store_issue VALUES
    ('ST1', 'IT001', CURRENT_DATE, 30), ('ST1', 'IT001', CURRENT_DATE - 1, 20),
    ('ST1', 'IT002', CURRENT_DATE, 10), ('ST1', 'IT003', CURRENT_DATE - 3, 5),
    ('ST2', 'IT001', CURRENT_DATE, 7);
