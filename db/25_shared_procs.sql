-- Procedures and functions that more than one screen family calls, and the columns the screens need in
-- framework tables (10_framework_schema.sql loads after 05_screens_schema.sql, so they are added here).
-- Table-valued functions RFT_* are procedures that leave their rows in the temporary table of their name.
ALTER TABLE SAM_COMPANIES ADD COLUMN IF NOT EXISTS CCOMPANY_STATUS VARCHAR(10), ADD COLUMN IF NOT EXISTS INO_USERS INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS OCOMPANY_LOGO LONGBLOB;
ALTER TABLE SAM_USER_COMPANY ADD COLUMN IF NOT EXISTS CPROPERTY_ID VARCHAR(20);
ALTER TABLE SAM_PROGRAM ADD COLUMN IF NOT EXISTS CMODULE_ID VARCHAR(20), ADD COLUMN IF NOT EXISTS CMODULE_NAME VARCHAR(100);
ALTER TABLE SAM_MAIL_MERGE_TEMPLATE ADD COLUMN IF NOT EXISTS CCREATE_BY VARCHAR(20), ADD COLUMN IF NOT EXISTS DCREATE_DATE DATETIME,
  ADD COLUMN IF NOT EXISTS CUPDATE_BY VARCHAR(20), ADD COLUMN IF NOT EXISTS DUPDATE_DATE DATETIME;
ALTER TABLE GST_EMAIL_OUTBOX ADD COLUMN IF NOT EXISTS LFLAG_ERROR TINYINT(1) DEFAULT 0, ADD COLUMN IF NOT EXISTS CERROR_MESSAGE VARCHAR(2000),
  ADD COLUMN IF NOT EXISTS CPROCESS_DATE VARCHAR(8), ADD COLUMN IF NOT EXISTS CSMTP_TYPE_ID VARCHAR(20),
  ADD COLUMN IF NOT EXISTS DCREATE_DATE DATETIME;

DELIMITER //

-- The database's current date and time for a company (all companies share this server's clock).
CREATE FUNCTION RFN_GET_DB_TODAY(pcCompanyId VARCHAR(20)) RETURNS DATETIME NOT DETERMINISTIC NO SQL
BEGIN
  RETURN NOW();
END //

