-- Seed of the GSM-A screens: the department tree and centers of property P002 (GSM00500).
INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, HLVL, CCENTER_CODE, LEVERYONE_FLAG,
  LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE) VALUES
  ('P002', 'P002', 'Blue Residence', '', 0, 'P002', '', 1, 1, '', 0, 'admin', NOW(), 'admin', NOW()),
  ('P002', 'ACC', 'Accounting', 'P002', 1, 'P002/ACC', 'C01', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW()),
  ('P002', 'HRD', 'Human Resources', 'P002', 1, 'P002/HRD', 'C01', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW()),
  ('P002', 'PAY', 'Payroll', 'HRD', 2, 'P002/HRD/PAY', '', 0, 1, '', 0, 'admin', NOW(), 'admin', NOW());
INSERT INTO GSM_CENTER (CPROPERTY_ID, CCENTER_CODE, CCENTER_NAME, LACTIVE_FLAG) VALUES
  ('P002', 'C01', 'Head Office', 1), ('P002', 'C02', 'Branch Office', 1), ('P002', 'C09', 'Closed Center', 0);
INSERT INTO GSM_DEPT_USER (CPROPERTY_ID, CDEPT_CODE, CUSER_ID, CCREATE_BY, DCREATE_DATE) VALUES
  ('P002', 'ACC', 'admin', 'admin', NOW());
