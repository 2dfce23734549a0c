-- Seed of the shared lookups for company RCD: the places of the state and city combos, the chart of accounts,
-- products, journal groups, categories, taxes, departments with their request masters, the languages
-- (_LANGUAGE). The units of the unit lookup are in 84_bpt_seed.sql.
INSERT INTO GSB_GEOGRAPHY (CCODE, CPARENT_CODE, CNAME) VALUES
  ('ID', '', 'Indonesia'), ('DKI', 'ID', 'DKI Jakarta'), ('JBR', 'ID', 'Jawa Barat'),
  ('JKT', 'DKI', 'Jakarta'), ('BDG', 'JBR', 'Bandung'), ('BGR', 'JBR', 'Bogor');
-- The accounts complete as GSM01300 writes them: its list reads the creator and both dates.
INSERT INTO GSB_COA (CCOMPANY_ID, CGLACCOUNT_NO, CGLACCOUNT_NAME, CGLACCOUNT_TP, CBSIS, CDBCR, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES
  ('RCD', '1101', 'Cash', '0', 'B', 'D', 'admin', NOW(), 'admin', NOW()), ('RCD', '1102', 'Bank', '0', 'B', 'D', 'admin', NOW(), 'admin', NOW()),
  ('RCD', '4101', 'Rental Income', '0', 'I', 'C', 'admin', NOW(), 'admin', NOW()), ('RCD', '1100', 'Cash and Bank', '1', 'B', 'D', 'admin', NOW(), 'admin', NOW());
INSERT INTO GSM_PRODUCT (CCOMPANY_ID, CPRODUCT_ID, CPRODUCT_NAME) VALUES
  ('RCD', 'PRD001', 'Light Bulb'), ('RCD', 'PRD002', 'Air Filter'), ('RCD', 'PRD003', 'Door Lock');
INSERT INTO GSM_JOURNAL_GROUP (CCOMPANY_ID, CJRNGRP_TYPE, CJRNGRP_CODE, CJRNGRP_NAME) VALUES
  ('RCD', '3', 'JG01', 'Maintenance Stock'), ('RCD', '3', 'JG02', 'Office Supplies'), ('RCD', '1', 'JG09', 'Sales');
INSERT INTO GSM_CATEGORY (CCOMPANY_ID, CCATEGORY_ITEM, CCATEGORY_TYPE, CCATEGORY_CODE, CCATEGORY_DESC, CCATEGORY_PARENT) VALUES
  ('RCD', '21', 'C', 'ELC', 'Electrical', ''), ('RCD', '21', 'C', 'MEC', 'Mechanical', ''),
  ('RCD', '21', 'S', 'LMP', 'Lamps', 'ELC'), ('RCD', '21', 'S', 'CBL', 'Cables', 'ELC'), ('RCD', '21', 'S', 'FLT', 'Filters', 'MEC');
INSERT INTO GSM_TAX (CCOMPANY_ID, CTAX_CODE, CTAX_NAME) VALUES ('RCD', 'VAT11', 'VAT 11%'), ('RCD', 'NOTAX', 'No Tax');
-- P001's departments under its root RCD (91_gsmb_seed.sql), complete as GSM00500 writes them.
INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, HLVL, CCENTER_CODE, LEVERYONE_FLAG,
  LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES
  ('P001', 'ENG', 'Engineering', 'RCD', 1, 'RCD/ENG', '', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW()),
  ('P001', 'FIN', 'Finance', 'RCD', 1, 'RCD/FIN', '', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW()),
  ('P001', 'OLD', 'Closed Department', 'RCD', 1, 'RCD/OLD', '', 0, 0, '20240101', 0, 'admin', NOW(), 'admin', NOW());
INSERT INTO ICM_REQUEST_MASTER (CCOMPANY_ID, CDEPT_CODE, CREQUEST_CODE, CREQUEST_DESCRIPTION) VALUES
  ('RCD', 'ENG', 'SR01', 'Engineering Store Request'), ('RCD', 'FIN', 'SR02', 'Finance Store Request');
INSERT INTO PJM_REQUEST_MASTER (CCOMPANY_ID, CDEPT_CODE, CREQUEST_CODE, CREQUEST_DESCRIPTION) VALUES
  ('RCD', 'ENG', 'PR01', 'Engineering Purchase Request');
INSERT INTO GSB_CODE_INFO (CCLASS_ID, CLANG_ID, CCODE, CNAME) VALUES
  ('_LANGUAGE', 'EN', 'en', 'English'), ('_LANGUAGE', 'EN', 'id', 'Indonesian'), ('_LANGUAGE', 'EN', 'ja', 'Japanese');
