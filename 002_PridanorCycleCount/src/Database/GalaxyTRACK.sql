-- GalaxyTRACK: the station's local database (Initial Catalog GalaxyTRACK).
-- Run once on a new, empty database. CycleCountMstr, CycleCountDetl and CycleCountLocations are
-- the tables DBManagerLocal reads and writes; HighJumpData and AisleAntennaConfig are the tables
-- the dsGalaxyTrack table adapters describe.
-- No foreign key from CycleCountDetl to CycleCountMstr: closing a count deletes the master rows
-- and keeps the detail rows, which stay tied to their count by CyclCntMstrId.

-- One row per open cycle count. RecId is the Core server's key, inserted as given.
CREATE TABLE [dbo].[CycleCountMstr] (
    [RecId]               int            NOT NULL CONSTRAINT [PK_CycleCountMstr] PRIMARY KEY,
    [OpenDate]            datetime       NULL,
    [CloseDate]           datetime       NULL,
    [Status]              nvarchar(20)   NULL,
    [State]               nvarchar(20)   NULL,
    [LicensePlateCnt]     int            NULL,
    [LicensePlateMatched] int            NULL,
    [TimeStamp]           datetime       NULL,
    [Comment]             nvarchar(500)  NULL
)
GO

-- One row per license plate (pallet) seen in a count. A plate occurs once per count.
CREATE TABLE [dbo].[CycleCountDetl] (
    [RecId]            int IDENTITY(1,1) NOT NULL CONSTRAINT [PK_CycleCountDetl] PRIMARY KEY,
    [CyclCntMstrId]    int            NOT NULL,
    [HJEntryId]        int            NOT NULL,
    [LicensePlate]     nvarchar(22)   NOT NULL,
    [HJ_WarehouseId]   nvarchar(10)   NULL,
    [HJ_Location]      nvarchar(30)   NULL,
    [HJ_CreateDate]    datetime       NULL,
    [HJ_Type]          nvarchar(10)   NULL,
    [HJ_Tag_Id]        nvarchar(30)   NULL,
    [GT_Location]      nvarchar(10)   NULL,
    [ExpectedLocation] nvarchar(1)    NULL,
    [TagId]            nvarchar(30)   NULL,
    [FirstSeen]        datetime       NULL,
    [LastSeen]         datetime       NULL,
    [RSSI]             int            NULL,
    [Status]           nvarchar(20)   NULL,
    [TimeStamp]        datetime       NULL,
    CONSTRAINT [UQ_CycleCountDetl_LicensePlate] UNIQUE ([CyclCntMstrId], [LicensePlate])
)
GO

-- One row per warehouse location (aisle and bay) of the aisles entered during a count.
CREATE TABLE [dbo].[CycleCountLocations] (
    [RecId]         int IDENTITY(1,1) NOT NULL CONSTRAINT [PK_CycleCountLocations] PRIMARY KEY,
    [CyclCntMstrId] int            NULL,
    [Warehouse]     nvarchar(4)    NULL,
    [Aisle]         nvarchar(4)    NULL,
    [Bay]           nvarchar(2)    NULL,
    [Counted]       bit            NULL,
    [CountDate]     datetime       NULL,
    [Status]        nvarchar(20)   NULL,
    [IsFirst]       bit            NULL,
    [IsLast]        bit            NULL,
    [TimeStamp]     datetime       NULL
)
GO

CREATE TABLE [dbo].[HighJumpData] (
    [RecId]            int IDENTITY(1,1) NOT NULL CONSTRAINT [PK_HighJumpData] PRIMARY KEY,
    [RecordCreateDate] datetime       NULL,
    [Processed]        nchar(1)       NULL,
    [ErrMsg]           nvarchar(250)  NULL,
    [ProcessDate]      datetime       NULL,
    [DateTimeScanned]  datetime       NULL,
    [WhId]             nvarchar(10)   NULL,
    [HuId]             nvarchar(22)   NULL,
    [Aisle]            nvarchar(3)    NULL,
    [Bay]              nvarchar(2)    NULL,
    [Level]            nvarchar(2)    NULL,
    [LocationId]       nvarchar(30)   NULL,
    [GalaxyLocation]   nvarchar(10)   NULL,
    [TagId]            nvarchar(30)   NULL
)
GO

CREATE TABLE [dbo].[AisleAntennaConfig] (
    [Aisle]         nvarchar(4)    NOT NULL CONSTRAINT [PK_AisleAntennaConfig] PRIMARY KEY,
    [AntennaConfig] nvarchar(50)   NOT NULL,
    [LastUpdate]    datetime       NULL
)
GO
