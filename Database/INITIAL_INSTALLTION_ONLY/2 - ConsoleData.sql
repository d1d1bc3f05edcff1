-- The console's first data: lookup values, one company (CID 1) and its administrator (UID 1,
-- user name admin, password Admin123, held encrypted), who has every console right.

INSERT INTO AuthType (ATID, AuthType) VALUES
    (1, 'Console Database'), (2, 'Active Directory'), (3, 'Console Database and Device'), (4, 'Company Token');

INSERT INTO ConsoleRight (RightID, RightName) VALUES
    (1, 'Administrator'), (2, 'Company'), (3, 'User'), (4, 'Group'), (5, 'Report'),
    (6, 'RFFile'), (7, 'TemplateBuilder'), (8, 'GSJob'), (9, 'FCFile');

INSERT INTO GSJobType (JTID, JobType) VALUES (1, 'Scheduled Job'), (2, 'Scheduled Job with GSClient Startup'), (3, 'On GSClient Startup'),
    (4, 'Create in GalraTro Enterprise GUI'), (5, 'Create and Keep Updated in GalraTro Enterprise GUI');

INSERT INTO GSJobStatus (JSID, JobStatus) VALUES
    (1, 'Sent'), (2, 'Running'), (3, 'Finished'), (4, 'Status'), (5, 'Invalid Config');

INSERT INTO FCDistributionType (DTID, DistributionType) VALUES
    (1, 'Check Out'), (2, 'Check In'), (3, 'Undo Check Out'), (4, 'Error');

INSERT INTO FCFileType (FTID, FileType, Extensions) VALUES
    (1, 'Document', '.doc,.docx,.odt,.txt'), (2, 'PDF', '.pdf'), (3, 'Spreadsheet', '.xls,.xlsx,.ods,.csv');

-- The time zone is named as this platform names its zones, as the settings pages offer them. The
-- folders are relative to the site's working folder, with "/", which every platform takes.
INSERT INTO Company (CID, CompanyName, DomainName, RFServerMP, RFPVTPass, TimeZone, RFMPRPath, RFPVTPath, RFServerFilePath) VALUES
    (1, 'Valrabex Systems Inc.', 'valrabex.test', '599UoT/9k7SxNgqdl9CTOA==', '599UoT/9k7SxNgqdl9CTOA==', 'America/New_York',
     'MPR/', 'RFFiles/', 'RFFiles/Server/');

INSERT INTO JALVIRIOUser (UID, CID, UserName, DisplayName, Email, ConsolePassword, RFDataPath, RFMasterPassword, ATID) VALUES
    (1, 1, 'admin', 'Administrator', 'admin@valrabex.test', 'Ep5pAd/TotNJxRKdqj2V4Q==', 'RFData/admin/', '599UoT/9k7SxNgqdl9CTOA==', 1);

INSERT INTO UserRight (UID, RightID) SELECT 1, RightID FROM ConsoleRight;
