-- Sample data for the SQL Server stand-in, in its SQLite dialect: the cutting day is computed when
-- the data is loaded. The CS_FTP user and password are ftpuser and ftppass, encrypted with the
-- README's openssl command.
INSERT INTO CS_FTP ([ADDRESS], [USER_NAME], [PASSWORD], [IP]) VALUES ('www.ftpvendor.example', 'zC/nTMJIFPCukDWIbWVUVA==', 'ixdsVOVjmA7bm79TngVRLA==', '127.0.0.1');
INSERT INTO CUTTING_DATA ([CUT_DATE], [WEST], [PR], [S], [HEAT_NO], [WELTERIX_MAT_CODE], [WT], [KG1], [PLANNING_NO], [PACK_NO], [X], [M_MAT_NO]) VALUES
    (date('now', 'localtime', '-1 day'), 'W01', 'PR1', 'H', 'HT-1001', 'MAT-A', '1.20', '540', 'PL-501', 'PK-9001', 'X', 'M-1'),
    (date('now', 'localtime', '-1 day'), 'W02', 'PR1', 'C', 'HT-1002', 'MAT-B', '0.80', '320', 'PL-502', 'PK-9002', NULL, 'M-2'),
    (date('now', 'localtime', '-2 day'), 'W03', 'PR2', 'I', 'HT-0999', 'MAT-A', '1.00', '410', 'PL-499', 'PK-8999', 'X', 'M-3');
