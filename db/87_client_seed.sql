-- The name of the client-start screen in the program list.
UPDATE SAM_PROGRAM SET CPROGRAM_NAME = 'Platform Type' WHERE CPROGRAM_ID = 'SAM02700';
