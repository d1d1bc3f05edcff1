-- Stand-in for the CRM database (SplendidCRM) that the MailChimp import reads: its procedure
-- jrLEADS_Select_RF8 and a few rows. Four result sets, each with EMAIL1, FIRST_NAME, LAST_NAME:
-- leads, accounts, RoboForm customers and GalraTro customers. Run as one batch.
CREATE TABLE Leads (EMAIL1 VARCHAR(255) NOT NULL, FIRST_NAME VARCHAR(100), LAST_NAME VARCHAR(100), KIND VARCHAR(10) NOT NULL);

INSERT INTO Leads (EMAIL1, FIRST_NAME, LAST_NAME, KIND) VALUES
    ('ann.lee@prospect.test', 'Ann', 'Lee', 'Lead'),
    ('bo.chan@prospect.test', 'Bo', 'Chan', 'Lead'),
    ('carl.diaz@customer.test', 'Carl', 'Diaz', 'Account'),
    ('dina.ek@customer.test', 'Dina', 'Ek', 'RF'),
    ('eli.fox@customer.test', 'Eli', 'Fox', 'GS');

CREATE PROCEDURE jrLEADS_Select_RF8()
BEGIN
    SELECT l.EMAIL1, l.FIRST_NAME, l.LAST_NAME FROM Leads l WHERE l.KIND = 'Lead' ORDER BY l.EMAIL1;
    SELECT l.EMAIL1, l.FIRST_NAME, l.LAST_NAME FROM Leads l WHERE l.KIND = 'Account' ORDER BY l.EMAIL1;
    SELECT l.EMAIL1, l.FIRST_NAME, l.LAST_NAME FROM Leads l WHERE l.KIND = 'RF' ORDER BY l.EMAIL1;
    SELECT l.EMAIL1, l.FIRST_NAME, l.LAST_NAME FROM Leads l WHERE l.KIND = 'GS' ORDER BY l.EMAIL1;
END;
