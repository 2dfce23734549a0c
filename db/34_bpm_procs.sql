-- Procedures and functions of the BPM screens (BPM00100 property, BPM00200 tenant, BPM00300 terms,
-- BPM00500/BPM00110 activity approval) and of the approval popup BPF00900.
-- Tables are in 05_screens_schema.sql and shared functions (RFN_GET_DB_TODAY, RFT_GET_GSB_CODE_INFO,
-- RFT_GET_PROPERTY_LIST) in 25_shared_procs.sql; only the approval log table is this family's own.
CREATE TABLE IF NOT EXISTS GST_ACTIVITY_APPROVAL_LOG (
  ILOG_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY, CCOMPANY_ID VARCHAR(20), CAPPROVAL_CODE VARCHAR(20),
  CREFERENCE_NO VARCHAR(30), CREFERENCE_INFO VARCHAR(500), CAPPROVAL_DATE VARCHAR(30), CAPPROVAL_USER_ID VARCHAR(20),
  CACTIVITY_USER_ID VARCHAR(20), CREASON_CODE VARCHAR(20), CAPPROVAL_NOTE VARCHAR(500), DCREATE_DATE DATETIME);

DELIMITER //

-- Add, edit or delete a property (BPM00100). A new property starts with status '00'.
CREATE PROCEDURE RSP_BP_MAINTAIN_PROPERTY(pcCompanyId VARCHAR(20), pcPropertyId VARCHAR(20), pcPropertyName VARCHAR(100),
  pcAddress VARCHAR(255), pcCity VARCHAR(20), pcStateId VARCHAR(20), pcCountryId VARCHAR(20), pcZipCode VARCHAR(10),
  pcPhoneNo VARCHAR(30), pcCoEmail VARCHAR(100), pcCompanyUrl VARCHAR(255), pcContactName VARCHAR(100), pcContactNo VARCHAR(30),
  pcContactEmail VARCHAR(100), pcContactPosition VARCHAR(50), plLink TINYINT, pcInternalCoId VARCHAR(20),
  pcInternalCoIdUrl VARCHAR(255), pcLanguageId VARCHAR(10), pcFlag VARCHAR(10), pcUserId VARCHAR(20), pcAction VARCHAR(10))
BEGIN
  -- a box of the Property URL tab left empty is stored as NULL, as the seed holds it
  SET pcCompanyUrl = NULLIF(pcCompanyUrl, ''), pcInternalCoId = NULLIF(pcInternalCoId, ''), pcInternalCoIdUrl = NULLIF(pcInternalCoIdUrl, ''), pcLanguageId = NULLIF(pcLanguageId, '');
  IF pcAction = 'ADD' THEN
    IF EXISTS (SELECT 1 FROM BPM_PROPERTY WHERE CPROPERTY_ID = pcPropertyId) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Property Id already exists';
    END IF;
    INSERT INTO BPM_PROPERTY (CCOMPANY_ID, CPROPERTY_ID, CPROPERTY_NAME, CADDRESS, CCITY, CSTATE_ID, CCOUNTRY_ID, CZIP_CODE,
      CPHONE_NO, CCO_EMAIL, CCOMPANY_URL, CCONTACT_NAME, CCONTACT_NO, CCONTACT_EMAIL, CCONTACT_POSITION, CPROPERTY_STATUS,
      LLINK_TO_BIMASAKTI_CORE, CINTERNAL_CO_ID, CINTERNAL_CO_ID_URL, CPROPERTY_LANGUAGE_ID, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)
    VALUES (pcCompanyId, pcPropertyId, pcPropertyName, pcAddress, pcCity, pcStateId, pcCountryId, pcZipCode, pcPhoneNo, pcCoEmail,
      pcCompanyUrl, pcContactName, pcContactNo, pcContactEmail, pcContactPosition, '00', IFNULL(plLink, 0), pcInternalCoId,
      pcInternalCoIdUrl, pcLanguageId, pcUserId, NOW(), pcUserId, NOW());
  ELSEIF pcAction = 'EDIT' AND pcFlag = 'URL' THEN
    UPDATE BPM_PROPERTY SET LLINK_TO_BIMASAKTI_CORE = IFNULL(plLink, 0), CINTERNAL_CO_ID = pcInternalCoId,
      CINTERNAL_CO_ID_URL = pcInternalCoIdUrl, CPROPERTY_LANGUAGE_ID = pcLanguageId, CUPDATE_BY = pcUserId, DUPDATE_DATE = NOW()
    WHERE CPROPERTY_ID = pcPropertyId;
  ELSEIF pcAction = 'EDIT' THEN
    UPDATE BPM_PROPERTY SET CPROPERTY_NAME = pcPropertyName, CADDRESS = pcAddress, CCITY = pcCity, CSTATE_ID = pcStateId,
      CCOUNTRY_ID = pcCountryId, CZIP_CODE = pcZipCode, CPHONE_NO = pcPhoneNo, CCO_EMAIL = pcCoEmail, CCOMPANY_URL = pcCompanyUrl,
      CCONTACT_NAME = pcContactName, CCONTACT_NO = pcContactNo, CCONTACT_EMAIL = pcContactEmail,
      CCONTACT_POSITION = pcContactPosition, CUPDATE_BY = pcUserId, DUPDATE_DATE = NOW()
    WHERE CPROPERTY_ID = pcPropertyId;
  ELSEIF pcAction = 'DELETE' THEN
    IF EXISTS (SELECT 1 FROM BPM_TENANT WHERE CPROPERTY_ID = pcPropertyId) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Property has tenants and cannot be deleted';
    END IF;
    DELETE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = pcPropertyId;
    DELETE FROM BPM_PROPERTY WHERE CPROPERTY_ID = pcPropertyId;
  END IF;
