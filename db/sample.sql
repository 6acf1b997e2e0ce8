-- Sample rows for trying the program: the masters that other parts of the ERP keep, a few items,
-- and GL, visa and travel rows for the Find window (branch 01 is the session's branch).
INSERT INTO icitemctrl (ctrlcode, ctrldesc, iscancel) VALUES
  ('FG', 'Finished Goods', 0), ('RM', 'Raw Material', NULL), ('OLD', 'Old Set', 1);
INSERT INTO icitemmanuf (manufcode, manufdesc, iscancel) VALUES
  (1, 'Pak Cables Ltd', 0), (2, 'Fast Cables', NULL), (3, 'Closed Works', 1);
INSERT INTO icitemtypes (itemtypecode, itemtypedesc, iscancel) VALUES
  (1, 'Cable', 0), (2, 'Wire', 0), (3, 'Accessory', NULL);
INSERT INTO icitemcate (catecode, catedesc, iscancel) VALUES
  (1, 'Electrical', 0), (2, 'Networking', 0), (3, 'Retired', 1);
INSERT INTO icitembrands (brandcode, branddesc, iscancel) VALUES
  (1, 'Pak Star', 0), (2, 'Fast Line', 0), (3, 'Unbranded', NULL);
INSERT INTO icitemunits (itemunitcode, itemunitdesc, iscancel) VALUES
  (1, 'COILS', 0), (2, 'MTRS', 0), (3, 'PCS', NULL), (4, 'ROLLS', 0);
INSERT INTO icitemgroup (itemgroup) VALUES ('CABLES'), ('WIRES');
INSERT INTO icitems (itemcode, itemnumber, itemdesc, ctrlcode, ctrldesc, itemtypecode, itemtypedesc, brandcode, branddesc,
  catecode, catedesc, manufcode, manufdesc, pkngunit, packsize, measunit, staxpct, costprice, purcprice, saleprice,
  minstock, maxstock, reordlevel, inactive, itemstatus, iscancel, entruser, entrdate) VALUES
  (1, 1, 'Copper Cable 3 Core', 'FG', 'Finished Goods', 1, 'Cable', 1, 'Pak Star', 1, 'Electrical', 1, 'Pak Cables Ltd',
   'COILS', 1, 'MTRS', 17, 900, 950, 1200, 10, 100, 20, 0, 'ACTIVE', 0, 'ADMIN', '2026-01-05 10:00'),
  (2, 2, 'CAT6 Network Cable', 'FG', 'Finished Goods', 1, 'Cable', 2, 'Fast Line', 2, 'Networking', 2, 'Fast Cables',
   'ROLLS', 1, 'MTRS', 17, 4000, 4200, 5000, 5, 50, 10, 0, 'ACTIVE', 0, 'ADMIN', '2026-01-05 10:05'),
  (3, 3, 'PVC Wire 7/29', 'RM', 'Raw Material', 2, 'Wire', 3, 'Unbranded', 1, 'Electrical', 1, 'Pak Cables Ltd',
   'COILS', 1, 'MTRS', 0, 300, 320, 400, 20, 200, 40, 0, 'ACTIVE', 0, 'ADMIN', '2026-01-06 09:00'),
  (4, 4, 'Cable Ties 8 inch', 'FG', 'Finished Goods', 3, 'Accessory', 2, 'Fast Line', 2, 'Networking', 2, 'Fast Cables',
   'PCS', 100, 'PCS', 17, 150, 160, 250, 0, 0, 0, 0, 'ACTIVE', 0, 'ADMIN', '2026-01-06 09:30');
INSERT INTO ictran (itemcode) VALUES (1);
INSERT INTO glaccts (acctcode, acctdesc, accttype, ctrldetl, inactive, iscancel, brancode) VALUES
  ('C001', 'Ali Traders', 'CUSTOMERS', 2, 0, 0, '01'),
  ('P001', 'Bashir and Sons', 'PARTIES', 2, NULL, NULL, '01'),
  ('V001', 'City Suppliers', 'VENDORS', 2, 0, 0, '01'),
  ('K001', 'Cash in Hand', 'CASH', 2, 0, 0, '01'),
  ('B001', 'Bank Current Account', 'BANK', 2, 0, 0, '01'),
  ('C900', 'Closed Customer', 'CUSTOMERS', 2, 0, 1, '01'),
  ('C002', 'Other Branch Customer', 'CUSTOMERS', 2, 0, 0, '02');
INSERT INTO opvisatype (vtypecode, vtypedesc, iscancel, brancode) VALUES
  ('UMR', 'Umrah Visa', 0, '01'), ('VIS', 'Visit Visa', NULL, '01'), ('WRK', 'Work Visa', 0, '02');
INSERT INTO glmast (package, passname, passportno, passfather, nationality, ticketno, sector, pickflight, pickfrom,
  dropflight, dropto, iscancel, brancode) VALUES
  ('Economy 15 Days', 'Ahmed Khan', 'AB1234567', 'Karim Khan', 'PAKISTANI', 'T-1001', 'KHI-JED', 'PK701', 'Jeddah', 'PK702', 'Karachi', 0, '01'),
  ('Premium 21 Days', 'Sara Ali', 'CD7654321', 'Ali Raza', 'PAKISTANI', 'T-1002', 'LHE-MED', 'PK721', 'Madinah', 'PK701', 'Jeddah', NULL, '01'),
  ('Other Branch', 'Omar Farooq', 'EF1111111', 'Farooq Ahmed', 'PAKISTANI', 'T-2001', 'ISB-JED', 'SV700', 'Jeddah', 'SV701', 'Islamabad', 0, '02');
