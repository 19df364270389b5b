-- The database the table adapters read: an SQLite file named LanraRenDB.sdf beside the program.
-- Make it with: sqlite3 LanraRenDB.sdf < LanraRenDB.sql

CREATE TABLE [RaceProgram] (
    [RaceNo] INTEGER,
    [RaceName] TEXT,
    [S1] TEXT,
    [S2] TEXT,
    [S3] TEXT,
    [S4] TEXT
);

CREATE TABLE [TruckRaceProgram] (
    [RaceName] TEXT,
    [Category] TEXT,
    [Race1] TEXT,
    [Race2] TEXT
);

CREATE TABLE [UnionInfo] (
    [UnionName] TEXT,
    [UnionAbrev] TEXT,
    [SecPerHour] INTEGER
);

CREATE TABLE [Clubs] (
    [ClubName] TEXT,
    [ClubFullName] TEXT,
    [UnionName] TEXT
);

CREATE TABLE [Federations] (
    [FedName] TEXT
);

CREATE TABLE [Combines] (
    [CombineName] TEXT,
    [Breakpoint1Lat] DECIMAL,
    [Breakpoint1Long] DECIMAL,
    [Breakpoint2Lat] DECIMAL,
    [Breakpoint2Long] DECIMAL
);

CREATE TABLE [Members] (
    [MemberNo] TEXT,
    [Surname] TEXT,
    [Initials] TEXT,
    [LoftName] TEXT,
    [ClubAbrev] TEXT,
    [Latitude] DECIMAL,
    [Longitude] DECIMAL
);

CREATE TABLE [Participants] (
    [RaceName] TEXT,
    [Club] TEXT,
    [ClubName] TEXT,
    [UnionName] TEXT,
    [Fed] TEXT,
    [Combine1] TEXT,
    [Year] TEXT,
    [Members] INTEGER,
    [Birds] INTEGER
);

CREATE TABLE [RaceResults] (
    [RaceName] TEXT,
    [MemberNo] TEXT,
    [LoftName] TEXT,
    [RingNo] TEXT,
    [Letters] TEXT,
    [Year] TEXT,
    [Colour] TEXT,
    [Sex] TEXT,
    [Club] TEXT,
    [Union] TEXT,
    [Fed] TEXT,
    [Combine1] TEXT,
    [Combine2] TEXT,
    [League] TEXT,
    [Velocity] DECIMAL,
    [Distance] DECIMAL,
    [Variation] TEXT,
    [ReleaseDT] DATETIME,
    [ClockStartDT] DATETIME,
    [ClockStopDT] DATETIME,
    [BirdClockDT] DATETIME,
    [DarkHours] DATETIME,
    [ClubPools] TEXT,
    [FedPools] TEXT,
    [UnionPools] TEXT,
    [Special1] DECIMAL,
    [Special2] DECIMAL,
    [Special3] DECIMAL,
    [Special4] DECIMAL,
    [ClubSpecial] DECIMAL,
    [Position] INTEGER,
    [MemBird] INTEGER,
    [Scheme] TEXT,
    [BirdClock] DATETIME,
    [ClockMid] DATETIME,
    [ClockEnd] DATETIME,
    [LeagueVelocity] DECIMAL,
    [UnionName] TEXT,
    [ClubName] TEXT,
    [DateComp] DATETIME
);

CREATE TABLE [SanpoData] (
    [RECID] TEXT,
    [POSC] TEXT,
    [POSO] TEXT,
    [POSD] TEXT,
    [LOFTNO] TEXT,
    [NAME] TEXT,
    [CLUBABBR] TEXT,
    [DIVISIE] TEXT,
    [DISTANCE] TEXT,
    [CLOCKTIME] DATETIME,
    [CLOCKDATE] DATETIME,
    [MPM] TEXT,
    [RINGNO] TEXT,
    [RINGSECTION] TEXT,
    [YEAR] TEXT,
    [COLOUR] TEXT,
    [SEX] TEXT,
    [RACECODE] TEXT
);
