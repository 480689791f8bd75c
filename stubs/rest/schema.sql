-- The tables SnapshotLoader's jobs use: the backup reports SendLogViaREST writes, and the latest
-- version CheckNewVersion reads.
CREATE DATABASE IF NOT EXISTS backups;
CREATE USER IF NOT EXISTS 'loader'@'localhost' IDENTIFIED BY 'loader';
GRANT ALL ON backups.* TO 'loader'@'localhost';
USE backups;
CREATE TABLE IF NOT EXISTS tblBackupLogs (
    ID INT AUTO_INCREMENT PRIMARY KEY,
    SiteName VARCHAR(255),
    BackupSet VARCHAR(10),
    BackupType VARCHAR(10),
    BackupResult VARCHAR(50),
    MirrorResult VARCHAR(50),
    BackupLog MEDIUMTEXT,
    ExpireDate VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS tblVersion (
    LatestMajor INT,
    LatestMinor INT,
    LatestBuild INT,
    LatestRevision INT,
    LatestExeLocation VARCHAR(255)
);
