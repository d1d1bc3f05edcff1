-- The console's functions and stored procedures, in MariaDB's dialect. Run as one batch; it
-- replaces every procedure, so it serves a new install and an upgrade alike. A parameter that the
-- caller leaves out arrives as NULL and takes the default set at the top of each procedure.
-- Columns are always named with their table's alias, since a parameter hides a column of its name.
SET sql_mode = '';

DROP FUNCTION IF EXISTS fnToDate;
-- Dates arrive as text in the web server's culture (12/15/2026 9:05:00 AM) or as ISO dates.
CREATE FUNCTION fnToDate(Value VARCHAR(50)) RETURNS DATETIME DETERMINISTIC
RETURN CASE WHEN Value IS NULL OR TRIM(Value) = '' THEN NULL
    ELSE COALESCE(STR_TO_DATE(Value, '%Y-%m-%d %H:%i:%s.%f'), STR_TO_DATE(Value, '%Y-%m-%d %H:%i:%s'),
        STR_TO_DATE(Value, '%m/%d/%Y %h:%i:%s %p'), STR_TO_DATE(Value, '%m/%d/%Y %H:%i:%s'),
        STR_TO_DATE(Value, '%m/%d/%Y'), STR_TO_DATE(Value, '%Y-%m-%d')) END;

DROP FUNCTION IF EXISTS fnUserRight;
CREATE FUNCTION fnUserRight(UserID INT, Name VARCHAR(50)) RETURNS VARCHAR(5) READS SQL DATA
RETURN IF(EXISTS(SELECT 1 FROM UserRight ur JOIN ConsoleRight cr ON cr.RightID = ur.RightID
    WHERE ur.UID = UserID AND cr.RightName = Name), 'True', 'False');

-- The RoboForm files, jobs and file-collaboration files that reach a user, directly or through a group.
DROP VIEW IF EXISTS vwUserRFFile;
CREATE VIEW vwUserRFFile AS
    SELECT uf.UID, uf.FID FROM UserRFFile uf
    UNION SELECT ug.UID, gf.FID FROM UserGroup ug JOIN GroupRFFile gf ON gf.GID = ug.GID
        JOIN JALVIRIOGroup g ON g.GID = ug.GID WHERE g.DeletedDate IS NULL;
DROP VIEW IF EXISTS vwUserGSJob;
CREATE VIEW vwUserGSJob AS
    SELECT uj.UID, uj.JID FROM UserGSJob uj
    UNION SELECT ug.UID, gj.JID FROM UserGroup ug JOIN GroupGSJob gj ON gj.GID = ug.GID
        JOIN JALVIRIOGroup g ON g.GID = ug.GID WHERE g.DeletedDate IS NULL;
DROP VIEW IF EXISTS vwUserFCFile;
CREATE VIEW vwUserFCFile AS
    SELECT uc.UID, uc.FCID FROM UserFCFile uc
    UNION SELECT ug.UID, gc.FCID FROM UserGroup ug JOIN GroupFCFile gc ON gc.GID = ug.GID
        JOIN JALVIRIOGroup g ON g.GID = ug.GID WHERE g.DeletedDate IS NULL;
-- The last check-out, check-in or undo of each file-collaboration file.
DROP VIEW IF EXISTS vwFCLastDistribution;
CREATE VIEW vwFCLastDistribution AS
    SELECT d.* FROM FCDistribution d
    WHERE d.DTID IN (1, 2, 3) AND d.UID > 0 AND d.FCDID = (SELECT MAX(d2.FCDID) FROM FCDistribution d2
        WHERE d2.FCID = d.FCID AND d2.DTID IN (1, 2, 3) AND d2.UID > 0);

DROP PROCEDURE IF EXISTS spJALVIRIOUser;
-- Users. GIDs, FIDs, JIDs and FCIDs are comma lists; GIDs 'FALSE' (the AD sync) keeps the groups.
CREATE PROCEDURE spJALVIRIOUser(IN Action VARCHAR(50), IN UID INT, IN CID INT, IN UserName VARCHAR(255),
    IN DisplayName VARCHAR(255), IN Email VARCHAR(255), IN ConsolePassword VARCHAR(255), IN RFDataPath VARCHAR(1000),
    IN RFMasterPassword VARCHAR(255), IN GSPassword VARCHAR(255), IN LastConnectDate VARCHAR(50), IN DeletedDate VARCHAR(50),
    IN GIDs TEXT, IN FIDs TEXT, IN JIDs TEXT, IN FCIDs TEXT, IN GroupName VARCHAR(255), IN FileName VARCHAR(255),
    IN JobName VARCHAR(255), IN FCName VARCHAR(255), IN `Interval` INT, IN DeviceName VARCHAR(255), IN ATID INT,
    IN FirstRun BOOLEAN, IN ADSync VARCHAR(50))
BEGIN
    SET UID = IFNULL(UID, 0), CID = IFNULL(CID, 0), UserName = IFNULL(UserName, ''), DeviceName = IFNULL(DeviceName, ''),
        `Interval` = IFNULL(`Interval`, 0), ATID = IFNULL(ATID, 0), FirstRun = IFNULL(FirstRun, FALSE);
    CASE Action
    WHEN 'SELECT' THEN
        SELECT u.UID, u.CID, u.UserName, u.DisplayName, u.Email, u.ConsolePassword, u.RFDataPath, u.RFMasterPassword,
            u.GSPassword, u.LastConnectDate, u.DeletedDate, u.ATID, u.DeviceName, u.FileAdmin,
            (SELECT COUNT(*) FROM vwUserRFFile f WHERE f.UID = u.UID) AS FileCount,
            (SELECT COUNT(*) FROM vwUserGSJob j WHERE j.UID = u.UID) AS JobCount
        FROM JALVIRIOUser u
        WHERE (UID > 0 AND u.UID = UID) OR (UID = 0 AND (CID = 0 OR u.CID = CID) AND ((UserName = '' AND u.DeletedDate IS NULL) OR u.UserName = UserName))
        ORDER BY u.UserName;
    WHEN 'SELECT_Archived' THEN
        SELECT u.UID, u.CID, u.UserName, u.DisplayName, u.Email, u.LastConnectDate, u.DeletedDate
        FROM JALVIRIOUser u WHERE u.DeletedDate IS NOT NULL AND (UID = 0 OR u.UID = UID) AND u.CID = CID ORDER BY u.UserName;
    WHEN 'FindDup' THEN
        SELECT u.UID, u.CID, u.UserName, u.RFMasterPassword, u.GSPassword, u.LastConnectDate, u.DeletedDate, u.ATID
        FROM JALVIRIOUser u
        WHERE u.UID <> UID AND ((u.CID = CID AND u.UserName = UserName) OR (IFNULL(Email, '') <> '' AND u.Email = Email));
    WHEN 'Authenticate' THEN
        SELECT u.UID, u.CID, u.UserName, u.GSPassword, u.RFDataPath, u.ATID, u.DeviceName
        FROM JALVIRIOUser u WHERE u.CID = CID AND u.UserName = UserName AND u.DeletedDate IS NULL;
    WHEN 'Device' THEN
        SELECT u.UID, u.UserName FROM JALVIRIOUser u
        WHERE u.CID = CID AND u.DeviceName = DeviceName AND u.DeletedDate IS NULL;
    WHEN 'INSERT' THEN
        INSERT INTO JALVIRIOUser (CID, UserName, DisplayName, Email, ConsolePassword, RFDataPath, RFMasterPassword, GSPassword,
            LastConnectDate, DeletedDate, ATID, DeviceName, RunInterval, FirstRun, ADSync)
        VALUES (CID, UserName, IFNULL(DisplayName, ''), IFNULL(Email, ''), IFNULL(ConsolePassword, ''), IFNULL(RFDataPath, ''),
            IFNULL(RFMasterPassword, ''), IFNULL(GSPassword, ''), fnToDate(LastConnectDate), fnToDate(DeletedDate), ATID,
            DeviceName, `Interval`, TRUE, ADSync);
        SET UID = LAST_INSERT_ID();
    WHEN 'UPDATE' THEN
        UPDATE JALVIRIOUser u SET u.UserName = IF(UserName = '', u.UserName, UserName), u.DisplayName = IFNULL(DisplayName, u.DisplayName),
            u.Email = IFNULL(Email, u.Email), u.ConsolePassword = IFNULL(ConsolePassword, u.ConsolePassword),
            u.RFDataPath = IFNULL(RFDataPath, u.RFDataPath), u.RFMasterPassword = IFNULL(RFMasterPassword, u.RFMasterPassword),
            u.GSPassword = IFNULL(GSPassword, u.GSPassword), u.LastConnectDate = fnToDate(LastConnectDate),
            u.DeletedDate = fnToDate(DeletedDate), u.ATID = ATID, u.DeviceName = DeviceName, u.ADSync = IFNULL(ADSync, u.ADSync)
        WHERE u.UID = UID;
    WHEN 'ADSyncDelete' THEN
        UPDATE JALVIRIOUser u SET u.DeletedDate = NOW()
        WHERE u.CID = CID AND u.DeletedDate IS NULL AND (u.ADSync IS NULL OR u.ADSync <> ADSync);
    WHEN 'Login' THEN
        UPDATE JALVIRIOUser u SET u.LastConnectDate = NOW() WHERE u.UID = UID;
    WHEN 'LoginRaw' THEN
        SELECT u.UID, u.ConsolePassword FROM JALVIRIOUser u WHERE u.Email = UserName OR u.UserName = UserName;
    WHEN 'Password' THEN
        UPDATE JALVIRIOUser u SET u.ConsolePassword = IFNULL(ConsolePassword, u.ConsolePassword),
            u.GSPassword = IFNULL(GSPassword, u.GSPassword), u.DeviceName = IF(DeviceName = '', u.DeviceName, DeviceName)
        WHERE u.UID = UID;
    WHEN 'Status' THEN
        SELECT u.RFStatus, u.RFStatusDate, u.GSStatus, u.GSStatusDate FROM JALVIRIOUser u WHERE u.UID = UID;
    WHEN 'getGSJobList' THEN
        UPDATE JALVIRIOUser u SET u.RunInterval = `Interval`, u.FirstRun = FirstRun WHERE u.UID = UID;
        SELECT j.JID, j.Filter, j.JobName, j.JTID, j.Freq AS RunMin, j.NumRetry, j.Command
        FROM GSJob j JOIN vwUserGSJob uj ON uj.JID = j.JID
        WHERE uj.UID = UID AND j.CID = CID AND j.DeletedDate IS NULL ORDER BY j.JobName;
    WHEN 'getGSAllJobList' THEN
        SELECT j.JID, j.JobName, j.JTID, t.JobType,
            (SELECT MAX(d.JobStatusDate) FROM GSDistribution d WHERE d.JID = j.JID AND d.UID = UID) AS LastRun, j.Command
        FROM GSJob j JOIN vwUserGSJob uj ON uj.JID = j.JID JOIN GSJobType t ON t.JTID = j.JTID
        WHERE uj.UID = UID AND j.CID = CID AND j.DeletedDate IS NULL ORDER BY j.JobName;
    WHEN 'FileList' THEN
        SELECT f.FID, f.Description, f.LatestFileDate AS FileDate, f.FileName
        FROM RFFile f JOIN vwUserRFFile uf ON uf.FID = f.FID
        WHERE uf.UID = UID AND f.CID = CID AND f.RevokeDate IS NULL ORDER BY f.FileName;
    WHEN 'FCFileList' THEN
        SELECT c.FCID, c.FilePath, c.FileName, c.Description, ld.DistributionDate, c.FTID, t.FileType, c.DefaultFile,
            c.DataType, t.Extensions, IF(ld.DTID = 1, ld.UID, 0) AS CheckedOut
        FROM FCFile c JOIN vwUserFCFile uc ON uc.FCID = c.FCID LEFT JOIN FCFileType t ON t.FTID = c.FTID
            LEFT JOIN vwFCLastDistribution ld ON ld.FCID = c.FCID
        WHERE uc.UID = UID AND c.CID = CID AND c.DeletedDate IS NULL ORDER BY c.FileName;
    WHEN 'FCFileCheckedOutList' THEN
        SELECT c.FCID, c.FilePath, c.FileName, c.Description, ld.DistributionDate, c.FTID, t.FileType, c.DefaultFile,
            c.DataType, t.Extensions, ld.UID AS CheckedOut
        FROM FCFile c JOIN vwFCLastDistribution ld ON ld.FCID = c.FCID LEFT JOIN FCFileType t ON t.FTID = c.FTID
        WHERE ld.DTID = 1 AND ld.UID = UID AND c.CID = CID AND c.DeletedDate IS NULL ORDER BY c.FileName;
    WHEN 'History' THEN
        SELECT u.UID, u.UserName, u.DisplayName, u.Email, f.FID, f.FileName, f.Description, d.UID AS UID1, d.FID AS FID1,
            d.FileDate, d.Creator, d.DistributionDate, d.OneTime, d.Revoke, d.Used,
            IF(d.Revoke, 'Revoked', IF(d.Used, 'Used', 'Sent')) AS FileStatus
        FROM RFDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID JOIN RFFile f ON f.FID = d.FID
        WHERE d.UID = UID AND u.CID = CID ORDER BY d.DistributionDate DESC;
    WHEN 'Rights' THEN
        SELECT r.RightName AS TextField, r.RightID AS ValueField,
            IF(EXISTS(SELECT 1 FROM UserRight ur WHERE ur.UID = UID AND ur.RightID = r.RightID), 'True', 'False') AS Selected
        FROM ConsoleRight r ORDER BY r.RightID;
    WHEN 'UserAdmin' THEN
        DELETE FROM UserRight WHERE UserRight.UID = UID;
        INSERT INTO UserRight (UID, RightID) SELECT UID, r.RightID FROM ConsoleRight r WHERE FIND_IN_SET(r.RightID, GIDs);
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spJALVIRIOUser: unknown Action';
    END CASE;
    IF Action IN ('INSERT', 'UPDATE') THEN
        IF GIDs IS NOT NULL AND GIDs <> 'FALSE' THEN
            DELETE FROM UserGroup WHERE UserGroup.UID = UID;
            INSERT INTO UserGroup (UID, GID) SELECT UID, g.GID FROM JALVIRIOGroup g WHERE FIND_IN_SET(g.GID, GIDs);
        END IF;
        IF FIDs IS NOT NULL THEN
            DELETE FROM UserRFFile WHERE UserRFFile.UID = UID;
            INSERT INTO UserRFFile (UID, FID) SELECT UID, f.FID FROM RFFile f WHERE FIND_IN_SET(f.FID, FIDs);
        END IF;
        IF JIDs IS NOT NULL THEN
            DELETE FROM UserGSJob WHERE UserGSJob.UID = UID;
            INSERT INTO UserGSJob (UID, JID) SELECT UID, j.JID FROM GSJob j WHERE FIND_IN_SET(j.JID, JIDs);
        END IF;
        IF FCIDs IS NOT NULL THEN
            DELETE FROM UserFCFile WHERE UserFCFile.UID = UID;
            INSERT INTO UserFCFile (UID, FCID) SELECT UID, c.FCID FROM FCFile c WHERE FIND_IN_SET(c.FCID, FCIDs);
        END IF;
        SELECT UID AS UID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOUserLogin;
