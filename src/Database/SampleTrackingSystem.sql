-- STS database schema: run on the SampleTrackingSystem catalog.
-- The first user to log in with: User No 1, password admin.

CREATE TABLE [dbo].[User] (
    [UserID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [UserNo] NVARCHAR(50) NOT NULL,
    [UserName] NVARCHAR(100) NOT NULL,
    [UserPassword] NVARCHAR(50) NOT NULL,
    [UserIsActive] BIT NOT NULL DEFAULT 1
)
GO

CREATE TABLE [dbo].[Project] (
    [ProjectID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [ProjectNo] NVARCHAR(50) NOT NULL,
    [ProjectName] NVARCHAR(100) NOT NULL,
    [ProjectDate] DATETIME NOT NULL,
    [ProjectIsActive] BIT NOT NULL DEFAULT 1
)
GO

CREATE TABLE [dbo].[Sample] (
    [SampleID] INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    [SampleNo] NVARCHAR(50) NOT NULL,
    [SampleName] NVARCHAR(100) NOT NULL,
    [SampleParentID] INT NULL CONSTRAINT [FK_Sample_Sample] REFERENCES [dbo].[Sample] ([SampleID]),
    [SampleDate] DATETIME NOT NULL,
    [SampleLocation] NVARCHAR(100) NOT NULL,
    [SampleBarCode] NVARCHAR(100) NOT NULL,
    [ProjectID] INT NOT NULL CONSTRAINT [FK_Sample_Project] REFERENCES [dbo].[Project] ([ProjectID]),
    [UserID] INT NOT NULL CONSTRAINT [FK_Sample_User] REFERENCES [dbo].[User] ([UserID]),
    [SampleNotes] NVARCHAR(1000) NULL,
    [IsActive] BIT NOT NULL DEFAULT 1
)
GO

INSERT INTO [dbo].[User] ([UserNo], [UserName], [UserPassword], [UserIsActive]) VALUES (N'1', N'Administrator', N'admin', 1)
GO