END //

-- Add, edit or delete a user of a property (BPM00100UserAssignment); dates are yyyyMMdd.
CREATE PROCEDURE RSP_BP_MAINTAIN_PROPERTY_USER(pcCompanyId VARCHAR(20), pcPropertyId VARCHAR(20), pcUserId VARCHAR(20),
  plTimeLimitation TINYINT, pcStartDate VARCHAR(8), pcEndDate VARCHAR(8), pcUpdateBy VARCHAR(20), pcAction VARCHAR(10))
BEGIN
  IF pcAction IN ('ADD', 'EDIT') THEN
    IF IFNULL(pcUserId, '') = '' THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'User Id is required';
    END IF;
    IF plTimeLimitation = 1 AND (IFNULL(pcStartDate, '') = '' OR IFNULL(pcEndDate, '') = '' OR pcEndDate < pcStartDate) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'End Date must not be before Start Date';
    END IF;
  END IF;
  IF pcAction = 'ADD' THEN
    IF EXISTS (SELECT 1 FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = pcPropertyId AND CUSER_ID = pcUserId) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'User is already assigned to this property';
    END IF;
    INSERT INTO BPM_PROPERTY_USER (CCOMPANY_ID, CPROPERTY_ID, CUSER_ID, LTIME_LIMITATION, CSTART_DATE, CEND_DATE,
      CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)
    VALUES (pcCompanyId, pcPropertyId, pcUserId, IFNULL(plTimeLimitation, 0), pcStartDate, pcEndDate, pcUpdateBy, NOW(), pcUpdateBy, NOW());
  ELSEIF pcAction = 'EDIT' THEN
    UPDATE BPM_PROPERTY_USER SET LTIME_LIMITATION = IFNULL(plTimeLimitation, 0), CSTART_DATE = pcStartDate, CEND_DATE = pcEndDate,
      CUPDATE_BY = pcUpdateBy, DUPDATE_DATE = NOW()
    WHERE CPROPERTY_ID = pcPropertyId AND CUSER_ID = pcUserId;
  ELSEIF pcAction = 'DELETE' THEN
    DELETE FROM BPM_PROPERTY_USER WHERE CPROPERTY_ID = pcPropertyId AND CUSER_ID = pcUserId;
  END IF;
END //