-- The first result counts the users that the name or e-mail and password fit; the second is the
-- user with the company and the console rights, empty when the credentials are wrong or the name
-- is empty.
CREATE PROCEDURE spJALVIRIOUserLogin(IN Email VARCHAR(255), IN ConsolePassword VARCHAR(255))
BEGIN
    SELECT COUNT(*) AS UserCount FROM JALVIRIOUser u
    WHERE IFNULL(Email, '') <> '' AND (u.Email = Email OR u.UserName = Email) AND u.ConsolePassword = ConsolePassword
        AND u.DeletedDate IS NULL;
    SELECT u.UID, u.CID, c.CompanyName, u.DisplayName, fnUserRight(u.UID, 'Administrator') AS Administrator,
        fnUserRight(u.UID, 'Company') AS Company, fnUserRight(u.UID, 'User') AS `User`, fnUserRight(u.UID, 'Group') AS `Group`,
        fnUserRight(u.UID, 'Report') AS Report, fnUserRight(u.UID, 'RFFile') AS RFFile,
        fnUserRight(u.UID, 'TemplateBuilder') AS TemplateBuilder, fnUserRight(u.UID, 'GSJob') AS GSJob,
        fnUserRight(u.UID, 'FCFile') AS FCFile
    FROM JALVIRIOUser u JOIN Company c ON c.CID = u.CID
    WHERE IFNULL(Email, '') <> '' AND (u.Email = Email OR u.UserName = Email) AND u.ConsolePassword = ConsolePassword
        AND u.DeletedDate IS NULL AND c.DeletedDate IS NULL
    LIMIT 1;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOCompany;
-- Companies. PURGE deletes the company's archived users, groups, files and jobs with all that hangs on them.
CREATE PROCEDURE spJALVIRIOCompany(IN Action VARCHAR(50), IN CID INT, IN CompanyName VARCHAR(255), IN DomainName VARCHAR(255),
    IN RFLicCount VARCHAR(20), IN RFAllowNoEnc BOOLEAN, IN RFMPRPath VARCHAR(1000), IN RFPVTPath VARCHAR(1000),
    IN RFPVTPass VARCHAR(255), IN RFServerFilePath VARCHAR(1000), IN RFServerMP VARCHAR(255), IN RFProcessedDate VARCHAR(50),
    IN GSLicCount VARCHAR(20), IN DeletedDate VARCHAR(50), IN DistArchive INT, IN ATID INT, IN TimeZone VARCHAR(100),
    IN OverwriteFiles INT, IN CheckDeviceName BOOLEAN, IN SendEmail BOOLEAN, IN FCCommand VARCHAR(1000), IN NumRetry INT,
    IN BackupCount INT, IN EnableADLink BOOLEAN)
