-- The JalnoLor tables the tests use, as DBReplication.CreateDatabase declares them.
CREATE TABLE [NextKey] (
	[TableName] [varchar] (50) NOT NULL ,
	[CurrentKey] [float] NULL
)
GO
CREATE TABLE [Favorites] (
	[FavoritesID] [float] NOT NULL ,
	[Active] [int] NULL ,
	[FavoriteName] [varchar] (50) NULL
)
GO
CREATE TABLE [FolderAutoNumber] (
	[FolderAutoNumberID] [float] NOT NULL ,
	[Active] [int] NOT NULL ,
	[Folder1] [varchar] (20) NULL ,
	[FolderTimeCounter] [int] NULL ,
	[FolderTimeToIncrement] [datetime] NULL ,
	[FolderTimeInterval] [varchar] (4) NULL ,
	[Folder3] [varchar] (20) NULL ,
	[FolderCounter] [int] NULL ,
	[FolderTimePosition] [int] NULL ,
	[Folder5] [varchar] (20) NULL ,
	[CreationUserID] [int] NULL ,
	[CreationDateTime] [datetime] NULL ,
	[Folder7] [varchar] (20) NULL ,
	[Folder9] [varchar] (20) NULL ,
	[FolderCounterPosition] [int] NULL ,
	[FolderCounterLength] [varchar] (2) NULL ,
	[FolderCounterFill] [varchar] (1) NULL ,
	[TodayFormat] [varchar] (50) NULL ,
	[TodayPosition] [int] NULL
)
GO
