-- DCSONLINE: the vendor's online database that the registration, AMC and payment code reads
-- (frmRegistration*, frmOutstanding, frmExplorer.7, mdlMain.3/5/6). Only the tables and the
-- columns that code names, all empty: no client, key, authorisation code, price or payment
-- that registers or pays the program. The vendor's server-side function Pack_Receive that
-- some of those queries call is not provided, so they fail as against an unreachable server.
CREATE DATABASE DCSONLINE
GO
USE DCSONLINE
GO

CREATE TABLE dbo.tblDealer (
    DealerID numeric(18,0) NOT NULL PRIMARY KEY,
    DealerName varchar(200) NULL,
    Mob varchar(50) NULL,
    Active numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblClientDetails (
    InstID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CDKey varchar(50) NULL,
    DealerID numeric(18,0) NULL,
    Custcode varchar(200) NULL,
    CustName varchar(200) NULL,
    OrganisationName varchar(200) NULL,
    Address varchar(1000) NULL,
    Phone varchar(200) NULL,
    MobileNo varchar(200) NULL,
    EmailID varchar(200) NULL,
    AuthCode varchar(200) NULL,
    HDDSerial varchar(200) NULL,
    HDDModel varchar(200) NULL,
    HDDFirmware varchar(200) NULL,
    MBserial varchar(200) NULL,
    ProcessorSerial varchar(200) NULL,
    InstallationDate datetime NULL,
    AMCENDdate datetime NULL,
    VersionUpdatedDate datetime NULL,
    OutstandAmount float NULL,
    OutstandDetails varchar(max) NULL,
    PaymentResponses varchar(max) NULL,
    WarningNote varchar(500) NULL,
    ComputerName varchar(200) NULL,
    RegCode varchar(200) NULL,
    PurchaseDate datetime NULL,
    Status varchar(200) NULL,
    serverCDkey varchar(50) NULL
)
GO

CREATE TABLE dbo.tblPaymentDetails (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    VchTypeID numeric(18,0) NULL,
    VchType varchar(200) NULL,
    CDKey varchar(50) NULL,
    Amount float NULL,
    Status varchar(200) NULL,
    RequestFrom varchar(200) NULL,
    DealerID numeric(18,0) NULL,
    RequestDate datetime NULL,
    RegCode varchar(200) NULL,
    AuthCode varchar(200) NULL,
    UserName varchar(200) NULL,
    PaymentID varchar(200) NULL,
    DateOfPayment datetime NULL,
    PaymentTime datetime NULL,
    ResponseText varchar(max) NULL
)
GO

CREATE TABLE dbo.tblRegistrationDetail (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CDKey varchar(50) NULL,
    AuthCode varchar(200) NULL,
    RegCode varchar(200) NULL,
    InstID numeric(18,0) NULL,
    UserName varchar(200) NULL,
    Notes varchar(max) NULL,
    RegDate datetime NULL,
    UnregisterCode varchar(200) NULL,
    RegnExpiry datetime NULL,
    blnActive numeric(18,0) NULL,
    Cancelled numeric(18,0) NULL
)
GO

CREATE TABLE dbo.tblAMCPrice (
    ID numeric(18,0) IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProductID numeric(18,0) NULL,
    Duration varchar(50) NULL,
    RoleOfService varchar(200) NULL,
    CustomerPrice float NULL
)
GO

CREATE TABLE dbo.tblReRegistrationPrice (
    ID numeric(18,0) NOT NULL PRIMARY KEY,
    CustomerPrice float NULL
)
GO
