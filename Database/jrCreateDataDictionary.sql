-- The installer's data dictionary check, in MariaDB's dialect. Called with TableType, TableSchema and
-- TableName it returns a row when the table exists; called with TableSchema, TableName and
-- ColumnName it returns the column as JALVIRIOConsole.csv describes it.
DROP PROCEDURE IF EXISTS jrCreateDataDictionary;
CREATE PROCEDURE jrCreateDataDictionary(IN TableType VARCHAR(128), IN TableSchema VARCHAR(128), IN TableName VARCHAR(128),
    IN ColumnName VARCHAR(128))
BEGIN
    IF ColumnName IS NULL THEN
        SELECT t.TABLE_NAME FROM information_schema.TABLES t
        WHERE t.TABLE_SCHEMA = DATABASE() AND t.TABLE_NAME = TableName AND t.TABLE_TYPE = IFNULL(TableType, t.TABLE_TYPE);
    ELSE
        SELECT c.COLUMN_NAME, c.COLUMN_TYPE AS DATA_TYPE, c.IS_NULLABLE, IF(c.EXTRA LIKE '%auto_increment%', '1', '0') AS IsIdentity,
            IFNULL(c.NUMERIC_PRECISION, c.CHARACTER_MAXIMUM_LENGTH) AS FieldPrecision,
            (SELECT MIN(s.INDEX_NAME) FROM information_schema.STATISTICS s WHERE s.TABLE_SCHEMA = c.TABLE_SCHEMA
                AND s.TABLE_NAME = c.TABLE_NAME AND s.COLUMN_NAME = c.COLUMN_NAME AND s.INDEX_NAME <> 'PRIMARY') AS INDEX_CONSTRAINT
        FROM information_schema.COLUMNS c
        WHERE c.TABLE_SCHEMA = DATABASE() AND c.TABLE_NAME = TableName AND c.COLUMN_NAME = ColumnName;
    END IF;
END;
