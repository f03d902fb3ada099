-- IBizNexeraDemo: the demo company, the database named by its CompanyCode in
-- dcsStartup.dbo.tblCompany. It is made from the template the way Create Company makes a
-- company (mdlMain.12 Transferdatabase): create the database, back up IBizNexeraModel and
-- restore that backup over it, then name the company in its tblCompanyMaster.
CREATE DATABASE IBizNexeraDemo
GO
BACKUP DATABASE [IBizNexeraModel] TO DISK = N'C:\DCSData\Data\IBizNexeraModel.BAK' WITH NOFORMAT, INIT, NAME = N'IBizNexeraModel-Full Database Backup', SKIP, NOREWIND, NOUNLOAD
GO
RESTORE DATABASE [IBizNexeraDemo] FROM DISK = N'C:\DCSData\Data\IBizNexeraModel.BAK' WITH FILE = 1, NOUNLOAD, REPLACE
GO
USE IBizNexeraDemo
GO
UPDATE dbo.tblCompanyMaster SET CompanyName = 'IBizNexeraDemo', CompanyCode = 'IBizNexeraDemo'
GO
