-- Procedures of the GSM-A screens: GSM00500 departments (005 GSM00500Cls), GSM04300 products,
-- GSM05005 translation and the GSI inquiries. Tables the screens use that 05_screens_schema.sql lacks
-- are created here.
CREATE TABLE IF NOT EXISTS GSB_TRANSLATE (
  CCOMPANY_ID VARCHAR(20) NOT NULL, CTABLE_NAME VARCHAR(64) NOT NULL, CLANG_ID VARCHAR(10) NOT NULL, CKEY_ID VARCHAR(255) NOT NULL,
  CTRANSLATION VARCHAR(255), CUPDATE_BY VARCHAR(20), DUPDATE_DATE DATETIME, PRIMARY KEY (CCOMPANY_ID, CTABLE_NAME, CLANG_ID, CKEY_ID));

DELIMITER //

-- The first department of a property: its root, level 0, coded and named after the property.
CREATE PROCEDURE RSP_GSM_DEPARTMENT_FIRST_TIME(pcPropertyId VARCHAR(20), pcUserId VARCHAR(20))
BEGIN
  INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, HLVL, CCENTER_CODE,
    LEVERYONE_FLAG, LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)
  SELECT pcPropertyId, pcPropertyId, IFNULL((SELECT CPROPERTY_NAME FROM BPM_PROPERTY WHERE CPROPERTY_ID = pcPropertyId LIMIT 1), pcPropertyId),
    '', 0, pcPropertyId, '', 1, 1, '', 0, pcUserId, NOW(), pcUserId, NOW()
  FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = pcPropertyId);
END //

CREATE PROCEDURE RSP_GSM_DEPARTMENT_ADD(pcPropertyId VARCHAR(20), pcParentDept VARCHAR(20), pcDeptCode VARCHAR(20),
  pcDeptName VARCHAR(100), piDeptLevel INT, pcCenterCode VARCHAR(20), plEveryone TINYINT, plActive TINYINT,
  pcNonActiveDate VARCHAR(8), pcUserId VARCHAR(20))
BEGIN
  INSERT INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, HLVL, CCENTER_CODE,
    LEVERYONE_FLAG, LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)
  VALUES (pcPropertyId, pcDeptCode, pcDeptName, pcParentDept, piDeptLevel,
    CONCAT(IFNULL((SELECT P.HLVL FROM GSM_DEPARTMENT P WHERE P.CPROPERTY_ID = pcPropertyId AND P.CDEPT_CODE = pcParentDept), ''), '/', pcDeptCode),
    pcCenterCode, plEveryone, plActive, IFNULL(pcNonActiveDate, ''), 0, pcUserId, NOW(), pcUserId, NOW());
END //

CREATE PROCEDURE RSP_GSM_DEPARTMENT_EDIT(pcPropertyId VARCHAR(20), pcParentDept VARCHAR(20), pcDeptCode VARCHAR(20),
  pcDeptName VARCHAR(100), piDeptLevel INT, pcCenterCode VARCHAR(20), plEveryone TINYINT, plActive TINYINT,
  pcNonActiveDate VARCHAR(8), pcUserId VARCHAR(20))
BEGIN
  UPDATE GSM_DEPARTMENT SET CDEPT_NAME = pcDeptName, CPARENT_DEPT = pcParentDept, IDEPT_LEVEL = piDeptLevel,
    CCENTER_CODE = pcCenterCode, LEVERYONE_FLAG = plEveryone, LACTIVE_FLAG = plActive,
    CNON_ACTIVE_DATE = IF(plActive = 1, '', IFNULL(pcNonActiveDate, '')), CUPDATE_BY = pcUserId, DUPDATE_DATE = NOW()
  WHERE CPROPERTY_ID = pcPropertyId AND CDEPT_CODE = pcDeptCode;
END //

-- Moves a department (and its subtree) under a new parent: the department takes the parent's level + 1,
-- its descendants shift by the same difference. A move under itself or its own subtree is refused.
CREATE PROCEDURE RSP_GSM_DEPARTMENT_MOVE_DEPARTMENT(pcPropertyId VARCHAR(20), pcDeptCode VARCHAR(20),
  pcNewParent VARCHAR(20), pcUserId VARCHAR(20))
BEGIN
  DECLARE lnShift INT;
  DROP TEMPORARY TABLE IF EXISTS GSM_MOVE_TREE;
  CREATE TEMPORARY TABLE GSM_MOVE_TREE AS
    WITH RECURSIVE T AS (SELECT CDEPT_CODE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = pcPropertyId AND CDEPT_CODE = pcDeptCode
      UNION SELECT D.CDEPT_CODE FROM GSM_DEPARTMENT D INNER JOIN T ON D.CPARENT_DEPT = T.CDEPT_CODE WHERE D.CPROPERTY_ID = pcPropertyId)
    SELECT CDEPT_CODE FROM T;
  IF EXISTS (SELECT 1 FROM GSM_MOVE_TREE WHERE CDEPT_CODE = pcNewParent) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'A department cannot be moved under itself or its own sub-department';
  END IF;
  SELECT P.IDEPT_LEVEL + 1 - D.IDEPT_LEVEL INTO lnShift FROM GSM_DEPARTMENT D, GSM_DEPARTMENT P
    WHERE D.CPROPERTY_ID = pcPropertyId AND D.CDEPT_CODE = pcDeptCode AND P.CPROPERTY_ID = pcPropertyId AND P.CDEPT_CODE = pcNewParent;
  UPDATE GSM_DEPARTMENT D INNER JOIN GSM_MOVE_TREE T ON T.CDEPT_CODE = D.CDEPT_CODE
    SET D.IDEPT_LEVEL = D.IDEPT_LEVEL + IFNULL(lnShift, 0), D.CUPDATE_BY = pcUserId, D.DUPDATE_DATE = NOW()
    WHERE D.CPROPERTY_ID = pcPropertyId;
  UPDATE GSM_DEPARTMENT SET CPARENT_DEPT = pcNewParent WHERE CPROPERTY_ID = pcPropertyId AND CDEPT_CODE = pcDeptCode;
  DROP TEMPORARY TABLE GSM_MOVE_TREE;
END //

-- Upload of GSM00520: the rows bulk-copied into #RAW_DATA become departments of the property; with
-- overwrite, the property's departments other than the root are replaced. (Needs the bulk copy of SQL
-- Server itself to fill #RAW_DATA.)
CREATE PROCEDURE RSP_UPLOAD_DEPARTMENT(pcPropertyId VARCHAR(20), pcUserId VARCHAR(20), pcKeyGuid VARCHAR(100),
  pcEncKey VARCHAR(255), pcOverwrite VARCHAR(10))
BEGIN
  IF pcOverwrite IN ('True', '1') THEN
    DELETE FROM GSM_DEPARTMENT WHERE CPROPERTY_ID = pcPropertyId AND IDEPT_LEVEL > 0;
  END IF;
  INSERT IGNORE INTO GSM_DEPARTMENT (CPROPERTY_ID, CDEPT_CODE, CDEPT_NAME, CPARENT_DEPT, IDEPT_LEVEL, CCENTER_CODE,
    LEVERYONE_FLAG, LACTIVE_FLAG, CNON_ACTIVE_DATE, NNUMBER_OF_USE, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)
  SELECT pcPropertyId, DepartmentCode, DepartmentName, ParentDepartment, DepartmentLevel, '', IsAvailableForEveryone,
    IsActive, IFNULL(InactiveDate, ''), 0, pcUserId, NOW(), pcUserId, NOW()
  FROM `#RAW_DATA` ORDER BY DepartmentLevel, SequenceNo;
END //

DELIMITER ;
