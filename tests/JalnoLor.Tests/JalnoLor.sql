-- The JalnoLor tables the DBPool tests use, as DBReplication.CreateDatabase declares them.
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
