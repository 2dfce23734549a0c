-- Seed of the BPT e-form screens: property TWR01 of company RCD with admin assigned, two tenants with
-- their units, the four transaction codes with their terms (110030: number typed by the user, approval
-- by the approval setup, so approve/reject are off on the screen), the status names, the overtime
-- purposes, and one draft request made by a tenant in the tenant apps.
INSERT INTO BPM_PROPERTY (CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, CADDRESS, CCITY, CPROPERTY_STATUS, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES
  ('RCD', 'TWR01', 'Harbour Tower', 'Jl. Pelabuhan 5', 'JKT', '08', 'admin', NOW(), 'admin', NOW());
INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE, CCREATE_BY, DCREATE_DATE) VALUES
  ('RCD', 'TWR01', 'admin', 0, '', '', 'admin', NOW());
INSERT INTO BPM_TENANT (CPROPERTY_ID, CTENANT_ID, CTENANT_NAME, CPHONE_NO1, CEMAIL_ADDRESS, CCREATE_BY, DCREATE_DATE) VALUES
  ('TWR01', 'T001', 'PT Kopi Pagi', '0215550101', 'kopi@localhost', 'admin', NOW()),
  ('TWR01', 'T002', 'CV Buku Baru', '0215550102', 'buku@localhost', 'admin', NOW());
INSERT INTO BPM_TENANT_PROPERTY (CPROPERTY_ID, CTENANT_ID, CSEQ_NO, CBUILDING_ID, CBUILDING_NAME, CFLOOR_ID, CFLOOR_NAME, CUNIT_ID,
  CUNIT_TYPE, CUNIT_TYPE_NAME, CAGGREEMENT_NO, CAGGREEMENT_STATUS) VALUES
  ('TWR01', 'T001', 1, 'A', 'Tower A', 'GF', 'Ground Floor', 'A-GF-01', 'KIOSK', 'Kiosk', 'AGR-001', 'ACTIVE'),
  ('TWR01', 'T001', 2, 'A', 'Tower A', '01', 'Floor 1', 'A-01-03', 'SHOP', 'Shop', 'AGR-002', 'ACTIVE'),
  ('TWR01', 'T002', 1, 'A', 'Tower A', '02', 'Floor 2', 'A-02-07', 'OFFICE', 'Office', 'AGR-003', 'ACTIVE');
-- Numbers: prefix, yyyyMM, 4-digit running number of the month (e.g. WP2024010001).
INSERT INTO GSM_TRANSACTION_CODE (CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME, CPROGRAM_ID, LINCREMENT_FLAG, CPERIOD_MODE,
  CPREFIX, CSEQUENCE01, CSEQUENCE02, INUMBER_LENGTH, LAPPROVAL_FLAG) VALUES
  ('TWR01', '110010', 'Fit-out Work Permit', 'BPT00100', 1, '1', 'WP', '03', '04', 4, 0),
  ('TWR01', '110020', 'Fit-out Goods In/Out', 'BPT00200', 1, '1', 'FG', '03', '04', 4, 0),
  ('TWR01', '110030', 'Regular Goods In/Out', 'BPT00300', 0, '1', 'RG', '03', '04', 4, 1),
  ('TWR01', '110040', 'Overtime Request', 'BPT00400', 1, '1', 'OT', '03', '04', 4, 0);
INSERT INTO GSM_TRANSACTION_NUMBER (CPROPERTY_ID, CTRANSACTION_CODE, CCYEAR, CPERIOD_NO, CDEPT_CODE, ILAST_NUMBER, DCREATE_DATE) VALUES
  ('TWR01', '110010', '2024', '01', '', 1, NOW());
INSERT INTO BPM_TERM_CONDITION (CPROPERTY_ID, CTRANSACTION_CODE, CTERM_CONDITION, LEDITABLE_ON_TRX, CCREATE_BY, DCREATE_DATE) VALUES
  ('TWR01', '110010', 'Work only within the approved hours; keep the corridor clear.', 1, 'admin', NOW()),
  ('TWR01', '110020', 'Goods move through the loading dock only.', 0, 'admin', NOW()),
  ('TWR01', '110030', 'Goods move through the service lift only.', 0, 'admin', NOW()),
  ('TWR01', '110040', 'Overtime air conditioning and lighting are charged per hour.', 0, 'admin', NOW());
INSERT INTO GSB_CODE_INFO (CCLASS_ID, CLANG_ID, CCODE, CNAME) VALUES
  ('_BP_TRANSACTION_STATUS', 'EN', '00', 'Draft'), ('_BP_TRANSACTION_STATUS', 'EN', '01', 'Submitted'),
  ('_BP_TRANSACTION_STATUS', 'EN', '03', 'Approved'), ('_BP_TRANSACTION_STATUS', 'EN', '09', 'Rejected'),
  ('_BP_WORKING_STATUS', 'EN', '01', 'In Progress'), ('_BP_WORKING_STATUS', 'EN', '02', 'Done'),
  ('_BP_OVERTIME_FOR', 'EN', 'AC', 'Air Conditioning'), ('_BP_OVERTIME_FOR', 'EN', 'LG', 'Lighting');
INSERT INTO BPT_TRANSACTION_HD (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, CREFERENCE_DATE, CTENANT_ID, CUNIT_TYPE, CPIC_NAME,
  CPHONE_NO, CTRANSACTION_STATUS, CWORKING_STATUS, CWORK_SCH_DATE_FROM, CWORK_SCH_DATE_TO, CWORK_SCH_TIME_FROM, CWORK_SCH_TIME_TO,
  CCREATE_BY, DCREATE_DATE) VALUES
  ('TWR01', '110010', 'WP2024010001', '20240105', 'T001', 'KIOSK', 'Andi', '0811000001', '00', '', '20240110', '20240112', '22:00', '05:00',
   'T001', NOW());
INSERT INTO BPT_TRANSACTION_DT (CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_NO, ISEQ_NO, CREFERENCE_DATE, CWORK_ITEM_LIST, IQTY,
  CDESCRIPTION, CWORKING_STATUS) VALUES
  ('TWR01', '110010', 'WP2024010001', 1, '20240105', 'Ceiling repair', 1, 'Replace two ceiling panels', ''),
  ('TWR01', '110010', 'WP2024010001', 2, '20240105', 'Painting', 2, 'Front wall', '');