BEGIN
    SET CID = IFNULL(CID, 0);
    CASE Action
    WHEN 'SELECT' THEN
        SELECT c.CID, c.CompanyName, c.DomainName, c.RFLicCount, c.RFAllowNoEnc, c.RFMPRPath, c.RFPVTPath, c.RFPVTPass,
            c.RFServerFilePath, c.RFServerMP, c.RFProcessedDate, c.GSLicCount, c.DeletedDate, c.DistArchive, c.ATID, c.TimeZone,
            c.OverwriteFiles, c.CheckDeviceName, c.SendEmail, c.FCCommand, c.NumRetry, c.BackupCount, c.EnableADLink
        FROM Company c WHERE CID = 0 OR c.CID = CID ORDER BY c.CompanyName;
    WHEN 'UPDATE' THEN
        UPDATE Company c SET c.CompanyName = IFNULL(CompanyName, c.CompanyName), c.DomainName = IFNULL(DomainName, c.DomainName),
            c.RFLicCount = IFNULL(RFLicCount, c.RFLicCount), c.RFAllowNoEnc = IFNULL(RFAllowNoEnc, c.RFAllowNoEnc),
            c.RFMPRPath = IFNULL(RFMPRPath, c.RFMPRPath), c.RFPVTPath = IFNULL(RFPVTPath, c.RFPVTPath),
            c.RFPVTPass = IFNULL(RFPVTPass, c.RFPVTPass), c.RFServerFilePath = IFNULL(RFServerFilePath, c.RFServerFilePath),
            c.RFServerMP = IFNULL(RFServerMP, c.RFServerMP), c.RFProcessedDate = fnToDate(RFProcessedDate),
            c.GSLicCount = IFNULL(GSLicCount, c.GSLicCount), c.DeletedDate = fnToDate(DeletedDate),
            c.DistArchive = IFNULL(DistArchive, 30), c.ATID = IFNULL(ATID, 1), c.TimeZone = IFNULL(TimeZone, 'Eastern Standard Time'),
            c.OverwriteFiles = IFNULL(OverwriteFiles, 0), c.CheckDeviceName = IFNULL(CheckDeviceName, TRUE),
            c.SendEmail = IFNULL(SendEmail, TRUE), c.FCCommand = IFNULL(FCCommand, ''), c.NumRetry = IFNULL(NumRetry, 0),
            c.BackupCount = IFNULL(BackupCount, 0), c.EnableADLink = IFNULL(EnableADLink, c.EnableADLink)
        WHERE c.CID = CID;
    WHEN 'PURGE' THEN
        DELETE ug FROM UserGroup ug JOIN JALVIRIOUser u ON u.UID = ug.UID WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE ug FROM UserGroup ug JOIN JALVIRIOGroup g ON g.GID = ug.GID WHERE g.CID = CID AND g.DeletedDate IS NOT NULL;
        DELETE uf FROM UserRFFile uf JOIN JALVIRIOUser u ON u.UID = uf.UID WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE uj FROM UserGSJob uj JOIN JALVIRIOUser u ON u.UID = uj.UID WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE uc FROM UserFCFile uc JOIN JALVIRIOUser u ON u.UID = uc.UID WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE d FROM RFDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE d FROM GSDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE gf FROM GroupRFFile gf JOIN JALVIRIOGroup g ON g.GID = gf.GID WHERE g.CID = CID AND g.DeletedDate IS NOT NULL;
        DELETE gj FROM GroupGSJob gj JOIN JALVIRIOGroup g ON g.GID = gj.GID WHERE g.CID = CID AND g.DeletedDate IS NOT NULL;
        DELETE gc FROM GroupFCFile gc JOIN JALVIRIOGroup g ON g.GID = gc.GID WHERE g.CID = CID AND g.DeletedDate IS NOT NULL;
        DELETE gf FROM GroupRFFile gf JOIN RFFile f ON f.FID = gf.FID WHERE f.CID = CID AND f.RevokeDate IS NOT NULL;
        DELETE uf FROM UserRFFile uf JOIN RFFile f ON f.FID = uf.FID WHERE f.CID = CID AND f.RevokeDate IS NOT NULL;
        DELETE d FROM RFDistribution d JOIN RFFile f ON f.FID = d.FID WHERE f.CID = CID AND f.RevokeDate IS NOT NULL;
        DELETE gj FROM GroupGSJob gj JOIN GSJob j ON j.JID = gj.JID WHERE j.CID = CID AND j.DeletedDate IS NOT NULL;
        DELETE uj FROM UserGSJob uj JOIN GSJob j ON j.JID = uj.JID WHERE j.CID = CID AND j.DeletedDate IS NOT NULL;
        DELETE d FROM GSDistribution d JOIN GSJob j ON j.JID = d.JID WHERE j.CID = CID AND j.DeletedDate IS NOT NULL;
        DELETE gc FROM GroupFCFile gc JOIN FCFile c ON c.FCID = gc.FCID WHERE c.CID = CID AND c.DeletedDate IS NOT NULL;
        DELETE uc FROM UserFCFile uc JOIN FCFile c ON c.FCID = uc.FCID WHERE c.CID = CID AND c.DeletedDate IS NOT NULL;
        DELETE d FROM FCDistribution d JOIN FCFile c ON c.FCID = d.FCID WHERE c.CID = CID AND c.DeletedDate IS NOT NULL;
        DELETE u FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NOT NULL;
        DELETE g FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NOT NULL;
        DELETE f FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NOT NULL;
        DELETE j FROM GSJob j WHERE j.CID = CID AND j.DeletedDate IS NOT NULL;
        DELETE c FROM FCFile c WHERE c.CID = CID AND c.DeletedDate IS NOT NULL;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spJALVIRIOCompany: unknown Action';
    END CASE;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOGroup;
-- Groups. FIDs, JIDs, FCIDs and UIDs are comma lists of what the group holds.
CREATE PROCEDURE spJALVIRIOGroup(IN Action VARCHAR(50), IN GID INT, IN CID INT, IN GroupName VARCHAR(255),
    IN Description VARCHAR(1000), IN UID INT, IN DeletedDate VARCHAR(50), IN FIDs TEXT, IN JIDs TEXT, IN FCIDs TEXT,
    IN UIDs TEXT, IN FileName VARCHAR(255), IN JobName VARCHAR(255), IN FCName VARCHAR(255), IN UserName VARCHAR(255))
BEGIN
    SET GID = IFNULL(GID, 0), CID = IFNULL(CID, 0), GroupName = IFNULL(GroupName, '');
    CASE Action
    WHEN 'SELECT' THEN
        SELECT g.GID, g.CID, g.GroupName, g.Description, g.UID, g.DeletedDate FROM JALVIRIOGroup g
        WHERE (GID > 0 AND g.GID = GID) OR (GID = 0 AND g.CID = CID AND g.DeletedDate IS NULL AND (GroupName = '' OR g.GroupName = GroupName))
        ORDER BY g.GroupName;
    WHEN 'SELECT_Archived' THEN
        SELECT g.GID, g.CID, g.GroupName, g.Description, g.UID, g.DeletedDate FROM JALVIRIOGroup g
        WHERE g.CID = CID AND g.DeletedDate IS NOT NULL AND (GID = 0 OR g.GID = GID) ORDER BY g.GroupName;
    WHEN 'FindDup' THEN
        SELECT g.GID, g.GroupName, g.DeletedDate FROM JALVIRIOGroup g WHERE g.CID = CID AND g.GroupName = GroupName AND g.GID <> GID;
    WHEN 'JobGroups' THEN
        SELECT g.GroupName AS TextField, g.GID AS ValueField,
            IF(EXISTS(SELECT 1 FROM GroupGSJob gj WHERE gj.GID = g.GID AND gj.JID = JIDs), 'True', 'False') AS Selected
        FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL ORDER BY g.GroupName;
    WHEN 'INSERT' THEN
        INSERT INTO JALVIRIOGroup (CID, GroupName, Description, UID, DeletedDate)
        VALUES (CID, GroupName, IFNULL(Description, ''), UID, fnToDate(DeletedDate));
        SET GID = LAST_INSERT_ID();
    WHEN 'UPDATE' THEN
        UPDATE JALVIRIOGroup g SET g.GroupName = GroupName, g.Description = IFNULL(Description, g.Description),
            g.UID = IFNULL(UID, g.UID), g.DeletedDate = fnToDate(DeletedDate)
        WHERE g.GID = GID;
    WHEN 'DELETE' THEN
        DELETE FROM UserGroup WHERE UserGroup.GID = GID;
        DELETE FROM GroupRFFile WHERE GroupRFFile.GID = GID;
        DELETE FROM GroupGSJob WHERE GroupGSJob.GID = GID;
        DELETE FROM GroupFCFile WHERE GroupFCFile.GID = GID;
        DELETE FROM JALVIRIOGroup WHERE JALVIRIOGroup.GID = GID;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spJALVIRIOGroup: unknown Action';
    END CASE;
    IF Action IN ('INSERT', 'UPDATE') THEN
        IF FIDs IS NOT NULL THEN
            DELETE FROM GroupRFFile WHERE GroupRFFile.GID = GID;
            INSERT INTO GroupRFFile (GID, FID) SELECT GID, f.FID FROM RFFile f WHERE FIND_IN_SET(f.FID, FIDs);
        END IF;
        IF JIDs IS NOT NULL THEN
            DELETE FROM GroupGSJob WHERE GroupGSJob.GID = GID;
            INSERT INTO GroupGSJob (GID, JID) SELECT GID, j.JID FROM GSJob j WHERE FIND_IN_SET(j.JID, JIDs);
        END IF;
        IF FCIDs IS NOT NULL THEN
            DELETE FROM GroupFCFile WHERE GroupFCFile.GID = GID;
            INSERT INTO GroupFCFile (GID, FCID) SELECT GID, c.FCID FROM FCFile c WHERE FIND_IN_SET(c.FCID, FCIDs);
        END IF;
        IF UIDs IS NOT NULL THEN
            DELETE FROM UserGroup WHERE UserGroup.GID = GID;
            INSERT INTO UserGroup (UID, GID) SELECT u.UID, GID FROM JALVIRIOUser u WHERE FIND_IN_SET(u.UID, UIDs);
        END IF;
        SELECT GID AS GID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spRFFile;
-- RoboForm files; a file with a RevokeDate is archived.
CREATE PROCEDURE spRFFile(IN Action VARCHAR(50), IN FID INT, IN CID INT, IN FilePath VARCHAR(1000), IN FileName VARCHAR(255),
    IN Description VARCHAR(1000), IN LatestFileDate VARCHAR(50), IN IssueDate VARCHAR(50), IN RevokeDate VARCHAR(50),
    IN GIDs TEXT, IN GroupName VARCHAR(255))
BEGIN
    SET FID = IFNULL(FID, 0), CID = IFNULL(CID, 0);
    CASE Action
    WHEN 'SELECT' THEN
        SELECT f.FID, f.CID, f.FileName, f.FilePath, f.Description, f.LatestFileDate, f.IssueDate, f.RevokeDate FROM RFFile f
        WHERE (FID > 0 AND f.FID = FID) OR (FID = 0 AND f.CID = CID AND f.RevokeDate IS NULL) ORDER BY f.FileName;
    WHEN 'SELECT_Archived' THEN
        SELECT f.FID, f.CID, f.FileName, f.FilePath, f.Description, f.LatestFileDate, f.IssueDate, f.RevokeDate FROM RFFile f
        WHERE f.CID = CID AND f.RevokeDate IS NOT NULL AND (FID = 0 OR f.FID = FID) ORDER BY f.FileName;
    WHEN 'FindDup' THEN
        SELECT f.FID, f.FileName, f.RevokeDate FROM RFFile f WHERE f.CID = CID AND f.FileName = FileName AND f.FID <> FID;
    WHEN 'INSERT' THEN
        INSERT INTO RFFile (CID, FilePath, FileName, Description, LatestFileDate, IssueDate, RevokeDate)
        VALUES (CID, IFNULL(FilePath, ''), FileName, IFNULL(Description, ''), fnToDate(LatestFileDate), fnToDate(IssueDate),
            fnToDate(RevokeDate));
        SET FID = LAST_INSERT_ID();
    WHEN 'UPDATE' THEN
        UPDATE RFFile f SET f.FilePath = IFNULL(FilePath, f.FilePath), f.FileName = IFNULL(FileName, f.FileName),
            f.Description = IFNULL(Description, f.Description), f.LatestFileDate = IFNULL(fnToDate(LatestFileDate), f.LatestFileDate),
            f.IssueDate = IFNULL(fnToDate(IssueDate), f.IssueDate), f.RevokeDate = fnToDate(RevokeDate)
        WHERE f.FID = FID;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spRFFile: unknown Action';
    END CASE;
    IF Action IN ('INSERT', 'UPDATE') THEN
        IF GIDs IS NOT NULL THEN
            DELETE FROM GroupRFFile WHERE GroupRFFile.FID = FID;
            INSERT INTO GroupRFFile (GID, FID) SELECT g.GID, FID FROM JALVIRIOGroup g WHERE FIND_IN_SET(g.GID, GIDs);
        END IF;
        SELECT FID AS FID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spFCFile;
