-- Procedures and functions of the chunked upload (R_ProcessAndUploadBack, R_EmailEngineBack and
-- the batch plug-ins).
DELIMITER //

-- The chunks of one upload key joined in ISEQ_NO order.
CREATE FUNCTION RFN_CombineByte(pcCompanyId VARCHAR(20), pcUserId VARCHAR(20), pcKeyGuid VARCHAR(100))
RETURNS LONGBLOB READS SQL DATA
BEGIN
  DECLARE lbDone INT DEFAULT 0;
  DECLARE loChunk LONGBLOB;
  DECLARE loResult LONGBLOB DEFAULT NULL;
  DECLARE loCursor CURSOR FOR SELECT ODATA FROM GST_SPLIT_UPLOAD
    WHERE CCOMPANY_ID = pcCompanyId AND CUSER_ID = pcUserId AND CKEY_GUID = pcKeyGuid ORDER BY ISEQ_NO;
  DECLARE CONTINUE HANDLER FOR NOT FOUND SET lbDone = 1;
  OPEN loCursor;
  lpChunk: LOOP
    FETCH loCursor INTO loChunk;
    IF lbDone = 1 THEN LEAVE lpChunk; END IF;
    SET loResult = CONCAT(IFNULL(loResult, ''), IFNULL(loChunk, ''));
  END LOOP;
  CLOSE loCursor;
  RETURN loResult;
END //

-- Writes the joined chunks to a file of the database server (the same machine here).
CREATE PROCEDURE RSP_CombineAndConvertByteToFile(pcCompanyId VARCHAR(20), pcUserId VARCHAR(20), pcKeyGuid VARCHAR(100), pcFilePath VARCHAR(500))
BEGIN
  SET @lcCompanyId = pcCompanyId, @lcUserId = pcUserId, @lcKeyGuid = pcKeyGuid;
  SET @lcQuery = CONCAT('SELECT RFN_CombineByte(?, ?, ?) INTO DUMPFILE ', QUOTE(pcFilePath));
  PREPARE loStatement FROM @lcQuery;
  EXECUTE loStatement USING @lcCompanyId, @lcUserId, @lcKeyGuid;
  DEALLOCATE PREPARE loStatement;
END //

-- Step and status of a running batch; IFINISH 0 running, 1 done, 9 done with errors.
CREATE PROCEDURE RSP_WriteUploadProcessStatus(pcCompanyId VARCHAR(20), pcUserId VARCHAR(20), pcKeyGuid VARCHAR(100),
  piStep INT, pcStatus VARCHAR(255), piFinish INT)
BEGIN
  INSERT INTO GST_UPLOAD_PROCESS_STATUS (CCOMPANY_ID, CUSER_ID, CKEY_GUID, ISTEP, CPROCESS_STATUS, IFINISH)
  VALUES (pcCompanyId, pcUserId, pcKeyGuid, piStep, pcStatus, IFNULL(piFinish, 0))
  ON DUPLICATE KEY UPDATE ISTEP = piStep, CPROCESS_STATUS = pcStatus, IFINISH = IFNULL(piFinish, 0);
END //

DELIMITER ;