-- Codes of a class in a language; a code without a row in that language falls back to its 'EN' row.
-- plActiveOnly = 1 keeps active codes only. The fourth argument is taken and not used.
CREATE PROCEDURE RFT_GET_GSB_CODE_INFO(pcClassId VARCHAR(30), pcLangId VARCHAR(10), plActiveOnly TINYINT, piOption INT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS RFT_GET_GSB_CODE_INFO;
  CREATE TEMPORARY TABLE RFT_GET_GSB_CODE_INFO AS
    SELECT A.CCODE, A.CNAME, A.ISEQ, A.LACTIVE FROM GSB_CODE_INFO A
    WHERE A.CCLASS_ID = pcClassId
      AND (A.CLANG_ID = pcLangId OR (A.CLANG_ID = 'EN' AND NOT EXISTS (SELECT 1 FROM GSB_CODE_INFO B
        WHERE B.CCLASS_ID = A.CCLASS_ID AND B.CCODE = A.CCODE AND B.CLANG_ID = pcLangId)))
      AND (IFNULL(plActiveOnly, 0) = 0 OR A.LACTIVE = 1)
    ORDER BY A.ISEQ, A.CCODE;
END //

-- Properties of the company that the user is assigned to (within the assignment's dates when it has a
-- time limit), inactive properties (status '09') left out.
CREATE PROCEDURE RFT_GET_USER_PROPERTY_LIST(pcCompanyId VARCHAR(20), pcUserId VARCHAR(20))
BEGIN
  DROP TEMPORARY TABLE IF EXISTS RFT_GET_USER_PROPERTY_LIST;
  CREATE TEMPORARY TABLE RFT_GET_USER_PROPERTY_LIST AS
    SELECT A.* FROM BPM_PROPERTY A
    INNER JOIN BPM_PROPERTY_USER B ON B.CPROPERTY_ID = A.CPROPERTY_ID AND B.CUSER_ID = pcUserId
    WHERE A.CCOMPANY_ID = pcCompanyId AND IFNULL(A.CPROPERTY_STATUS, '') <> '09'
      AND (IFNULL(B.LTIME_LIMITATION, 0) = 0 OR DATE_FORMAT(NOW(), '%Y%m%d') BETWEEN B.CSTART_DATE AND B.CEND_DATE)
    ORDER BY A.CPROPERTY_ID;
END //

-- Properties of the company by status, as the New/Active/Inactive filter of BPM00100 sends it:
-- new (any status but '08' and '09'), active ('08'), inactive ('09'). The user argument is not used.
CREATE PROCEDURE RFT_GET_PROPERTY_LIST(pcCompanyId VARCHAR(20), pcUserId VARCHAR(20), plNew TINYINT, plActive TINYINT, plInactive TINYINT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS RFT_GET_PROPERTY_LIST;
  CREATE TEMPORARY TABLE RFT_GET_PROPERTY_LIST AS
    SELECT A.* FROM BPM_PROPERTY A
    WHERE A.CCOMPANY_ID = pcCompanyId
      AND ((plNew = 1 AND IFNULL(A.CPROPERTY_STATUS, '') NOT IN ('08', '09'))
        OR (plActive = 1 AND A.CPROPERTY_STATUS = '08') OR (plInactive = 1 AND A.CPROPERTY_STATUS = '09'))
    ORDER BY A.CPROPERTY_ID;
END //

-- With plWithChild = 1 the places under pcCode (the states of a country, the cities of a state), else the
-- place pcCode itself. Place names are kept in one language.
CREATE PROCEDURE RFT_GET_GSB_GEOGRAPHY_INFO(pcCode VARCHAR(20), pcLangId VARCHAR(10), plWithChild TINYINT)
BEGIN
  DROP TEMPORARY TABLE IF EXISTS RFT_GET_GSB_GEOGRAPHY_INFO;
  CREATE TEMPORARY TABLE RFT_GET_GSB_GEOGRAPHY_INFO AS
    SELECT CCODE, CPARENT_CODE, CNAME, LACTIVE, CREF_CODE FROM GSB_GEOGRAPHY
    WHERE (IFNULL(plWithChild, 0) = 1 AND CPARENT_CODE = pcCode) OR (IFNULL(plWithChild, 0) = 0 AND CCODE = pcCode)
    ORDER BY CNAME;
END //

-- Next reference number of a transaction, in the format set up in GSM01000: prefix and its delimiter, then
-- the parts in CSEQUENCE01..04 order ('01' department, '02' transaction code, '03' period: yyyyMM when
-- CPERIOD_MODE is '1', else yyyy, '04' running number of INUMBER_LENGTH digits), each followed by its
-- delimiter when a later part or the suffix follows, then the suffix. The running number is kept in
-- GSM_TRANSACTION_NUMBER per year and period (period '' when yearly); the period is the GSM_PERIOD_DT row
-- holding the reference date, else the date's own year and month. No department is given, so the
-- department part is empty. With LINCREMENT_FLAG = 0 no number is made (NULL). A code with no part set
-- takes period then number; a transaction code without a row is numbered so with 6 digits.
CREATE PROCEDURE RSP_GET_REFERENCE_NUMBER(pcPropertyId VARCHAR(20), pcTransactionCode VARCHAR(10), pcReferenceDate VARCHAR(8),
  OUT pcNewId VARCHAR(30))
BEGIN
  DECLARE lcDate VARCHAR(8) DEFAULT IF(IFNULL(pcReferenceDate, '') = '', DATE_FORMAT(NOW(), '%Y%m%d'), pcReferenceDate);
  DECLARE llIncrement, lnLength, lnLast, lnPos INT DEFAULT 0;
  DECLARE lcPeriodMode, lcDelPrefix, lcDelDept, lcDelTrans, lcDelPeriod, lcDelNumber VARCHAR(1) DEFAULT '';
  DECLARE lcPrefix, lcSuffix, lcDept VARCHAR(20) DEFAULT '';
  DECLARE lcSeq1, lcSeq2, lcSeq3, lcSeq4, lcSeq VARCHAR(2) DEFAULT '';
  DECLARE lcYear VARCHAR(4);
  DECLARE lcPeriodNo VARCHAR(2);
  DECLARE lcValue, lcBody, lcPending VARCHAR(100) DEFAULT '';
  SET pcNewId = NULL;
  IF EXISTS (SELECT 1 FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = pcPropertyId AND CTRANSACTION_CODE = pcTransactionCode) THEN
    SELECT IFNULL(LINCREMENT_FLAG, 0), IFNULL(CPERIOD_MODE, ''), IFNULL(INUMBER_LENGTH, 0), IFNULL(CPREFIX, ''), IFNULL(CSUFFIX, ''),
        IFNULL(CSEQUENCE01, ''), IFNULL(CSEQUENCE02, ''), IFNULL(CSEQUENCE03, ''), IFNULL(CSEQUENCE04, ''),
        IFNULL(CPREFIX_DELIMITER, ''), IFNULL(CDEPT_DELIMITER, ''), IFNULL(CTRANSACTION_DELIMITER, ''),
        IFNULL(CPERIOD_DELIMITER, ''), IFNULL(CNUMBER_DELIMITER, '')
      INTO llIncrement, lcPeriodMode, lnLength, lcPrefix, lcSuffix, lcSeq1, lcSeq2, lcSeq3, lcSeq4,
        lcDelPrefix, lcDelDept, lcDelTrans, lcDelPeriod, lcDelNumber
      FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = pcPropertyId AND CTRANSACTION_CODE = pcTransactionCode;
  ELSE
    SET llIncrement = 1, lnLength = 6;
  END IF;
  IF NOT (lcSeq1 IN ('01', '02', '03', '04') OR lcSeq2 IN ('01', '02', '03', '04') OR lcSeq3 IN ('01', '02', '03', '04')
          OR lcSeq4 IN ('01', '02', '03', '04')) THEN
    SET lcSeq1 = '03', lcSeq2 = '04';
  END IF;
  IF llIncrement = 1 THEN
    SELECT CCYEAR, CPERIOD_NO INTO lcYear, lcPeriodNo FROM GSM_PERIOD_DT
      WHERE CPROPERTY_ID = pcPropertyId AND lcDate BETWEEN CSTART_DATE AND CEND_DATE ORDER BY CCYEAR, CPERIOD_NO LIMIT 1;
    SET lcYear = IFNULL(lcYear, LEFT(lcDate, 4)), lcPeriodNo = IF(lcPeriodMode = '1', IFNULL(lcPeriodNo, SUBSTRING(lcDate, 5, 2)), '');
    INSERT INTO GSM_TRANSACTION_NUMBER (CPROPERTY_ID, CTRANSACTION_CODE, CCYEAR, CPERIOD_NO, CDEPT_CODE, ILAST_NUMBER, DCREATE_DATE, DUPDATE_DATE)
      VALUES (pcPropertyId, pcTransactionCode, lcYear, lcPeriodNo, lcDept, 1, NOW(), NOW())
      ON DUPLICATE KEY UPDATE ILAST_NUMBER = IFNULL(ILAST_NUMBER, 0) + 1, DUPDATE_DATE = NOW();
    SELECT ILAST_NUMBER INTO lnLast FROM GSM_TRANSACTION_NUMBER WHERE CPROPERTY_ID = pcPropertyId
      AND CTRANSACTION_CODE = pcTransactionCode AND CCYEAR = lcYear AND CPERIOD_NO = lcPeriodNo AND CDEPT_CODE = lcDept;
    SET lnPos = 1;
    WHILE lnPos <= 4 DO
      SET lcSeq = ELT(lnPos, lcSeq1, lcSeq2, lcSeq3, lcSeq4);
      SET lcValue = CASE lcSeq WHEN '01' THEN lcDept WHEN '02' THEN pcTransactionCode WHEN '03' THEN CONCAT(lcYear, lcPeriodNo)
        WHEN '04' THEN LPAD(lnLast, GREATEST(lnLength, LENGTH(lnLast)), '0') ELSE '' END;
      IF lcValue <> '' THEN
        SET lcBody = CONCAT(lcBody, lcPending, lcValue);
        SET lcPending = CASE lcSeq WHEN '01' THEN lcDelDept WHEN '02' THEN lcDelTrans WHEN '03' THEN lcDelPeriod ELSE lcDelNumber END;
      END IF;
      SET lnPos = lnPos + 1;
    END WHILE;
    SET pcNewId = LEFT(CONCAT(IF(lcPrefix = '', '', CONCAT(lcPrefix, lcDelPrefix)), lcBody,
      IF(lcSuffix = '', '', CONCAT(lcPending, lcSuffix))), 30);
  END IF;
END //

DELIMITER ;