-- File-collaboration files, with their last check-out, check-in or undo.
CREATE PROCEDURE spFCFile(IN Action VARCHAR(50), IN FCID INT, IN CID INT, IN FilePath VARCHAR(1000), IN FileName VARCHAR(255),
    IN Description VARCHAR(1000), IN LatestFileDate VARCHAR(50), IN FTID INT, IN DefaultFile VARCHAR(255), IN DataType INT,
    IN DeletedDate VARCHAR(50), IN GIDs TEXT, IN GroupName VARCHAR(255))
BEGIN
    SET FCID = IFNULL(FCID, 0), CID = IFNULL(CID, 0);
    CASE Action
    WHEN 'SELECT' THEN
        SELECT c.FCID, c.CID, c.FilePath, c.FileName, c.Description, ld.DistributionDate, c.FTID, t.FileType, c.DefaultFile,
            c.DataType, t.Extensions, IF(ld.DTID = 1, ld.UID, 0) AS CheckedOut, ld.UID, u.DisplayName, ld.Device,
            co.FCCommand, co.NumRetry, c.LatestFileDate, c.DeletedDate
        FROM FCFile c JOIN Company co ON co.CID = c.CID LEFT JOIN FCFileType t ON t.FTID = c.FTID
            LEFT JOIN vwFCLastDistribution ld ON ld.FCID = c.FCID LEFT JOIN JALVIRIOUser u ON u.UID = ld.UID
        WHERE (FCID > 0 AND c.FCID = FCID) OR (FCID = 0 AND c.CID = CID AND c.DeletedDate IS NULL) ORDER BY c.FileName;
    WHEN 'SELECT_Archived' THEN
        SELECT c.FCID, c.FilePath, c.FileName, c.Description, c.DeletedDate FROM FCFile c
        WHERE c.CID = CID AND c.DeletedDate IS NOT NULL ORDER BY c.FileName;
    WHEN 'FindDup' THEN
        SELECT c.FCID, c.FileName, c.DeletedDate FROM FCFile c WHERE c.CID = CID AND c.FileName = FileName AND c.FCID <> FCID;
    WHEN 'History' THEN
        SELECT d.UID, IFNULL(u.DisplayName, 'Automated Backup') AS DisplayName, d.DistributionDate, d.DTID, t.DistributionType,
            d.Device, d.DistributionValue
        FROM FCDistribution d JOIN FCDistributionType t ON t.DTID = d.DTID LEFT JOIN JALVIRIOUser u ON u.UID = d.UID
        WHERE d.FCID = FCID ORDER BY d.DistributionDate DESC, d.FCDID DESC;
    WHEN 'INSERT' THEN
        INSERT INTO FCFile (CID, FilePath, FileName, Description, LatestFileDate, FTID, DefaultFile, DataType, DeletedDate)
        VALUES (CID, IFNULL(FilePath, ''), FileName, IFNULL(Description, ''), fnToDate(LatestFileDate), NULLIF(FTID, 0),
            IFNULL(DefaultFile, ''), IFNULL(DataType, 1), fnToDate(DeletedDate));
        SET FCID = LAST_INSERT_ID();
    WHEN 'UPDATE' THEN
        UPDATE FCFile c SET c.FilePath = IFNULL(FilePath, c.FilePath), c.FileName = IFNULL(FileName, c.FileName),
            c.Description = IFNULL(Description, c.Description), c.LatestFileDate = IFNULL(fnToDate(LatestFileDate), c.LatestFileDate),
            c.FTID = IFNULL(NULLIF(FTID, 0), c.FTID), c.DefaultFile = IFNULL(DefaultFile, c.DefaultFile),
            c.DataType = IFNULL(DataType, c.DataType), c.DeletedDate = fnToDate(DeletedDate)
        WHERE c.FCID = FCID;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spFCFile: unknown Action';
    END CASE;
    IF Action IN ('INSERT', 'UPDATE') THEN
        IF GIDs IS NOT NULL THEN
            DELETE FROM GroupFCFile WHERE GroupFCFile.FCID = FCID;
            INSERT INTO GroupFCFile (GID, FCID) SELECT g.GID, FCID FROM JALVIRIOGroup g WHERE FIND_IN_SET(g.GID, GIDs);
        END IF;
        SELECT FCID AS FCID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spFCFileType;
CREATE PROCEDURE spFCFileType(IN Action VARCHAR(50), IN FTID INT, IN FileType VARCHAR(100), IN Extension VARCHAR(255), IN FCID INT)
BEGIN
    SET FTID = IFNULL(FTID, 0);
    SELECT t.FTID, t.FileType, t.Extensions FROM FCFileType t
    WHERE (FTID = 0 OR t.FTID = FTID) AND (IFNULL(FileType, '') = '' OR t.FileType = FileType)
        AND (IFNULL(Extension, '') = '' OR t.Extensions LIKE Extension)
    ORDER BY t.FileType;
END;

DROP PROCEDURE IF EXISTS spFCDistribution;
-- DTID 1 check-out (UID -1: the automated backup), 2 check-in, 3 undo, 4 error.
CREATE PROCEDURE spFCDistribution(IN Action VARCHAR(50), IN UID INT, IN FCID INT, IN DistributionDate VARCHAR(50), IN DTID INT,
    IN Device VARCHAR(255), IN FileDate VARCHAR(50), IN DistributionValue TEXT)
BEGIN
    IF Action = 'INSERT' THEN
        INSERT INTO FCDistribution (UID, FCID, DistributionDate, DTID, Device, FileDate, DistributionValue)
        VALUES (UID, FCID, IFNULL(fnToDate(DistributionDate), NOW()), DTID, IFNULL(Device, ''), fnToDate(FileDate), DistributionValue);
        IF IFNULL(fnToDate(FileDate), '1900-01-01') > '1900-01-01' THEN
            UPDATE FCFile c SET c.LatestFileDate = fnToDate(FileDate) WHERE c.FCID = FCID;
        END IF;
    ELSE
        SELECT d.* FROM FCDistribution d WHERE d.FCID = FCID ORDER BY d.FCDID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spRFDistribution;
-- popRunSync queues every RoboForm file that reaches the user for its next sync.
CREATE PROCEDURE spRFDistribution(IN Action VARCHAR(50), IN UID INT, IN FID INT, IN FileDate VARCHAR(50), IN Creator BOOLEAN,
    IN DistributionDate VARCHAR(50), IN OneTime BOOLEAN, IN `Revoke` BOOLEAN, IN Used BOOLEAN, IN TimerInterval INT)
BEGIN
    CASE Action
    WHEN 'INSERT' THEN
        INSERT INTO RFDistribution (UID, FID, FileDate, Creator, DistributionDate, OneTime, `Revoke`, Used, TimerInterval)
        VALUES (UID, FID, fnToDate(FileDate), IFNULL(Creator, FALSE), IFNULL(fnToDate(DistributionDate), NOW()),
            IFNULL(OneTime, FALSE), IFNULL(`Revoke`, FALSE), IFNULL(Used, FALSE), IFNULL(TimerInterval, 0));
    WHEN 'popRunSync' THEN
        INSERT INTO RFDistribution (UID, FID, FileDate, DistributionDate)
        SELECT uf.UID, f.FID, f.LatestFileDate, NOW() FROM vwUserRFFile uf JOIN RFFile f ON f.FID = uf.FID
        WHERE uf.UID = UID AND f.RevokeDate IS NULL;
        UPDATE JALVIRIOUser u SET u.RFStatus = 'Sync Requested', u.RFStatusDate = NOW() WHERE u.UID = UID;
    ELSE
        SELECT d.* FROM RFDistribution d WHERE d.UID = UID ORDER BY d.RFDID;
    END CASE;
END;

DROP PROCEDURE IF EXISTS spGSJob;
-- GalraTro jobs. ParsedLog records a run's parsed log as the user's status for the job.
CREATE PROCEDURE spGSJob(IN Action VARCHAR(100), IN JID INT, IN CID INT, IN JobName VARCHAR(255), IN Description VARCHAR(1000),
    IN NumRuns INT, IN FirstTime VARCHAR(50), IN Freq INT, IN JTID INT, IN Command TEXT, IN DeletedDate VARCHAR(50),
    IN GIDs TEXT, IN GroupName VARCHAR(255), IN UID INT, IN JSID INT, IN JobStatusValue TEXT, IN JobStatusDate VARCHAR(50),
    IN NumRetry INT, IN Filter VARCHAR(1000), IN ProgFilesPath VARCHAR(255), IN LeftFolder VARCHAR(1000),
    IN RightFolder VARCHAR(1000), IN ExitCode VARCHAR(10), IN DeviceName VARCHAR(255), IN StandardError TEXT,
    IN LeftFiles BIGINT, IN LeftFolders BIGINT, IN LeftFreeSpace VARCHAR(50), IN RightFiles BIGINT, IN RightFolders BIGINT,
    IN RightFreeSpace VARCHAR(50), IN NumChanges BIGINT, IN NumConflicts BIGINT, IN NumErrors BIGINT)
