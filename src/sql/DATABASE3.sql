-- Master database DATABASE3 (Database3.mdf beside the program): one dbpath row per registered
-- company, written by company registration (companyregistrationmaster) and read by
-- selectcom_name and SelectCompany. The program attaches it as <program folder>\Database3.mdf;
-- on a real server give FILENAME that full path. Batches are separated by GO lines.
CREATE DATABASE [DATABASE3] ON  PRIMARY ( NAME = N'DATABASE3', FILENAME = N'Database3.mdf' )
GO
USE [DATABASE3]
GO
CREATE TABLE [dbo].[dbpath]([slno] [bigint] IDENTITY(1,1) NOT NULL,[dbpath] [varchar](1500) NULL,[company] [varchar](500) NULL,[status] [bit] NULL CONSTRAINT [DF_dbpath_status]  DEFAULT (0),[datasource] [varchar](500) NULL,[databasetype] [varchar](500) NULL,[distributertype] [varchar](500) NULL,[exicutive] [varchar](500) NULL,[machinetype] [varchar](500) NULL,[macid] [varchar](500) NULL,[uid] [varchar](500) NULL) ON [PRIMARY]
GO
