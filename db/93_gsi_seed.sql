-- Seed of the GSI inquiries: the audited tables of two groups with their fields, the changes of two
-- records in company RCD's log (a product of GSM04300 added then edited, a department of GSM00500
-- deleted), the name of the approval log group BPM and two approvals of the BPM activities.
INSERT INTO GST_AUDIT_GROUP (CGROUP_ID, CGROUP_NAME) VALUES ('GSM', 'General Setup'), ('ORG', 'Organisation');
INSERT INTO GST_AUDIT_TABLE (CTABLE_ID, CTABLE_NAME, CGROUP_ID) VALUES
  ('GSM_PRODUCT', 'Product', 'GSM'), ('GSM_DEPARTMENT', 'Department', 'ORG');
INSERT INTO GST_AUDIT_FIELD (CTABLE_ID, CFIELD_ID, CFIELD_NAME) VALUES
  ('GSM_PRODUCT', 'CPRODUCT_NAME', 'Product Name'), ('GSM_PRODUCT', 'NREPLACEMENT_COST', 'Replacement Cost'),
  ('GSM_DEPARTMENT', 'CDEPT_NAME', 'Department Name');
INSERT INTO GST_AUDIT_LOG (CRECID, CFIELD_ID, CCOMPANY_ID, CTABLE_ID, CPROGRAM_ID, CUSER_ID, CACTION_FLAG, CKEY_VALUE, CREFERENCE,
  CINFO_VALUE, DAUDIT_DATE, COLD_VALUE, CNEW_VALUE) VALUES
  ('A0001', 'CPRODUCT_NAME', 'RCD', 'GSM_PRODUCT', 'GSM04300', 'admin', 'I', 'RCD|PRD01', 'PRD01', 'Product PRD01', '2026-01-10 09:00:00', '', 'Cement'),
  ('A0002', 'CPRODUCT_NAME', 'RCD', 'GSM_PRODUCT', 'GSM04300', 'admin', 'U', 'RCD|PRD01', 'PRD01', 'Product PRD01', '2026-01-12 10:00:00', 'Cement', 'Cement 50kg'),
  ('A0002', 'NREPLACEMENT_COST', 'RCD', 'GSM_PRODUCT', 'GSM04300', 'admin', 'U', 'RCD|PRD01', 'PRD01', 'Product PRD01', '2026-01-12 10:00:00', '100', '120'),
  ('A0003', 'CDEPT_NAME', 'RCD', 'GSM_DEPARTMENT', 'GSM00500', 'admin', 'D', 'P002|D01', 'D01', 'Department D01', '2026-01-15 11:00:00', 'Finance', '');
INSERT INTO GSB_CODE_INFO (CCLASS_ID, CLANG_ID, CCODE, CNAME) VALUES ('_GS_APV_LOG_GRP', 'EN', 'BPM', 'Property Management');
INSERT INTO GST_ACTIVITY_APPROVAL_LOG (CCOMPANY_ID, CAPPROVAL_CODE, CREFERENCE_NO, CREFERENCE_INFO, CAPPROVAL_DATE, CAPPROVAL_USER_ID,
  CACTIVITY_USER_ID, CREASON_CODE, CAPPROVAL_NOTE, DCREATE_DATE) VALUES
  ('RCD', 'BP00100', 'P001', 'P001|', '', 'admin', 'admin', '', 'Property approved', '2026-02-02 08:30:00'),
  ('RCD', 'BP00300', 'P002', 'P002|opened', '', 'admin', 'admin', 'R01', 'Property activated', '2026-02-05 14:00:00');