BEGIN
    SET JID = IFNULL(JID, 0), CID = IFNULL(CID, 0);
    CASE Action
    WHEN 'SELECT' THEN
        SELECT j.JID, j.CID, j.JobName, j.Description, j.NumRuns, j.FirstTime, j.Freq, j.JTID, t.JobType, j.Command,
            j.DeletedDate, j.NumRetry, j.Filter
        FROM GSJob j JOIN GSJobType t ON t.JTID = j.JTID
        WHERE (JID > 0 AND j.JID = JID) OR (JID = 0 AND j.CID = CID AND j.DeletedDate IS NULL) ORDER BY j.JobName;
    WHEN 'SELECT_Archived' THEN
        SELECT j.JID, j.CID, j.JobName, j.Description, j.Command, j.DeletedDate FROM GSJob j
        WHERE j.CID = CID AND j.DeletedDate IS NOT NULL AND (JID = 0 OR j.JID = JID) ORDER BY j.JobName;
    WHEN 'FindDup' THEN
        SELECT j.JID, j.CID, j.JobName, j.Description, j.NumRuns, j.FirstTime, j.Freq, j.JTID, j.Command, j.DeletedDate,
            j.NumRetry, j.Filter
        FROM GSJob j WHERE j.CID = CID AND j.JobName = JobName AND j.JID <> JID;
    WHEN 'Details' THEN
        SELECT j.JID, j.JobName, IFNULL(SUM(d.NumErrors), 0) AS NumErrors, MAX(d.JobStatusDate) AS JobStatusDate
        FROM GSJob j LEFT JOIN GSDistribution d ON d.JID = j.JID AND d.JSID = 3
        WHERE j.CID = CID AND j.DeletedDate IS NULL GROUP BY j.JID, j.JobName ORDER BY j.JobName;
    WHEN 'INSERT' THEN
        INSERT INTO GSJob (CID, JobName, Description, NumRuns, FirstTime, Freq, JTID, Command, DeletedDate, NumRetry, Filter)
        VALUES (CID, JobName, IFNULL(Description, ''), IFNULL(NumRuns, 0), fnToDate(FirstTime), IFNULL(Freq, 0), IFNULL(JTID, 1),
            IFNULL(Command, ''), fnToDate(DeletedDate), IFNULL(NumRetry, 0), IFNULL(Filter, ''));
        SET JID = LAST_INSERT_ID();
    WHEN 'UPDATE' THEN
        UPDATE GSJob j SET j.JobName = IFNULL(JobName, j.JobName), j.Description = IFNULL(Description, j.Description),
            j.NumRuns = IFNULL(NumRuns, j.NumRuns), j.FirstTime = IFNULL(fnToDate(FirstTime), j.FirstTime),
            j.Freq = IFNULL(Freq, j.Freq), j.JTID = IFNULL(JTID, j.JTID), j.Command = IFNULL(Command, j.Command),
            j.DeletedDate = fnToDate(DeletedDate), j.NumRetry = IFNULL(NumRetry, j.NumRetry), j.Filter = IFNULL(Filter, j.Filter)
        WHERE j.JID = JID;
    WHEN 'ParsedLog' THEN
        INSERT INTO GSDistribution (UID, CID, JID, JobStatusDate, JSID, JobStatusValue, ProgFilesPath, LeftFolder, RightFolder,
            ExitCode, DeviceName, StandardError, LeftFiles, LeftFolders, LeftFreeSpace, RightFiles, RightFolders, RightFreeSpace,
            NumChanges, NumConflicts, NumErrors)
        VALUES (UID, CID, JID, IFNULL(fnToDate(JobStatusDate), NOW()), IFNULL(JSID, 3), JobStatusValue, ProgFilesPath, LeftFolder,
            RightFolder, ExitCode, DeviceName, StandardError, LeftFiles, LeftFolders, LeftFreeSpace, RightFiles, RightFolders,
            RightFreeSpace, NumChanges, NumConflicts, NumErrors);
        UPDATE JALVIRIOUser u SET u.GSStatus = IFNULL(JobStatusValue, ''), u.GSStatusDate = NOW() WHERE u.UID = UID;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spGSJob: unknown Action';
    END CASE;
    IF Action IN ('INSERT', 'UPDATE') THEN
        IF GIDs IS NOT NULL THEN
            DELETE FROM GroupGSJob WHERE GroupGSJob.JID = JID;
            INSERT INTO GroupGSJob (GID, JID) SELECT g.GID, JID FROM JALVIRIOGroup g WHERE FIND_IN_SET(g.GID, GIDs);
        END IF;
        SELECT JID AS JID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spGSJobType;
CREATE PROCEDURE spGSJobType(IN Action VARCHAR(50), IN JTID INT, IN JobType VARCHAR(100), IN JID INT)
BEGIN
    SELECT t.JTID, t.JobType FROM GSJobType t WHERE IFNULL(JTID, 0) = 0 OR t.JTID = JTID ORDER BY t.JTID;
END;

DROP PROCEDURE IF EXISTS spGSDistribution;
-- Statuses that the GalraTro client reports. JSID 1 holds the GUID handed out with a job.
CREATE PROCEDURE spGSDistribution(IN Action VARCHAR(50), IN UID INT, IN CID INT, IN JID INT, IN JobStatusDate VARCHAR(50),
    IN JSID INT, IN JobStatusValue TEXT)
BEGIN
    CASE Action
    WHEN 'INSERT' THEN
        INSERT INTO GSDistribution (UID, CID, JID, JobStatusDate, JSID, JobStatusValue)
        VALUES (UID, CID, IFNULL(JID, 0), IFNULL(fnToDate(JobStatusDate), NOW()), JSID, JobStatusValue);
        IF JSID <> 1 THEN
            UPDATE JALVIRIOUser u SET u.GSStatus = IFNULL(JobStatusValue, ''), u.GSStatusDate = NOW() WHERE u.UID = UID;
        END IF;
    WHEN 'FindGUID' THEN
        SELECT d.GSDID, d.JobStatusDate FROM GSDistribution d
        WHERE d.UID = UID AND d.CID = CID AND d.JID = JID AND d.JSID = 1 AND d.JobStatusValue = JobStatusValue;
    ELSE
        SELECT d.* FROM GSDistribution d WHERE d.CID = CID AND (IFNULL(UID, 0) = 0 OR d.UID = UID)
            AND (IFNULL(JID, 0) = 0 OR d.JID = JID) ORDER BY d.GSDID DESC;
    END CASE;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOMessage;
-- Messages between users. To, CC and BCC are comma lists of user ids; From is the sender's id.
CREATE PROCEDURE spJALVIRIOMessage(IN Action VARCHAR(50), IN MsgID INT, IN MsgTypeID INT, IN MsgDate VARCHAR(50),
    IN MsgSubject VARCHAR(255), IN MsgBody TEXT, IN FCID INT, IN `To` TEXT, IN `From` VARCHAR(1000), IN CC TEXT, IN BCC TEXT,
    IN UserID INT, IN CID INT)
BEGIN
    SET MsgID = IFNULL(MsgID, 0), FCID = IFNULL(FCID, 0), UserID = IFNULL(UserID, 0), CID = IFNULL(CID, 0);
    CASE Action
    WHEN 'UserList' THEN
        SELECT u.UID, u.UserName, u.DisplayName, u.Email FROM JALVIRIOUser u
        WHERE u.CID = CID AND u.DeletedDate IS NULL ORDER BY u.DisplayName;
    WHEN 'UserFileList' THEN
        SELECT u.UID, u.UserName, u.DisplayName, u.Email FROM JALVIRIOUser u JOIN vwUserFCFile uc ON uc.UID = u.UID
        WHERE uc.FCID = FCID AND u.DeletedDate IS NULL ORDER BY u.DisplayName;
    WHEN 'UserMessagesNew' THEN
        SELECT IF(m.UserID = UserID, 1, 0) AS Sent, m.MsgID, m.MsgTypeID, m.MsgDate, m.MsgSubject, m.MsgBody, m.FCID
        FROM Message m JOIN MessageUser mu ON mu.MsgID = m.MsgID
        WHERE mu.UserID = UserID AND mu.Viewed = FALSE ORDER BY m.MsgDate DESC;
    WHEN 'UserMessages' THEN
        SELECT IF(m.UserID = UserID, 1, 0) AS Sent, m.MsgID, m.MsgTypeID, m.MsgDate, m.MsgSubject, m.MsgBody, m.FCID
        FROM Message m WHERE m.UserID = UserID OR EXISTS(SELECT 1 FROM MessageUser mu WHERE mu.MsgID = m.MsgID AND mu.UserID = UserID)
        ORDER BY m.MsgDate DESC;
    WHEN 'FCMessages' THEN
        SELECT IF(m.UserID = UserID, 1, 0) AS Sent, m.MsgID, m.MsgTypeID, m.MsgDate, m.MsgSubject, m.MsgBody, m.FCID
        FROM Message m WHERE m.FCID = FCID ORDER BY m.MsgDate DESC;
    WHEN 'SELECT' THEN
        SELECT IF(m.UserID = UserID, 1, 0) AS Sent, m.MsgID, m.MsgTypeID, m.MsgDate, m.MsgSubject, m.MsgBody, m.FCID,
            m.MsgFrom, m.MsgTo, m.MsgCC, m.MsgBCC
        FROM Message m WHERE m.MsgID = MsgID;
    WHEN 'MsgUser' THEN
        SELECT mu.UserID, mu.UserType, mu.Viewed FROM MessageUser mu WHERE mu.MsgID = MsgID ORDER BY mu.UserType, mu.UserID;
    WHEN 'Viewed' THEN
        UPDATE MessageUser mu SET mu.Viewed = TRUE WHERE mu.MsgID = MsgID AND mu.UserID = UserID;
    WHEN 'INSERT' THEN
        INSERT INTO Message (CID, MsgTypeID, MsgDate, MsgSubject, MsgBody, FCID, MsgFrom, MsgTo, MsgCC, MsgBCC, UserID)
        VALUES (CID, IFNULL(MsgTypeID, 1), IFNULL(fnToDate(MsgDate), NOW()), IFNULL(MsgSubject, ''), MsgBody, FCID,
            IFNULL(`From`, ''), IFNULL(`To`, ''), IFNULL(CC, ''), IFNULL(BCC, ''), UserID);
        SET MsgID = LAST_INSERT_ID();
    WHEN 'UPDATE' THEN
        UPDATE Message m SET m.MsgSubject = IFNULL(MsgSubject, m.MsgSubject), m.MsgBody = IFNULL(MsgBody, m.MsgBody),
            m.MsgTo = IFNULL(`To`, m.MsgTo), m.MsgCC = IFNULL(CC, m.MsgCC), m.MsgBCC = IFNULL(BCC, m.MsgBCC)
        WHERE m.MsgID = MsgID;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spJALVIRIOMessage: unknown Action';
    END CASE;
    IF Action IN ('INSERT', 'UPDATE') THEN
        DELETE FROM MessageUser WHERE MessageUser.MsgID = MsgID;
        INSERT IGNORE INTO MessageUser (MsgID, UserID, UserType)
        SELECT MsgID, u.UID, IF(FIND_IN_SET(u.UID, `To`), 'To', IF(FIND_IN_SET(u.UID, CC), 'CC', 'BCC')) FROM JALVIRIOUser u
        WHERE FIND_IN_SET(u.UID, `To`) OR FIND_IN_SET(u.UID, CC) OR FIND_IN_SET(u.UID, BCC);
        SELECT MsgID AS MsgID;
    END IF;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOConsole;