-- Approval rules of an activity: one row 'All' when the activity needs no approval (option 0 or no
-- setting), else one row per approver with the approval option as the mode.
CREATE PROCEDURE RSP_ACTIVITY_VALIDITY(pcCompanyId VARCHAR(20), pcApprovalCode VARCHAR(20))
BEGIN
  DECLARE liOption INT DEFAULT 0;
  SELECT IAPPROVAL_OPTION INTO liOption FROM GSM_ACTIVITY_APPROVAL
  WHERE CCOMPANY_ID = pcCompanyId AND CAPPROVAL_CODE = pcApprovalCode;
  IF IFNULL(liOption, 0) = 0 THEN
    SELECT 0 AS IAPPROVAL_MODE, 'All' AS CAPPROVAL_USER;
  ELSE
    SELECT liOption AS IAPPROVAL_MODE, CAPPROVAL_USER FROM GSX_ACTAPPV_USER
    WHERE CCOMPANY_ID = pcCompanyId AND CAPPROVAL_CODE = pcApprovalCode ORDER BY CAPPROVAL_USER;
  END IF;
END //

-- One entry of the activity and approval log.
CREATE PROCEDURE RSP_CREATE_ACTIVITY_APPROVAL_LOG(pcCompanyId VARCHAR(20), pcApprovalCode VARCHAR(20), pcReferenceNo VARCHAR(30),
  pcReferenceInfo VARCHAR(500), pcApprovalDate VARCHAR(30), pcApprovalUserId VARCHAR(20), pcActivityUserId VARCHAR(20),
  pcReasonCode VARCHAR(20), pcApprovalNote VARCHAR(500))
BEGIN
  INSERT INTO GST_ACTIVITY_APPROVAL_LOG (CCOMPANY_ID, CAPPROVAL_CODE, CREFERENCE_NO, CREFERENCE_INFO, CAPPROVAL_DATE,
    CAPPROVAL_USER_ID, CACTIVITY_USER_ID, CREASON_CODE, CAPPROVAL_NOTE, DCREATE_DATE)
  VALUES (pcCompanyId, pcApprovalCode, pcReferenceNo, pcReferenceInfo, pcApprovalDate, pcApprovalUserId, pcActivityUserId,
    pcReasonCode, pcApprovalNote, NOW());
END //

-- Add, edit or delete a tenant with its units; the units come in the table variable `#RDT_TENANT_PROPERTY_LIST`.
CREATE PROCEDURE RSP_BP_MAINTAIN_TENANT(pcPropertyId VARCHAR(20), pcTenantId VARCHAR(20), pcTenantName VARCHAR(100),
  pcIdNo VARCHAR(30), pcNpwpNo VARCHAR(30), pcAddress VARCHAR(255), pcPhoneNo1 VARCHAR(30), pcPhoneNo2 VARCHAR(30),
  pcEmail VARCHAR(100), pcUserId VARCHAR(20), pcAction VARCHAR(10), pcUnitList VARCHAR(64))
BEGIN
  IF pcAction IN ('ADD', 'EDIT') AND IFNULL(pcTenantId, '') = '' THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Tenant Id is required';
  END IF;
  IF pcAction = 'ADD' THEN
    INSERT INTO BPM_TENANT (CPROPERTY_ID, CTENANT_ID, CTENANT_NAME, CID_NO, CNPWP_NO, CTENANT_ADDRESS, CPHONE_NO1, CPHONE_NO2,
      CEMAIL_ADDRESS, CCREATE_BY, DCREATE_DATE, CUPDATE_BY, DUPDATE_DATE)
    VALUES (pcPropertyId, pcTenantId, pcTenantName, pcIdNo, pcNpwpNo, pcAddress, pcPhoneNo1, pcPhoneNo2, pcEmail,
      pcUserId, NOW(), pcUserId, NOW());
  ELSEIF pcAction = 'EDIT' THEN
    UPDATE BPM_TENANT SET CTENANT_NAME = pcTenantName, CID_NO = pcIdNo, CNPWP_NO = pcNpwpNo, CTENANT_ADDRESS = pcAddress,
      CPHONE_NO1 = pcPhoneNo1, CPHONE_NO2 = pcPhoneNo2, CEMAIL_ADDRESS = pcEmail, CUPDATE_BY = pcUserId, DUPDATE_DATE = NOW()
    WHERE CPROPERTY_ID = pcPropertyId AND CTENANT_ID = pcTenantId;
  END IF;
  DELETE FROM BPM_TENANT_PROPERTY WHERE CPROPERTY_ID = pcPropertyId AND CTENANT_ID = pcTenantId;
  IF pcAction IN ('ADD', 'EDIT') THEN
    INSERT INTO BPM_TENANT_PROPERTY (CPROPERTY_ID, CTENANT_ID, CSEQ_NO, CBUILDING_NAME, CFLOOR_NAME, CUNIT_ID, CUNIT_TYPE_NAME,
      CAGGREEMENT_NO, CAGGREEMENT_STATUS)
    SELECT pcPropertyId, pcTenantId, CSEQ_NO, CBUILDING_NAME, CFLOOR_NAME, CUNIT_ID, CUNIT_TYPE_NAME, CAGGREEMENT_NO, CAGGREEMENT_STATUS
    FROM `#RDT_TENANT_PROPERTY_LIST`;
  ELSEIF pcAction = 'DELETE' THEN
    DELETE FROM BPM_TENANT_DOCUMENT WHERE CPROPERTY_ID = pcPropertyId AND CTENANT_ID = pcTenantId;
    DELETE FROM BPM_TENANT WHERE CPROPERTY_ID = pcPropertyId AND CTENANT_ID = pcTenantId;
  END IF;
