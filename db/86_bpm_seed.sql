-- Seed of the BPM screens: two properties of company RCD with admin assigned, the code tables their
-- combos read (approval options, activities, languages), the approval setting of property
-- activation (BP00300, no approval), and transaction codes of the first property.
INSERT INTO BPM_PROPERTY (CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, CADDRESS, CCITY, CSTATE_ID, CCOUNTRY_ID, CCONTACT_NAME,
  CCONTACT_EMAIL, CPROPERTY_STATUS, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES
  ('RCD', 'P001', 'Green Tower', 'Jl. Sudirman 1', 'JKT', 'DKI', 'ID', 'Budi', 'budi@localhost', '08', 'admin', NOW(), 'admin', NOW()),
  ('RCD', 'P002', 'Blue Residence', 'Jl. Thamrin 2', 'JKT', 'DKI', 'ID', 'Sari', 'sari@localhost', '00', 'admin', NOW(), 'admin', NOW());
INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE, CCREATE_BY, DCREATE_DATE) VALUES
  ('RCD', 'P001', 'admin', 0, '', '', 'admin', NOW()), ('RCD', 'P002', 'admin', 0, '', '', 'admin', NOW());
INSERT INTO GSB_CODE_INFO (CCLASS_ID, CLANG_ID, CCODE, CNAME) VALUES
  ('_GS_APVOPTION', 'EN', '0', 'No Approval'), ('_GS_APVOPTION', 'EN', '1', 'One Approver'),
  ('_GS_APVOPTION', 'EN', '2', 'All Approvers'),
  ('_GS_ACTIVITYAPV', 'EN', 'BP00100', 'Property Approval'), ('_GS_ACTIVITYAPV', 'EN', 'BP00300', 'Property Activation'),
  ('_GS_LANGUAGE', 'en', 'en', 'English'), ('_GS_LANGUAGE', 'en', 'id', 'Indonesian');
INSERT INTO GSM_ACTIVITY_APPROVAL (CCOMPANY_ID, CAPPROVAL_CODE, CAPV_LOG_GRP, IAPPROVAL_OPTION, CUPDATE_BY, DUPDATE_DATE) VALUES
  ('RCD', 'BP00100', 'BPM', 0, 'admin', NOW()), ('RCD', 'BP00300', 'BPM', 0, 'admin', NOW());
INSERT INTO GSM_TRANSACTION_CODE (CPROPERTY_ID, CTRANSACTION_CODE, CTRANSACTION_NAME) VALUES
  ('P001', '110010', 'Working Permit'), ('P001', '110020', 'Goods Permit'), ('P001', '110040', 'Overtime Request');
