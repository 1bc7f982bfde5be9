-- Database schema of VelleDex: the tables of the typed dataset dsSolvenexEnvironmentTest and the stored
-- procedure ResultSummary (read by DBManager.ResultSummaryCnt). SQL Server (T-SQL), database SolvenexEnvironmentTest.
-- Columns are in the dataset's column order: clsDataManager reads SELECT * by ordinal.

CREATE TABLE dbo.ProfileMaster (
    ProfileKey          int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProfileName         nvarchar(50)   NOT NULL,
    CreateDate          datetime       NOT NULL,
    Creator             nvarchar(50)   NULL,
    MaxRunTime          int            NULL,
    CycleCount          int            NULL,
    ValveCount          int            NOT NULL,
    Description         nvarchar(2000) NULL,
    [TimeStamp]         datetime       NULL,
    LogEnvironmentUOM   nvarchar(50)   NULL,
    LogEnvironmentFreq  int            NULL,
    Status              nvarchar(20)   NULL,
    ValveTestCount      int            NULL,
    MaxTimeUOM          nvarchar(50)   NULL,
    StopTestOn          nvarchar(50)   NULL,
    ValveType           nvarchar(50)   NULL
);

CREATE TABLE dbo.ProfileDetail (
    ProfileDtlKey       int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProfileKey          int            NOT NULL,
    Step                int            NOT NULL,
    Action              nvarchar(50)   NULL,
    Source              nvarchar(50)   NULL,
    MinTargetTemp       decimal(18,2)  NULL,
    MaxTargetTemp       decimal(18,2)  NULL,
    NbrMinutes          int            NULL,
    Description         nvarchar(500)  NULL,
    [TimeStamp]         datetime       NULL,
    ActionHumid         nvarchar(50)   NULL,
    SourceHumid         nvarchar(50)   NULL,
    MinTargetHumid      decimal(18,2)  NULL,
    MaxTargetHumid      decimal(18,2)  NULL,
    NbrMinutesHumid     int            NULL,
    TimeInterval        nvarchar(50)   NULL,
    TimeIntervalHumid   nvarchar(50)   NULL
);

CREATE TABLE dbo.ProfileValveTestDtl (
    ProfileValveDtlKey  int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ProfileKey          int            NOT NULL,
    ValveNbr            int            NOT NULL,
    VerificationType    nvarchar(50)   NULL,
    TimeOut             int            NULL,
    OpenValveValue      int            NULL,
    OpenValveIncrement  nvarchar(50)   NULL,
    CloseValveValue     int            NULL,
    CloseValveIncrement nvarchar(50)   NULL,
    RepeatValue         int            NULL,
    RepeatIncrement     nvarchar(50)   NULL,
    [TimeStamp]         datetime       NULL,
    Controlpin          int            NULL,
    FeedBackPin         int            NULL,
    ValveGroup          int            NULL
);

CREATE TABLE dbo.ResultMaster (
    ResultMstrKey       int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ResultName          nvarchar(50)   NOT NULL,
    ProfileKey          int            NULL,
    ProfileName         nvarchar(50)   NULL,
    StartTime           datetime       NULL,
    EndTime             datetime       NULL,
    [TimeStamp]         datetime       NULL,
    Description         nvarchar(2000) NULL
);

CREATE TABLE dbo.ResultDetail (
    ResultDtlKey        int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ResultMstrKey       int            NOT NULL,
    ProfileStep         int            NULL,
    ValveNbr            int            NULL,
    ValveID             nvarchar(50)   NULL,
    ValveTestResult     int            NULL,
    RecordType          nvarchar(50)   NULL,
    Temperature         decimal(18,2)  NULL,
    Humidity            decimal(18,2)  NULL,
    Pressure            decimal(18,2)  NULL,
    ValveResponseTime   decimal(18,2)  NULL,
    Description         nvarchar(500)  NULL,
    [TimeStamp]         datetime       NULL
);

CREATE TABLE dbo.ResultValveID (
    ResultValveKey      int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ResultMstrKey       int            NOT NULL,
    ValveNbr            int            NOT NULL,
    ValveID             nvarchar(50)   NULL,
    ValveDescription    nvarchar(255)  NULL,
    [TimeStamp]         datetime       NULL,
    RecordType          nvarchar(50)   NOT NULL
);

CREATE TABLE dbo.CanProfileDtl (
    CanDtlKey           int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CanProfileKey       int            NOT NULL,
    Step                decimal(16,2)  NOT NULL,
    CommandName         nvarchar(50)   NOT NULL,
    CommandCode         nvarchar(50)   NOT NULL,
    CommandTime         int            NULL,
    CommandDirection    nvarchar(50)   NULL,
    CommandPosition     int            NULL,
    CommandType         nvarchar(50)   NULL,
    TimeOut             int            NULL,
    Frequency           int            NULL,
    LogResult           tinyint        NULL,
    [TimeStamp]         datetime       NULL
);

CREATE TABLE dbo.CanBusCommands (
    Ident               int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CommandName         nvarchar(50)   NOT NULL,
    Description         nvarchar(500)  NOT NULL,
    Command             nvarchar(50)   NOT NULL,
    HasDirection        tinyint        NOT NULL,
    HasPosition         tinyint        NOT NULL,
    HasResult           tinyint        NOT NULL,
    [TimeStamp]         datetime       NULL
);
GO

-- Test and pass counts and the valve ID of one valve of a result, over the ResultDetail rows whose
-- RecordType matches the LIKE pattern @RecType (e.g. 'VCT-Complete%').
CREATE PROCEDURE dbo.ResultSummary
    @MstrKey  int,
    @ValveNbr int,
    @RecType  nvarchar(50),
    @TestCnt  int OUTPUT,
    @PassCnt  int OUTPUT,
    @ValveID  nvarchar(50) OUTPUT
AS
BEGIN
    SET NOCOUNT ON;
    SELECT @TestCnt = COUNT(*),
           @PassCnt = COUNT(CASE WHEN ValveTestResult = 1 THEN 1 END),
           @ValveID = MAX(ValveID)
    FROM dbo.ResultDetail
    WHERE ResultMstrKey = @MstrKey AND ValveNbr = @ValveNbr AND RecordType LIKE @RecType;
END
GO
