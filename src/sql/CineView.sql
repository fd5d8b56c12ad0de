-- Local registration database CineView, the program's fallback when the online registration
-- server cannot be reached (connectionclass.onlinecon/onlineconstr). Registration writes one
-- DEMO row per company; Trial and Activation1 read it by UID. Batches are separated by GO lines.
CREATE DATABASE [CineView]
GO
USE [CineView]
GO
CREATE TABLE [dbo].[RegTable]([slno] [int] IDENTITY(1,1) NOT NULL,[UID] [varchar](150) NULL,[Company] [varchar](500) NULL,[Address] [varchar](500) NULL,[Phone] [varchar](500) NULL,[Email] [varchar](500) NULL,[IP] [varchar](500) NULL,[MacID] [varchar](500) NULL,[SoftType] [varchar](500) NULL,[Software] [varchar](500) NULL,[RecordLimit] [int] NULL,[StopDate] [datetime] NULL,[databasename] [varchar](250) NULL,[distributertype] [varchar](250) NULL,[username] [varchar](250) NULL,[package] [varchar](250) NULL,[installeddate] [varchar](250) NULL,[financialyearrequest] [int] NULL,[gst] [varchar](50) NULL,[status] [bit] NULL CONSTRAINT [DF_RegTable_status]  DEFAULT (0)) ON [PRIMARY]
GO