-- The console's summary (seven results, read by the dashboards) and the seat count (Auth). The issue
-- counts are what the dashboards call them: users, and groups without users, that have nothing of
-- the consoles' assigned (with GalraTro on, no jobs; with RoboForm alone, no RoboForm files).
CREATE PROCEDURE spJALVIRIOConsole(IN Action VARCHAR(50), IN CID INT, IN RF BOOLEAN, IN GS BOOLEAN)
BEGIN
    IF Action = 'Auth' THEN
        SELECT COUNT(*) AS UserCount FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL;
    ELSE
        SELECT
            (SELECT COUNT(*) FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL) AS UserCount,
            (SELECT COUNT(*) FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL
                AND NOT IF(GS, EXISTS(SELECT 1 FROM vwUserGSJob j WHERE j.UID = u.UID), IF(RF, EXISTS(SELECT 1 FROM vwUserRFFile f WHERE f.UID = u.UID),
                    EXISTS(SELECT 1 FROM vwUserGSJob j WHERE j.UID = u.UID) OR EXISTS(SELECT 1 FROM vwUserRFFile f WHERE f.UID = u.UID)
                    OR EXISTS(SELECT 1 FROM vwUserFCFile c WHERE c.UID = u.UID)))) AS UserIssueCount,
            (SELECT COUNT(*) FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL) AS GroupCount,
            (SELECT COUNT(*) FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL
                AND NOT EXISTS(SELECT 1 FROM UserGroup ug WHERE ug.GID = g.GID)
                AND NOT IF(GS, EXISTS(SELECT 1 FROM GroupGSJob gj WHERE gj.GID = g.GID), IF(RF, EXISTS(SELECT 1 FROM GroupRFFile gf WHERE gf.GID = g.GID),
                    EXISTS(SELECT 1 FROM GroupGSJob gj WHERE gj.GID = g.GID) OR EXISTS(SELECT 1 FROM GroupRFFile gf WHERE gf.GID = g.GID)
                    OR EXISTS(SELECT 1 FROM GroupFCFile gc WHERE gc.GID = g.GID)))) AS GroupIssueCount,
            (SELECT COUNT(*) FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NULL) AS RFFileCount,
            (SELECT COUNT(*) FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NULL
                AND NOT EXISTS(SELECT 1 FROM vwUserRFFile uf WHERE uf.FID = f.FID)) AS RFFileIssueCount,
            (SELECT COUNT(*) FROM RFDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID WHERE u.CID = CID AND d.Used = FALSE) AS RFJobCount,
            (SELECT COUNT(*) FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NULL AND f.FileName LIKE '%.rft') AS RFTemplateCount,
            (SELECT COUNT(*) FROM GSJob j WHERE j.CID = CID AND j.DeletedDate IS NULL) AS GSJobCount,
            (SELECT COUNT(DISTINCT d.JID) FROM GSDistribution d JOIN GSJob j ON j.JID = d.JID WHERE j.CID = CID AND j.DeletedDate IS NULL
                AND d.NumErrors > 0 AND d.JobStatusDate > NOW() - INTERVAL 7 DAY) AS GSJobIssueCount;
        SELECT c.RFMPRPath, c.DomainName FROM Company c WHERE c.CID = CID;
        SELECT u.UID, u.UserName, u.RFDataPath FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL ORDER BY u.UserName;
        SELECT d.JID, d.UID, d.JobStatusDate FROM GSDistribution d
        WHERE d.CID = CID AND d.JSID = 3 AND d.JobStatusDate > NOW() - INTERVAL 1 DAY ORDER BY d.JobStatusDate DESC;
        SELECT d.JID, d.UID, d.JobStatusDate FROM GSDistribution d
        WHERE d.CID = CID AND d.JSID = 2 AND NOT EXISTS(SELECT 1 FROM GSDistribution e
            WHERE e.JID = d.JID AND e.UID = d.UID AND e.JSID = 3 AND e.GSDID > d.GSDID) ORDER BY d.JobStatusDate DESC;
        SELECT j.JID, j.JobName FROM GSJob j WHERE j.CID = CID AND j.DeletedDate IS NULL AND j.Freq > 0
            AND NOT EXISTS(SELECT 1 FROM GSDistribution d WHERE d.JID = j.JID AND d.JSID = 3
                AND d.JobStatusDate > NOW() - INTERVAL j.Freq MINUTE);
        SELECT
            (SELECT COUNT(*) FROM GSDistribution d WHERE d.CID = CID AND d.NumErrors > 0 AND d.JobStatusDate > NOW() - INTERVAL 1 DAY) AS ErrCount1,
            (SELECT COUNT(*) FROM GSDistribution d WHERE d.CID = CID AND d.NumErrors > 0 AND d.JobStatusDate > NOW() - INTERVAL 7 DAY) AS ErrCount7,
            (SELECT COUNT(*) FROM GSDistribution d WHERE d.CID = CID AND d.NumErrors > 0 AND d.JobStatusDate > NOW() - INTERVAL 31 DAY) AS ErrCount31;
    END IF;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOReport;
-- The report viewer's data; ReportList names the report.
CREATE PROCEDURE spJALVIRIOReport(IN CID INT, IN ReportID INT, IN Action VARCHAR(50), IN ReportList VARCHAR(100),
    IN StartDate VARCHAR(50), IN EndDate VARCHAR(50), IN UID INT)
BEGIN
    CASE ReportList
    WHEN 'JALVIRIOUser_PCList' THEN
        SELECT u.UID, u.UserName, u.DisplayName, u.DeviceName, u.LastConnectDate FROM JALVIRIOUser u
        WHERE u.CID = CID AND u.DeletedDate IS NULL AND u.DeviceName <> '' ORDER BY u.DeviceName;
    WHEN 'GSServer_FreeSpace' THEN
        SELECT d.DeviceName, d.LeftFolder, d.LeftFreeSpace, d.RightFolder, d.RightFreeSpace, d.JobStatusDate FROM GSDistribution d
        WHERE d.CID = CID AND d.GSDID = (SELECT MAX(e.GSDID) FROM GSDistribution e WHERE e.CID = CID AND e.DeviceName = d.DeviceName)
        ORDER BY d.DeviceName;
    WHEN 'GSJobRecentlyRun' THEN
        SELECT j.JID, j.JobName, u.UserName, d.JobStatusDate, d.JobStatusValue, d.ExitCode, d.NumChanges, d.NumConflicts, d.NumErrors
        FROM GSDistribution d JOIN GSJob j ON j.JID = d.JID JOIN JALVIRIOUser u ON u.UID = d.UID
        WHERE d.CID = CID AND d.JSID = 3 AND d.JobStatusDate > NOW() - INTERVAL 1 DAY ORDER BY d.JobStatusDate DESC;
    WHEN 'GSJobCurrentlyRun' THEN
        SELECT j.JID, j.JobName, u.UserName, d.JobStatusDate, d.JobStatusValue
        FROM GSDistribution d JOIN GSJob j ON j.JID = d.JID JOIN JALVIRIOUser u ON u.UID = d.UID
        WHERE d.CID = CID AND d.JSID = 2 AND NOT EXISTS(SELECT 1 FROM GSDistribution e
            WHERE e.JID = d.JID AND e.UID = d.UID AND e.JSID = 3 AND e.GSDID > d.GSDID) ORDER BY d.JobStatusDate DESC;
    WHEN 'GSJobMissedRun' THEN
        SELECT j.JID, j.JobName, j.Description, j.Freq, j.FirstTime,
            (SELECT MAX(d.JobStatusDate) FROM GSDistribution d WHERE d.JID = j.JID AND d.JSID = 3) AS JobStatusDate,
            (SELECT COUNT(*) FROM vwUserGSJob uj WHERE uj.JID = j.JID) AS UserCount
        FROM GSJob j WHERE j.CID = CID AND j.DeletedDate IS NULL AND j.Freq > 0
            AND NOT EXISTS(SELECT 1 FROM GSDistribution d WHERE d.JID = j.JID AND d.JSID = 3
                AND d.JobStatusDate BETWEEN IFNULL(fnToDate(StartDate), NOW() - INTERVAL 1 DAY) AND IFNULL(fnToDate(EndDate), NOW()))
        ORDER BY j.JobName;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spJALVIRIOReport: unknown report';
    END CASE;
END;

DROP PROCEDURE IF EXISTS spJALVIRIOAuthType;
CREATE PROCEDURE spJALVIRIOAuthType(IN Action VARCHAR(50), IN ATID INT)
BEGIN
    SELECT a.ATID, a.AuthType FROM AuthType a WHERE IFNULL(ATID, 0) = 0 OR a.ATID = ATID ORDER BY a.ATID;
