-- GSM-B family (GSM01000 numbering and approval setup, GSM01100 transaction codes, GSM01300 chart of accounts,
-- GSB01010 synchronisation). Tables of GSM01000/GSM01100 are in 05_screens_schema.sql; RSP_GET_REFERENCE_NUMBER
-- (25_shared_procs.sql) reads the format this file's procedure writes.
-- Chart of accounts of a company (GSB_COA of 38_lookup_procs.sql, types 0 normal and 1 header; GSM01300) with its
-- audit columns, its property assignment (GSM01302), and the data a property receives
-- from a source property (GSB01010); 05_screens_schema.sql lacks them.
ALTER TABLE GSB_COA ADD COLUMN IF NOT EXISTS CCREATE_BY VARCHAR(20), ADD COLUMN IF NOT EXISTS DCREATE_DATE DATETIME,
  ADD COLUMN IF NOT EXISTS CUPDATE_BY VARCHAR(20), ADD COLUMN IF NOT EXISTS DUPDATE_DATE DATETIME;
CREATE TABLE IF NOT EXISTS GSB_COA_PROPERTY (
  CCOMPANY_ID VARCHAR(20) NOT NULL, CGLACCOUNT_NO VARCHAR(20) NOT NULL, CPROPERTY_ID VARCHAR(20) NOT NULL, CCREATE_BY VARCHAR(20),
  DCREATE_DATE DATETIME, PRIMARY KEY (CCOMPANY_ID, CGLACCOUNT_NO, CPROPERTY_ID));
CREATE TABLE IF NOT EXISTS GSB_CENTRALIZED_DATA (
  CCOMPANY_ID VARCHAR(20) NOT NULL, CDATA_CODE VARCHAR(10) NOT NULL, CSOURCE_COMPANY_ID VARCHAR(20) NOT NULL,
  PRIMARY KEY (CCOMPANY_ID, CDATA_CODE));

DELIMITER //

-- GSM01000 "Generate": gives every transaction code of the property the default numbering format that
-- RSP_GET_REFERENCE_NUMBER reads: running number kept per month, transaction code, period (yyyyMM) and a
-- 6-digit number ('02', '03', '04'), joined by '-', no department part, prefix or suffix.
CREATE PROCEDURE RSP_GENERATE_TRX_DEFAULT_FORMAT(pcPropertyId VARCHAR(20))
BEGIN
  UPDATE GSM_TRANSACTION_CODE SET LINCREMENT_FLAG = 1, LDEPT_MODE = 0, LTRANSACTION_MODE = 1, CPERIOD_MODE = '1',
      CPREFIX = '', CSUFFIX = '', INUMBER_LENGTH = 6, CSEQUENCE01 = '02', CSEQUENCE02 = '03', CSEQUENCE03 = '04', CSEQUENCE04 = '',
      CPREFIX_DELIMITER = '', CDEPT_DELIMITER = '', CTRANSACTION_DELIMITER = '-', CPERIOD_DELIMITER = '-', CNUMBER_DELIMITER = '',
      DUPDATE_DATE = NOW()
    WHERE CPROPERTY_ID = pcPropertyId;
END //

DELIMITER ;
