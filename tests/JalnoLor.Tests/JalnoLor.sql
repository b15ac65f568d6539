-- The JalnoLor tables the tests use, as DBReplication.CreateDatabase declares them (Page with the PageNumber
-- column that the page queries read).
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
CREATE TABLE [Page] (
	[PageID] [float] NOT NULL ,
	[Active] [int] NOT NULL ,
	[XMLString] [text] NULL ,
	[BinderID] [float] NULL ,
	[PageTypeID] [float] NULL ,
	[PageName] [varchar] (50) NULL ,
	[PageNumber] [int] NULL
)
GO
CREATE TABLE [PageType] (
	[PageTypeID] [float] NOT NULL ,
	[Active] [int] NOT NULL ,
	[XMLString] [text] NULL ,
	[PageName] [varchar] (50) NULL
)
GO