END;

DROP PROCEDURE IF EXISTS spRFProducer;
-- The RoboForm files that a user produced (created) in the company.
CREATE PROCEDURE spRFProducer(IN CID INT, IN UID INT)
BEGIN
    SELECT f.FID, f.FileName, f.FilePath, d.DistributionDate FROM RFDistribution d JOIN RFFile f ON f.FID = d.FID
    WHERE f.CID = CID AND d.UID = UID AND d.Creator = TRUE ORDER BY f.FileName;
END;

DROP PROCEDURE IF EXISTS spRFJob;
-- The RoboForm distributions still waiting for their sync.
CREATE PROCEDURE spRFJob(IN Action VARCHAR(50), IN JID INT)
BEGIN
    SELECT d.RFDID, d.UID, d.FID, d.DistributionDate FROM RFDistribution d
    WHERE d.Used = FALSE AND (IFNULL(JID, 0) = 0 OR d.RFDID = JID) ORDER BY d.RFDID;
END;

DROP PROCEDURE IF EXISTS spGetConfig;
CREATE PROCEDURE spGetConfig()
BEGIN
    SELECT c.ConfigName, c.ConfigValue FROM Config c ORDER BY c.ConfigName;
END;

-- The report grids (ReportBuilder); each shows its first result as it is.
DROP PROCEDURE IF EXISTS spReportGsUsers;
CREATE PROCEDURE spReportGsUsers(IN CID INT)
    SELECT u.UserName AS `User`, u.DisplayName AS `Name`, u.DeviceName AS Device, u.GSStatus AS `Status`, u.GSStatusDate AS `Status Date`,
        (SELECT COUNT(*) FROM vwUserGSJob uj WHERE uj.UID = u.UID) AS Jobs
    FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL ORDER BY u.UserName;

DROP PROCEDURE IF EXISTS spReportGsJobs;
CREATE PROCEDURE spReportGsJobs(IN CID INT)
    SELECT j.JobName AS Job, j.Description, t.JobType AS `Type`, j.Freq AS `Every (min)`, j.NumRetry AS Retries, j.Command,
        (SELECT COUNT(*) FROM vwUserGSJob uj WHERE uj.JID = j.JID) AS Users
    FROM GSJob j JOIN GSJobType t ON t.JTID = j.JTID WHERE j.CID = CID AND j.DeletedDate IS NULL ORDER BY j.JobName;

DROP PROCEDURE IF EXISTS spReportGsUsersLastJobRunResults;
CREATE PROCEDURE spReportGsUsersLastJobRunResults(IN CID INT)
    SELECT u.UserName AS `User`, j.JobName AS Job, d.JobStatusDate AS `Run`, d.ExitCode AS `Exit Code`, d.NumChanges AS Changes,
        d.NumConflicts AS Conflicts, d.NumErrors AS Errors
    FROM GSDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID JOIN GSJob j ON j.JID = d.JID
    WHERE d.CID = CID AND d.JSID = 3 AND d.GSDID = (SELECT MAX(e.GSDID) FROM GSDistribution e WHERE e.UID = d.UID AND e.JSID = 3)
    ORDER BY u.UserName;

DROP PROCEDURE IF EXISTS spReportGsJobsLastRuns;
CREATE PROCEDURE spReportGsJobsLastRuns(IN CID INT)
    SELECT j.JobName AS Job, u.UserName AS `User`, d.JobStatusDate AS `Run`, d.ExitCode AS `Exit Code`, d.NumErrors AS Errors
    FROM GSDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID JOIN GSJob j ON j.JID = d.JID
    WHERE d.CID = CID AND d.JSID = 3 AND d.GSDID = (SELECT MAX(e.GSDID) FROM GSDistribution e WHERE e.JID = d.JID AND e.JSID = 3)
    ORDER BY j.JobName;

DROP PROCEDURE IF EXISTS spReportGsGroups;
CREATE PROCEDURE spReportGsGroups(IN CID INT)
    SELECT g.GroupName AS `Group`, g.Description,
        (SELECT COUNT(*) FROM UserGroup ug WHERE ug.GID = g.GID) AS Users,
        (SELECT COUNT(*) FROM GroupGSJob gj WHERE gj.GID = g.GID) AS Jobs
    FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL ORDER BY g.GroupName;

DROP PROCEDURE IF EXISTS spReportGsCurrentJobs;
CREATE PROCEDURE spReportGsCurrentJobs(IN CID INT)
    CALL spJALVIRIOReport(CID, 0, '', 'GSJobCurrentlyRun', NULL, NULL, 0);

DROP PROCEDURE IF EXISTS spReportGsRecentJobs;
CREATE PROCEDURE spReportGsRecentJobs(IN CID INT)
    CALL spJALVIRIOReport(CID, 0, '', 'GSJobRecentlyRun', NULL, NULL, 0);

DROP PROCEDURE IF EXISTS spReportGsUsersStatus;
CREATE PROCEDURE spReportGsUsersStatus(IN CID INT)
    SELECT u.UserName AS `User`, u.DisplayName AS `Name`, u.GSStatus AS `Status`, u.GSStatusDate AS `Status Date`
    FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL ORDER BY u.UserName;

DROP PROCEDURE IF EXISTS spReportRfUsers;
CREATE PROCEDURE spReportRfUsers(IN CID INT)
    SELECT u.UserName AS `User`, u.DisplayName AS `Name`, u.Email AS `E-mail`, u.RFDataPath AS `Data Path`, u.LastConnectDate AS `Last Connect`,
        (SELECT COUNT(*) FROM vwUserRFFile uf WHERE uf.UID = u.UID) AS Files
    FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL ORDER BY u.UserName;

DROP PROCEDURE IF EXISTS spReportRfUsersStatus;
CREATE PROCEDURE spReportRfUsersStatus(IN CID INT)
    SELECT u.UserName AS `User`, u.DisplayName AS `Name`, u.RFStatus AS `Status`, u.RFStatusDate AS `Status Date`
    FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL ORDER BY u.UserName;

DROP PROCEDURE IF EXISTS spReportRfFilesInfo;
CREATE PROCEDURE spReportRfFilesInfo(IN CID INT)
    SELECT f.FileName AS `File`, f.Description, f.FilePath AS Path, f.LatestFileDate AS `File Date`, f.IssueDate AS Issued,
        (SELECT COUNT(*) FROM vwUserRFFile uf WHERE uf.FID = f.FID) AS Users
    FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NULL ORDER BY f.FileName;

DROP PROCEDURE IF EXISTS spReportRfGroups;
CREATE PROCEDURE spReportRfGroups(IN CID INT)
    SELECT g.GroupName AS `Group`, g.Description,
        (SELECT COUNT(*) FROM UserGroup ug WHERE ug.GID = g.GID) AS Users,
        (SELECT COUNT(*) FROM GroupRFFile gf WHERE gf.GID = g.GID) AS Files
    FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL ORDER BY g.GroupName;

DROP PROCEDURE IF EXISTS spReportRfFileHistory;
CREATE PROCEDURE spReportRfFileHistory(IN FID INT, IN CID INT)
    SELECT u.UserName AS `User`, f.FileName AS `File`, d.FileDate AS `File Date`, d.DistributionDate AS Distributed,
        d.Creator, d.OneTime AS `One Time`, d.Revoke, d.Used
    FROM RFDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID JOIN RFFile f ON f.FID = d.FID
    WHERE d.FID = FID AND f.CID = CID ORDER BY d.DistributionDate DESC, d.RFDID DESC;

DROP PROCEDURE IF EXISTS spReportRfUserHistory;
CREATE PROCEDURE spReportRfUserHistory(IN UID INT, IN CID INT)
    SELECT f.FileName AS `File`, u.UserName AS `User`, d.FileDate AS `File Date`, d.DistributionDate AS Distributed,
        d.Creator, d.OneTime AS `One Time`, d.Revoke, d.Used
    FROM RFDistribution d JOIN JALVIRIOUser u ON u.UID = d.UID JOIN RFFile f ON f.FID = d.FID
    WHERE d.UID = UID AND u.CID = CID ORDER BY d.DistributionDate DESC, d.RFDID DESC;

-- The dashboard charts (PlotDataAcessor): each row is one point, label first.
DROP PROCEDURE IF EXISTS spDashboardGsJobsRunCountByDays;
CREATE PROCEDURE spDashboardGsJobsRunCountByDays(IN CID INT)
    SELECT DATE_FORMAT(DATE(d.JobStatusDate), '%Y-%m-%d') AS RunDay, COUNT(*) AS Runs FROM GSDistribution d
    WHERE d.CID = CID AND d.JSID = 3 AND d.JobStatusDate > CURDATE() - INTERVAL 30 DAY
    GROUP BY DATE(d.JobStatusDate) ORDER BY DATE(d.JobStatusDate);

DROP PROCEDURE IF EXISTS spDashboardPopularGsJobsTop10;
CREATE PROCEDURE spDashboardPopularGsJobsTop10(IN CID INT)
    SELECT j.JobName, COUNT(*) AS Runs FROM GSDistribution d JOIN GSJob j ON j.JID = d.JID
    WHERE d.CID = CID AND d.JSID = 3 AND d.JobStatusDate > NOW() - INTERVAL 7 DAY
    GROUP BY j.JID, j.JobName ORDER BY Runs DESC, j.JobName LIMIT 10;

DROP PROCEDURE IF EXISTS spDashboardGsJobsLastRunStat;
CREATE PROCEDURE spDashboardGsJobsLastRunStat(IN CID INT)
    SELECT IF(d.NumErrors > 0 OR IFNULL(NULLIF(d.ExitCode, ''), '0') <> '0', 'Failed', 'Succeeded') AS Result, COUNT(*) AS Jobs
    FROM GSDistribution d
    WHERE d.CID = CID AND d.JSID = 3 AND d.GSDID = (SELECT MAX(e.GSDID) FROM GSDistribution e WHERE e.JID = d.JID AND e.JSID = 3)
    GROUP BY Result ORDER BY Result;

