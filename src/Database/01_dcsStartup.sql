-- dcsStartup: the local registry database the program reads before a company is open.
-- tblCompany lists the companies (ApplicationID 101); the row CompanyID 101 also carries the
-- registration fields the licence code reads. A fresh installation holds no key, lock or
-- authorisation code that validates: CDKEY, AuthCode and EXPIRY are empty and Lock is '0',
-- the values MakeSureDefaultCompanyExists (mdlMain.3.vb) itself writes on a first install.
-- tblClientRegn holds client seats; tblMobileReportingAppStatus the mobile reporting requests.
CREATE DATABASE dcsStartup
GO
USE dcsStartup
GO

CREATE TABLE dbo.tblCompany (
    CompanyID numeric(18,0) NOT NULL PRIMARY KEY,
    CompanyCode varchar(50) NULL,
    CompanyName varchar(200) NULL,
    Application varchar(200) NULL,
    ApplicationID numeric(18,0) NULL,
    ClientID varchar(50) NULL,
    ACTIVE numeric(18,0) NULL,
    RegNo varchar(200) NULL,
    CDKEY varchar(50) NULL,
    [Lock] varchar(200) NULL,
    AuthCode varchar(200) NULL,
    EXPIRY varchar(50) NULL,
    SoftwareType varchar(50) NULL,
    ActiveAMCKey varchar(200) NULL,
    AMCExpirydate varchar(50) NULL,
    AMCregCode varchar(200) NULL,
    AMCAuthCode varchar(200) NULL,
    AMCCharges varchar(50) NULL,
    AMCRequest numeric(18,0) NULL,
    PaymentRequest numeric(18,0) NULL,
    ReregistrationRequest numeric(18,0) NULL,
    TotalPendingBalance varchar(50) NULL,
    OutstandingAmt float NULL,
    OutstandingDetails varchar(max) NULL,
    WarningStartDate datetime NULL,
    WarningMessage varchar(250) NULL,
    BlockStartDate datetime NULL,
    BlockMessage varchar(250) NULL,
    UnlockKey varchar(50) NULL,
    ActiveversionNo numeric(18,0) NULL,
    VersionUpdated varchar(50) NULL,
    VersionUpdatedDate datetime NULL,
    VersionupdateRequest numeric(18,0) NULL,
    VersionupdateRequestDate datetime NULL,
    ReportUploadPaidStatus numeric(18,0) NULL,
    ReportUploadPaidDate datetime NULL,
    ReportUploadExpiryDate datetime NULL
)
GO

CREATE TABLE dbo.tblClientRegn (
    ClientID varchar(50) NULL,
    CompanyID numeric(18,0) NULL,
    CompanyCode varchar(50) NULL,
    ApplicationID numeric(18,0) NULL,
    SYSTEMNAME varchar(50) NULL,
    CDKEY varchar(50) NULL,
    REGNCODE varchar(200) NULL,
    AUTHCODE varchar(200) NULL,
    HDS varchar(200) NULL,
    CPS varchar(200) NULL,
    MBS varchar(200) NULL,
    AMCExpirydate varchar(50) NULL,
    AMCRequest numeric(18,0) NULL,
    PaymentRequest numeric(18,0) NULL,
    ReregistrationRequest numeric(18,0) NULL,
    OutstandingAmt float NULL,
    OutstandingDetails varchar(max) NULL,
    WarningStartDate datetime NULL,
    WarningMessage varchar(250) NULL,
    BlockStartDate datetime NULL,
    BlockMessage varchar(250) NULL,
    ACTIVEVERSIONNO numeric(18,0) NULL,
    VersionUpdated varchar(50) NULL,
    VersionUpdatedDate datetime NULL,
    VersionupdateRequest numeric(18,0) NULL,
    VersionupdateRequestDate datetime NULL,
    ReportUploadPaidStatus numeric(18,0) NULL,
    ReportUploadPaidDate datetime NULL,
    ReportUploadExpiryDate datetime NULL
)
GO

CREATE TABLE dbo.tblMobileReportingAppStatus (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MobileNo varchar(50) NULL,
    CDKEY nvarchar(50) NULL,
    StartDate datetime NULL,
    EndDate datetime NULL,
    PaymentRequestStatus numeric(18,0) NULL,
    PaymentRequestDate datetime NULL,
    StatusUpdatedDate datetime NULL,
    UserName nvarchar(50) NULL,
    SytemName nvarchar(50) NULL,
    SystemName varchar(50) NULL,
    ActiveStatus varchar(50) NULL
)
GO

-- The demo company: its CompanyCode is the name of its database (03_IBizNexeraDemo.sql).
-- Same values as the first-install row of MakeSureDefaultCompanyExists; no registration data.
INSERT INTO dbo.tblCompany (CompanyID, CompanyCode, CompanyName, [Lock], Application, ApplicationID, ClientID, CDKEY, EXPIRY, AMCExpirydate, ActiveAMCKey)
VALUES (101, 'IBizNexeraDemo', 'IBizNexeraDemo', '0', 'Nexra', 101, '', '', '', '', '')
GO