END //

-- Save the terms and conditions of one transaction code of a property (BPM00300).
CREATE PROCEDURE RSP_BP_MAINTAIN_TERM_CONDITION(pcPropertyId VARCHAR(20), pcTransactionCode VARCHAR(10), pcTermCondition TEXT,
  plEditable TINYINT, pcUserId VARCHAR(20))
BEGIN
  IF NOT EXISTS (SELECT 1 FROM GSM_TRANSACTION_CODE WHERE CPROPERTY_ID = pcPropertyId AND CTRANSACTION_CODE = pcTransactionCode) THEN
    SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Transaction code is not defined for this property';
  END IF;
  INSERT INTO BPM_TERM_CONDITION (CPROPERTY_ID, CTRANSACTION_CODE, CTERM_CONDITION, LEDITABLE_ON_TRX, CUPDATE_BY, DUPDATE_DATE)
  VALUES (pcPropertyId, pcTransactionCode, pcTermCondition, IFNULL(plEditable, 0), pcUserId, NOW())
  ON DUPLICATE KEY UPDATE CTERM_CONDITION = pcTermCondition, LEDITABLE_ON_TRX = IFNULL(plEditable, 0),
    CUPDATE_BY = pcUserId, DUPDATE_DATE = NOW();
END //

-- Add or delete one approver of an approval code (BPM00110).
CREATE PROCEDURE RSP_BP_MAINTAIN_ACTAPPV_USER(pcCompanyId VARCHAR(20), pcApprovalCode VARCHAR(20), pcApprovalUser VARCHAR(20),
  pcUserId VARCHAR(20), pcAction VARCHAR(10))
BEGIN
  IF pcAction = 'ADD' THEN
    IF NOT EXISTS (SELECT 1 FROM SAM_USER_COMPANY WHERE CCOMPANY_ID = pcCompanyId AND CUSER_ID = pcApprovalUser) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Approver is not a user of this company';
    END IF;
    IF EXISTS (SELECT 1 FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = pcCompanyId AND CAPPROVAL_CODE = pcApprovalCode
               AND CAPPROVAL_USER = pcApprovalUser) THEN
      SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'Approver is already assigned to this activity';
    END IF;
    INSERT INTO GSX_ACTAPPV_USER (CCOMPANY_ID, CAPPROVAL_CODE, CAPPROVAL_USER, CCREATE_BY, DCREATE_DATE)
    VALUES (pcCompanyId, pcApprovalCode, pcApprovalUser, pcUserId, NOW());
  ELSEIF pcAction = 'DELETE' THEN
    DELETE FROM GSX_ACTAPPV_USER WHERE CCOMPANY_ID = pcCompanyId AND CAPPROVAL_CODE = pcApprovalCode AND CAPPROVAL_USER = pcApprovalUser;
  END IF;
END //

-- Active date of the company (its database date, yyyyMMdd), for BPF00900; no closed date is kept.
CREATE PROCEDURE RSP_GF_GET_ACTIVE_DATE(pcCompanyId VARCHAR(20))
BEGIN
  SELECT DATE_FORMAT(RFN_GET_DB_TODAY(pcCompanyId), '%Y%m%d') AS CACTIVE_DATE, '' AS CCLOSED_DATE;
END //

DELIMITER ;