DROP PROCEDURE IF EXISTS spJALVIRIOList;
-- The items of the console's drop-downs, check lists and paired My/NotMy lists: TextField,
-- ValueField and Selected ('True' for the item that ID chooses or owns). Filter is a LIKE pattern.
CREATE PROCEDURE spJALVIRIOList(IN Kind VARCHAR(50), IN CID INT, IN ID INT, IN Filter VARCHAR(255))
BEGIN
    SET Filter = IFNULL(NULLIF(Filter, ''), '%'), ID = IFNULL(ID, 0);
    CASE Kind
    WHEN 'Company' THEN
        SELECT c.CompanyName AS TextField, c.CID AS ValueField, IF(c.CID = ID, 'True', 'False') AS Selected
        FROM Company c WHERE c.DeletedDate IS NULL ORDER BY c.CompanyName;
    WHEN 'AuthType' THEN
        SELECT a.AuthType AS TextField, a.ATID AS ValueField, IF(a.ATID = ID, 'True', 'False') AS Selected FROM AuthType a ORDER BY a.ATID;
    WHEN 'UserAuthType' THEN
        SELECT 'Company Default' AS TextField, 0 AS ValueField, IF(ID = 0, 'True', 'False') AS Selected
        UNION ALL SELECT a.AuthType, a.ATID, IF(a.ATID = ID, 'True', 'False') FROM AuthType a;
    WHEN 'FCFile_FileType' THEN
        -- Entry 0 first: the page then takes the type from the file's extension.
        SELECT l.TextField, l.ValueField, l.Selected FROM (
            SELECT 0 AS Sort, '(by extension)' AS TextField, 0 AS ValueField, 'False' AS Selected
            UNION ALL
            SELECT 1, t.FileType, t.FTID, IF(EXISTS(SELECT 1 FROM FCFile c WHERE c.FCID = ID AND c.FTID = t.FTID), 'True', 'False')
            FROM FCFileType t) l
        ORDER BY l.Sort, l.TextField;
    WHEN 'FilePath' THEN
        SELECT '(server folder)' AS TextField, '' AS ValueField, 'False' AS Selected
        UNION SELECT DISTINCT f.FilePath, f.FilePath, 'False' FROM RFFile f WHERE f.CID = CID AND f.FilePath <> '';
    WHEN 'FCFile_DataType' THEN
        SELECT 'File' AS TextField, 1 AS ValueField, IF(ID = 1, 'True', 'False') AS Selected
        UNION ALL SELECT 'Folder', 2, IF(ID = 2, 'True', 'False');
    WHEN 'User_Admin' THEN
        SELECT r.RightName AS TextField, r.RightID AS ValueField,
            IF(EXISTS(SELECT 1 FROM UserRight ur WHERE ur.UID = ID AND ur.RightID = r.RightID), 'True', 'False') AS Selected
        FROM ConsoleRight r ORDER BY r.RightID;
    WHEN 'User_Group' THEN
        SELECT g.GroupName AS TextField, g.GID AS ValueField,
            IF(EXISTS(SELECT 1 FROM UserGroup ug WHERE ug.UID = ID AND ug.GID = g.GID), 'True', 'False') AS Selected
        FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL AND g.GroupName LIKE Filter ORDER BY g.GroupName;
    WHEN 'RFFile_Group' THEN
        SELECT g.GroupName AS TextField, g.GID AS ValueField,
            IF(EXISTS(SELECT 1 FROM GroupRFFile gf WHERE gf.FID = ID AND gf.GID = g.GID), 'True', 'False') AS Selected
        FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL AND g.GroupName LIKE Filter ORDER BY g.GroupName;
    WHEN 'FCFile_Group' THEN
        SELECT g.GroupName AS TextField, g.GID AS ValueField,
            IF(EXISTS(SELECT 1 FROM GroupFCFile gc WHERE gc.FCID = ID AND gc.GID = g.GID), 'True', 'False') AS Selected
        FROM JALVIRIOGroup g WHERE g.CID = CID AND g.DeletedDate IS NULL AND g.GroupName LIKE Filter ORDER BY g.GroupName;
    WHEN 'User_List' THEN
        SELECT u.UserName AS TextField, u.UID AS ValueField, IF(u.UID = ID, 'True', 'False') AS Selected
        FROM JALVIRIOUser u WHERE u.CID = CID AND u.DeletedDate IS NULL AND u.UserName LIKE Filter ORDER BY u.UserName;
    WHEN 'RFFile_List' THEN
        SELECT f.FileName AS TextField, f.FID AS ValueField, IF(f.FID = ID, 'True', 'False') AS Selected
        FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NULL AND f.FileName LIKE Filter ORDER BY f.FileName;
    WHEN 'Passcard_List' THEN
        SELECT f.FileName AS TextField, f.FID AS ValueField, IF(f.FID = ID, 'True', 'False') AS Selected
        FROM RFFile f WHERE f.CID = CID AND f.RevokeDate IS NULL AND f.FileName LIKE '%.rfp' ORDER BY f.FileName;
    WHEN 'User_MyRFFile' THEN
        SELECT f.FileName AS TextField, f.FID AS ValueField, 'False' AS Selected FROM RFFile f JOIN UserRFFile uf ON uf.FID = f.FID
        WHERE uf.UID = ID AND f.RevokeDate IS NULL ORDER BY f.FileName;
    WHEN 'User_NotMyRFFile' THEN
        SELECT f.FileName AS TextField, f.FID AS ValueField, 'False' AS Selected FROM RFFile f
        WHERE f.CID = CID AND f.RevokeDate IS NULL AND f.FileName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM UserRFFile uf WHERE uf.UID = ID AND uf.FID = f.FID) ORDER BY f.FileName;
    WHEN 'User_MyGSJob' THEN
        SELECT j.JobName AS TextField, j.JID AS ValueField, 'False' AS Selected FROM GSJob j JOIN UserGSJob uj ON uj.JID = j.JID
        WHERE uj.UID = ID AND j.DeletedDate IS NULL ORDER BY j.JobName;
    WHEN 'User_NotMyGSJob' THEN
        SELECT j.JobName AS TextField, j.JID AS ValueField, 'False' AS Selected FROM GSJob j
        WHERE j.CID = CID AND j.DeletedDate IS NULL AND j.JobName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM UserGSJob uj WHERE uj.UID = ID AND uj.JID = j.JID) ORDER BY j.JobName;
    WHEN 'User_MyFCFile' THEN
        SELECT c.FileName AS TextField, c.FCID AS ValueField, 'False' AS Selected FROM FCFile c JOIN UserFCFile uc ON uc.FCID = c.FCID
        WHERE uc.UID = ID AND c.DeletedDate IS NULL ORDER BY c.FileName;
    WHEN 'User_NotMyFCFile' THEN
        SELECT c.FileName AS TextField, c.FCID AS ValueField, 'False' AS Selected FROM FCFile c
        WHERE c.CID = CID AND c.DeletedDate IS NULL AND c.FileName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM UserFCFile uc WHERE uc.UID = ID AND uc.FCID = c.FCID) ORDER BY c.FileName;
    WHEN 'Group_MyRFFile' THEN
        SELECT f.FileName AS TextField, f.FID AS ValueField, 'False' AS Selected FROM RFFile f JOIN GroupRFFile gf ON gf.FID = f.FID
        WHERE gf.GID = ID AND f.RevokeDate IS NULL ORDER BY f.FileName;
    WHEN 'Group_NotMyRFFile' THEN
        SELECT f.FileName AS TextField, f.FID AS ValueField, 'False' AS Selected FROM RFFile f
        WHERE f.CID = CID AND f.RevokeDate IS NULL AND f.FileName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM GroupRFFile gf WHERE gf.GID = ID AND gf.FID = f.FID) ORDER BY f.FileName;
    WHEN 'Group_MyJob' THEN
        SELECT j.JobName AS TextField, j.JID AS ValueField, 'False' AS Selected FROM GSJob j JOIN GroupGSJob gj ON gj.JID = j.JID
        WHERE gj.GID = ID AND j.DeletedDate IS NULL ORDER BY j.JobName;
    WHEN 'Group_NotMyJob' THEN
        SELECT j.JobName AS TextField, j.JID AS ValueField, 'False' AS Selected FROM GSJob j
        WHERE j.CID = CID AND j.DeletedDate IS NULL AND j.JobName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM GroupGSJob gj WHERE gj.GID = ID AND gj.JID = j.JID) ORDER BY j.JobName;
    WHEN 'Group_MyFCFile' THEN
        SELECT c.FileName AS TextField, c.FCID AS ValueField, 'False' AS Selected FROM FCFile c JOIN GroupFCFile gc ON gc.FCID = c.FCID
        WHERE gc.GID = ID AND c.DeletedDate IS NULL ORDER BY c.FileName;
    WHEN 'Group_NotMyFCFile' THEN
        SELECT c.FileName AS TextField, c.FCID AS ValueField, 'False' AS Selected FROM FCFile c
        WHERE c.CID = CID AND c.DeletedDate IS NULL AND c.FileName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM GroupFCFile gc WHERE gc.GID = ID AND gc.FCID = c.FCID) ORDER BY c.FileName;
    WHEN 'Group_MyJALVIRIOUser' THEN
        SELECT u.UserName AS TextField, u.UID AS ValueField, 'False' AS Selected FROM JALVIRIOUser u JOIN UserGroup ug ON ug.UID = u.UID
        WHERE ug.GID = ID AND u.DeletedDate IS NULL ORDER BY u.UserName;
    WHEN 'Group_NotMyJALVIRIOUser' THEN
        SELECT u.UserName AS TextField, u.UID AS ValueField, 'False' AS Selected FROM JALVIRIOUser u
        WHERE u.CID = CID AND u.DeletedDate IS NULL AND u.UserName LIKE Filter
            AND NOT EXISTS(SELECT 1 FROM UserGroup ug WHERE ug.GID = ID AND ug.UID = u.UID) ORDER BY u.UserName;
    ELSE
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'spJALVIRIOList: unknown Kind';
    END CASE;
END;
