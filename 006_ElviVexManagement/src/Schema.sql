-- ElviVex.Management database: the tables and stored procedures that the classes of this
-- library call (SQL Server syntax). Each procedure takes the arguments its caller passes, in
-- that order, and returns the columns its caller reads.

CREATE TABLE Locations (
    LocationID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Location nvarchar(100) NOT NULL,
    ParentID int NOT NULL DEFAULT 0
)
GO
CREATE TABLE SYS_Servers (
    ServerID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerName nvarchar(50) NULL,
    Active bit NOT NULL DEFAULT 1,
    LocationID int NULL,
    IPAddress varchar(50) NOT NULL DEFAULT '',
    DataIPAddress varchar(50) NOT NULL DEFAULT '',
    DefaultPort int NOT NULL DEFAULT 0,
    MaxConnections smallint NOT NULL DEFAULT 0,
    FileSize smallint NOT NULL DEFAULT 0,
    DataPath nvarchar(255) NOT NULL DEFAULT '',
    AutoRecordStart smallint NOT NULL DEFAULT 0,
    AutoRemoteMode bit NOT NULL DEFAULT 0,
    IsNTSC bit NOT NULL DEFAULT 1,
    ExternalIP varchar(50) NOT NULL DEFAULT '',
    WebPath nvarchar(255) NOT NULL DEFAULT '',
    ModelNumber varchar(20) NULL
)
GO
CREATE TABLE CM_Cameras (
    CameraID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerID int NOT NULL,
    CameraNumber smallint NOT NULL,
    CameraName nvarchar(50) NULL,
    Active bit NOT NULL DEFAULT 1,
    Priority smallint NOT NULL DEFAULT 0,
    LocationID int NULL,
    VideoStandardID smallint NOT NULL DEFAULT 1,
    RecordTypeID smallint NOT NULL DEFAULT 2,
    PTZPort smallint NOT NULL DEFAULT 0,
    RecordEverySeconds int NOT NULL DEFAULT 0,
    MaxAllocatedSpace int NOT NULL DEFAULT 0,
    Hidden bit NOT NULL DEFAULT 0,
    OptionalDataPath nvarchar(255) NOT NULL DEFAULT '',
    Hue smallint NULL,
    Brightness smallint NULL,
    Contrast smallint NULL,
    Saturation smallint NULL,
    Red smallint NULL,
    Blue smallint NULL,
    Green smallint NULL,
    Sharpness smallint NULL
)
GO
CREATE TABLE USBCamera (
    UsbCameraID int NOT NULL PRIMARY KEY,
    Hue smallint NOT NULL,
    Brightness smallint NOT NULL,
    Contrast smallint NOT NULL,
    Saturation smallint NOT NULL,
    Sharpness smallint NOT NULL
)
GO
CREATE TABLE CM_RecordSettings (
    RecordSettingID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CameraID int NOT NULL,
    FrameRate smallint NOT NULL,
    FrameSize int NOT NULL
)
GO
CREATE TABLE CM_MotionSettings (
    CameraID int NOT NULL PRIMARY KEY,
    PercentImageArea smallint NOT NULL,
    Sensitivity smallint NOT NULL,
    SampleInterval smallint NOT NULL,
    SquareSize smallint NOT NULL DEFAULT 10,
    DisplayMotion bit NOT NULL DEFAULT 0,
    MotionTag nvarchar(50) NOT NULL DEFAULT ''
)
GO
CREATE TABLE CM_MotionZones (
    ZoneID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CameraID int NOT NULL,
    X1 int NOT NULL,
    Y1 int NOT NULL,
    Width int NOT NULL,
    Height int NOT NULL,
    PercentValue int NOT NULL,
    Triggered int NOT NULL,
    EventTag nvarchar(50) NOT NULL DEFAULT ''
)
GO
CREATE TABLE PTZ_Types (
    PTZType int NOT NULL PRIMARY KEY,
    BriefDesc nvarchar(50) NOT NULL
)
GO
CREATE TABLE PTZ_Settings (
    CameraID int NOT NULL PRIMARY KEY,
    PTZAddress int NOT NULL,
    COMPort int NOT NULL,
    BaudRate int NOT NULL DEFAULT 9600,
    PTZType int NOT NULL
)
GO
CREATE TABLE PTZ_Presets (
    ID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerID int NOT NULL,
    CameraNumber int NOT NULL,
    PresetNumber int NOT NULL,
    PresetName nvarchar(50) NOT NULL DEFAULT ''
)
GO
CREATE TABLE DigitalIn (
    DIID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerID int NOT NULL,
    DINumber int NOT NULL,
    Name nvarchar(50) NOT NULL DEFAULT '',
    Active bit NOT NULL DEFAULT 1
)
GO
CREATE TABLE DigitalOut (
    DOID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerID int NOT NULL,
    DONumber int NOT NULL,
    Name nvarchar(50) NOT NULL DEFAULT '',
    Active bit NOT NULL DEFAULT 1
)
GO
-- what an input switches: outputs (DigitalInOut) and cameras (DigitalInCamera); outputs a camera switches
CREATE TABLE DigitalInOut (DIID int NOT NULL, DOID int NOT NULL, Duration int NOT NULL DEFAULT 0)
GO
CREATE TABLE DigitalInCamera (DIID int NOT NULL, CameraID int NOT NULL, Duration int NOT NULL DEFAULT 0)
GO
CREATE TABLE CameraDigitalOut (CameraID int NOT NULL, DOID int NOT NULL, OutDuration int NOT NULL DEFAULT 0)
GO
-- TV outputs of a server (Server.LoadTVOUT): the cameras an output cycles, seconds a camera, output channel
CREATE TABLE TVOUT (
    TVOUTID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerID int NOT NULL,
    CamNums varchar(255) NOT NULL DEFAULT '',
    TickTime float NOT NULL DEFAULT 0,
    CamMaxNum int NOT NULL DEFAULT 0
)
GO

-- Locations (Location)
CREATE PROCEDURE sp_Location_Get @LocationID int
AS
SELECT LocationID, Location FROM Locations WHERE LocationID = @LocationID;
GO
CREATE PROCEDURE sp_Location_Insert @Location nvarchar(100), @ParentID int = 0
AS
BEGIN
    INSERT INTO Locations (Location, ParentID) VALUES (@Location, @ParentID);
    SELECT LocationID, Location FROM Locations WHERE LocationID = SCOPE_IDENTITY();
END
GO
CREATE PROCEDURE sp_Location_Update @LocationID int, @Location nvarchar(100)
AS
UPDATE Locations SET Location = @Location WHERE LocationID = @LocationID;
GO

-- Video servers (Server)
CREATE PROCEDURE sp_Server_Get @ServerID int
AS
SELECT * FROM SYS_Servers WHERE ServerID = @ServerID;
GO
-- ServerID 0 adds a server and returns its ServerID; any other ServerID updates that server.
CREATE PROCEDURE sp_Server_Setup @ServerID int, @Active bit, @LocationID int, @IPAddress varchar(50),
    @DefaultPort int, @MaxConnections smallint, @FileSize smallint, @DataPath nvarchar(255),
    @AutoRecordStart smallint, @AutoRemoteMode bit, @DataIPAddress varchar(50), @IsNTSC bit,
    @ExternalIP varchar(50), @WebPath nvarchar(255)
AS
BEGIN
    IF @ServerID = 0
    BEGIN
        INSERT INTO SYS_Servers (Active, LocationID, IPAddress, DefaultPort, MaxConnections, FileSize, DataPath,
            AutoRecordStart, AutoRemoteMode, DataIPAddress, IsNTSC, ExternalIP, WebPath)
        VALUES (@Active, @LocationID, @IPAddress, @DefaultPort, @MaxConnections, @FileSize, @DataPath,
            @AutoRecordStart, @AutoRemoteMode, @DataIPAddress, @IsNTSC, @ExternalIP, @WebPath);
        SELECT ServerID FROM SYS_Servers WHERE ServerID = SCOPE_IDENTITY();
    END
    ELSE
        UPDATE SYS_Servers SET Active = @Active, LocationID = @LocationID, IPAddress = @IPAddress,
            DefaultPort = @DefaultPort, MaxConnections = @MaxConnections, FileSize = @FileSize,
            DataPath = @DataPath, AutoRecordStart = @AutoRecordStart, AutoRemoteMode = @AutoRemoteMode,
            DataIPAddress = @DataIPAddress, IsNTSC = @IsNTSC, ExternalIP = @ExternalIP, WebPath = @WebPath
        WHERE ServerID = @ServerID;
END
GO
CREATE PROCEDURE sp_Server_Model_Get @ServerID int
AS
SELECT ModelNumber FROM SYS_Servers WHERE ServerID = @ServerID;
GO
CREATE PROCEDURE sp_Server_Update_Model @ServerID int, @ModelNumber varchar(20)
AS
UPDATE SYS_Servers SET ModelNumber = @ModelNumber WHERE ServerID = @ServerID;
GO
CREATE PROCEDURE sp_Cameras_Get @ServerID int
AS
SELECT c.*, l.Location FROM CM_Cameras c LEFT JOIN Locations l ON l.LocationID = c.LocationID
WHERE c.ServerID = @ServerID ORDER BY c.CameraNumber;
GO
CREATE PROCEDURE sp_TVOUT_Get @ServerID int
AS
SELECT * FROM TVOUT WHERE ServerID = @ServerID ORDER BY TVOUTID;
GO

-- Digital inputs and outputs (DigitaIn, DigitaOut, Camera.LoadDigitalOut)
CREATE PROCEDURE usp_Server_DI_Get @ServerID int, @Active bit
AS
SELECT * FROM DigitalIn WHERE ServerID = @ServerID AND Active = @Active ORDER BY DINumber;
GO
CREATE PROCEDURE usp_Server_DO_Get @ServerID int, @Active bit
AS
SELECT * FROM DigitalOut WHERE ServerID = @ServerID AND Active = @Active ORDER BY DONumber;
GO
CREATE PROCEDURE usp_DigitalIn_Get @ServerID int, @DINumber int, @DIID int
AS
SELECT * FROM DigitalIn WHERE DIID = @DIID OR (ServerID = @ServerID AND DINumber = @DINumber);
GO
CREATE PROCEDURE usp_DigitalOut_Get @ServerID int, @DONumber int, @DOID int
AS
SELECT * FROM DigitalOut WHERE DOID = @DOID OR (ServerID = @ServerID AND DONumber = @DONumber);
GO
-- DIID 0 adds the input; otherwise the input is updated. The same for outputs.
CREATE PROCEDURE usp_DigitalIn_Update @DIID int, @ServerID int, @DINumber int, @Name nvarchar(50), @Active bit
AS
BEGIN
    IF @DIID = 0
        INSERT INTO DigitalIn (ServerID, DINumber, Name, Active) VALUES (@ServerID, @DINumber, @Name, @Active);
    ELSE
        UPDATE DigitalIn SET ServerID = @ServerID, DINumber = @DINumber, Name = @Name, Active = @Active WHERE DIID = @DIID;
END
GO
CREATE PROCEDURE usp_DigitalOut_Update @DOID int, @ServerID int, @DONumber int, @Name nvarchar(50), @Active bit
AS
BEGIN
    IF @DOID = 0
        INSERT INTO DigitalOut (ServerID, DONumber, Name, Active) VALUES (@ServerID, @DONumber, @Name, @Active);
    ELSE
        UPDATE DigitalOut SET ServerID = @ServerID, DONumber = @DONumber, Name = @Name, Active = @Active WHERE DOID = @DOID;
END
GO
CREATE PROCEDURE usp_DINOUT_Get_ByDIID @DIID int
AS
SELECT o.DOID, o.ServerID, o.DONumber, x.Duration FROM DigitalInOut x JOIN DigitalOut o ON o.DOID = x.DOID WHERE x.DIID = @DIID;
GO
CREATE PROCEDURE usp_CameraIN_Get_ByDIID @DIID int
AS
SELECT c.CameraID, c.ServerID, c.CameraNumber, x.Duration FROM DigitalInCamera x JOIN CM_Cameras c ON c.CameraID = x.CameraID WHERE x.DIID = @DIID;
GO
CREATE PROCEDURE usp_CameraOut_Get_ByCamID @CameraID int
AS
SELECT o.DOID, o.ServerID, o.DONumber, x.OutDuration FROM CameraDigitalOut x JOIN DigitalOut o ON o.DOID = x.DOID WHERE x.CameraID = @CameraID;
GO

-- Cameras (Camera)
CREATE PROCEDURE sp_Camera_Insert @ServerID int, @CameraNumber smallint
AS
BEGIN
    INSERT INTO CM_Cameras (ServerID, CameraNumber) VALUES (@ServerID, @CameraNumber);
    SELECT * FROM CM_Cameras WHERE CameraID = SCOPE_IDENTITY();
END
GO
-- by CameraID, or by server and camera number
CREATE PROCEDURE sp_Camera_get @ServerID int, @CameraNumber smallint, @CameraID int
AS
SELECT * FROM CM_Cameras WHERE CameraID = @CameraID OR (ServerID = @ServerID AND CameraNumber = @CameraNumber);
GO
CREATE PROCEDURE sp_Camera_Update @ServerID int, @CameraNumber smallint, @Active bit, @Priority smallint,
    @LocationID int, @VideoStandardID smallint, @RecordTypeID smallint, @RecordEverySeconds int,
    @MaxAllocatedSpace int, @Hidden bit, @OptionalDataPath nvarchar(255)
AS
UPDATE CM_Cameras SET Active = @Active, Priority = @Priority, LocationID = @LocationID,
    VideoStandardID = @VideoStandardID, RecordTypeID = @RecordTypeID, RecordEverySeconds = @RecordEverySeconds,
    MaxAllocatedSpace = @MaxAllocatedSpace, Hidden = @Hidden, OptionalDataPath = @OptionalDataPath
WHERE ServerID = @ServerID AND CameraNumber = @CameraNumber;
GO
CREATE PROCEDURE sp_CM_VideoSettings_Get @CameraID int
AS
SELECT Hue, Brightness, Contrast, Saturation, Red, Blue, Green, Sharpness FROM CM_Cameras WHERE CameraID = @CameraID;
GO

-- Record settings (RecordSetting)
CREATE PROCEDURE sp_Camera_RecordSetting_Get @CameraID int
AS
SELECT * FROM CM_RecordSettings WHERE CameraID = @CameraID;
GO
CREATE PROCEDURE sp_Camera_RecordSetting_Insert @CameraID int, @FrameRate smallint, @FrameSize int
AS
BEGIN
    INSERT INTO CM_RecordSettings (CameraID, FrameRate, FrameSize) VALUES (@CameraID, @FrameRate, @FrameSize);
    SELECT RecordSettingID FROM CM_RecordSettings WHERE RecordSettingID = SCOPE_IDENTITY();
END
GO
CREATE PROCEDURE sp_Camera_RecordSetting_Update @CameraID int, @FrameRate smallint, @FrameSize int
AS
UPDATE CM_RecordSettings SET FrameRate = @FrameRate, FrameSize = @FrameSize WHERE CameraID = @CameraID;
GO

-- Motion settings and zones (MotionSetting, MotionZone, Camera.ReloadMotionZones)
CREATE PROCEDURE sp_Camera_MotionSetting_Get @CameraID int
AS
SELECT * FROM CM_MotionSettings WHERE CameraID = @CameraID;
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Get_New @CameraID int
AS
SELECT * FROM CM_MotionSettings WHERE CameraID = @CameraID;
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Insert @CameraID int, @PercentImageArea smallint, @Sensitivity smallint, @SampleInterval smallint
AS
INSERT INTO CM_MotionSettings (CameraID, PercentImageArea, Sensitivity, SampleInterval)
VALUES (@CameraID, @PercentImageArea, @Sensitivity, @SampleInterval);
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Insert_New @CameraID int, @PercentImageArea smallint, @Sensitivity smallint,
    @SampleInterval smallint, @SquareSize smallint, @DisplayMotion bit
AS
INSERT INTO CM_MotionSettings (CameraID, PercentImageArea, Sensitivity, SampleInterval, SquareSize, DisplayMotion)
VALUES (@CameraID, @PercentImageArea, @Sensitivity, @SampleInterval, @SquareSize, @DisplayMotion);
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Update @CameraID int, @PercentImageArea smallint, @Sensitivity smallint, @SampleInterval smallint
AS
UPDATE CM_MotionSettings SET PercentImageArea = @PercentImageArea, Sensitivity = @Sensitivity, SampleInterval = @SampleInterval
WHERE CameraID = @CameraID;
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Update_New @CameraID int, @PercentImageArea smallint, @Sensitivity smallint,
    @SampleInterval smallint, @SquareSize smallint, @DisplayMotion bit
AS
UPDATE CM_MotionSettings SET PercentImageArea = @PercentImageArea, Sensitivity = @Sensitivity, SampleInterval = @SampleInterval,
    SquareSize = @SquareSize, DisplayMotion = @DisplayMotion
WHERE CameraID = @CameraID;
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Pixel_Get @CameraID int
AS
SELECT * FROM CM_MotionZones WHERE CameraID = @CameraID ORDER BY ZoneID;
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Pixel_Insert @CameraID int, @X1 int, @Y1 int, @Width int, @Height int,
    @PercentValue int, @Triggered int, @EventTag nvarchar(50)
AS
INSERT INTO CM_MotionZones (CameraID, X1, Y1, Width, Height, PercentValue, Triggered, EventTag)
VALUES (@CameraID, @X1, @Y1, @Width, @Height, @PercentValue, @Triggered, @EventTag);
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Pixel_Update @ZoneID int, @X1 int, @Y1 int, @Width int, @Height int,
    @PercentValue int, @Triggered int, @EventTag nvarchar(50)
AS
UPDATE CM_MotionZones SET X1 = @X1, Y1 = @Y1, Width = @Width, Height = @Height, PercentValue = @PercentValue,
    Triggered = @Triggered, EventTag = @EventTag
WHERE ZoneID = @ZoneID;
GO
CREATE PROCEDURE sp_Camera_MotionSetting_Pixel_Delete @ZoneID int
AS
DELETE FROM CM_MotionZones WHERE ZoneID = @ZoneID;
GO

-- PTZ settings and presets (PTZSetting, PTZPreset)
CREATE PROCEDURE usp_PTZ_Settings_Get @CameraID int
AS
SELECT s.CameraID, s.PTZAddress, s.COMPort, s.BaudRate, s.PTZType, t.BriefDesc
FROM PTZ_Settings s JOIN PTZ_Types t ON t.PTZType = s.PTZType WHERE s.CameraID = @CameraID;
GO
CREATE PROCEDURE sp_PTZPreset_delete @ID int
AS
DELETE FROM PTZ_Presets WHERE ID = @ID;
GO

-- ==== Part 2: IP servers and cameras, users and permissions, layouts, demo users, facility maps, motion logs ====

CREATE TABLE IP_Servers (
    ServerID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ServerName nvarchar(50) NOT NULL DEFAULT '',
    IPAddress varchar(50) NOT NULL DEFAULT '',
    DefaultPort int NOT NULL DEFAULT 0,
    CommandPort int NOT NULL DEFAULT 0,
    MaxConnections int NOT NULL DEFAULT 0,
    LocalDataPath nvarchar(255) NOT NULL DEFAULT '',
    RemoteDataPath nvarchar(255) NOT NULL DEFAULT '',
    FileSize int NOT NULL DEFAULT 0,
    ReservedDiskSpace int NOT NULL DEFAULT 0,
    Password nvarchar(50) NOT NULL DEFAULT '',
    Active bit NOT NULL DEFAULT 1,
    ExternalIP varchar(50) NOT NULL DEFAULT '',
    WebPath nvarchar(255) NOT NULL DEFAULT ''
)
GO
CREATE TABLE IP_Cameras (
    CameraID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CameraNumber int NOT NULL DEFAULT 0,
    UserName nvarchar(50) NOT NULL DEFAULT '',
    Password nvarchar(50) NOT NULL DEFAULT '',
    IPAddress varchar(100) NOT NULL DEFAULT '',
    FrameRate int NOT NULL DEFAULT 0,
    RecordFrameRate int NOT NULL DEFAULT 0,
    CameraName nvarchar(50) NOT NULL DEFAULT '',
    ShowDateClock bit NOT NULL DEFAULT 0,
    ShowText bit NOT NULL DEFAULT 0,
    RecordEverySeconds int NOT NULL DEFAULT 0,
    MaxAllocatedSpace int NOT NULL DEFAULT 0,
    Active bit NOT NULL DEFAULT 1,
    RecordType int NOT NULL DEFAULT 0,
    TypeID int NOT NULL DEFAULT 0,
    DataPath nvarchar(255) NOT NULL DEFAULT '',
    URLPattern nvarchar(255) NOT NULL DEFAULT '',
    SampleInterval int NOT NULL DEFAULT 0,
    PercentImageArea int NOT NULL DEFAULT 0,
    Sensitivity int NOT NULL DEFAULT 0,
    SquareSize int NOT NULL DEFAULT 0,
    PostMotionCount int NOT NULL DEFAULT 0,
    PreMotionSeconds int NOT NULL DEFAULT 0,
    HTTPPort int NOT NULL DEFAULT 80,
    FTPPort int NOT NULL DEFAULT 21,
    Resolution int NOT NULL DEFAULT 0,
    Quality int NOT NULL DEFAULT 0,
    LocalDataPath nvarchar(255) NOT NULL DEFAULT '',
    RemoteDataPath nvarchar(255) NOT NULL DEFAULT '',
    FileSize int NOT NULL DEFAULT 0,
    FileFormat int NOT NULL DEFAULT 0,
    RecordingQuality int NOT NULL DEFAULT 0
)
GO
-- which IP server records which IP camera
CREATE TABLE IP_ServerCameras (ServerID int NOT NULL, CameraID int NOT NULL)
GO
CREATE TABLE IP_CameraTypes (
    TypeID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TypeKey varchar(50) NOT NULL,
    Description nvarchar(100) NOT NULL DEFAULT '',
    URL nvarchar(255) NOT NULL DEFAULT '',
    AdminURL nvarchar(255) NOT NULL DEFAULT '',
    isPTZ bit NOT NULL DEFAULT 0,
    isPTZSimple bit NOT NULL DEFAULT 0,
    isPTZHome bit NOT NULL DEFAULT 0,
    isZoom bit NOT NULL DEFAULT 0,
    isFocus bit NOT NULL DEFAULT 0,
    isShutter bit NOT NULL DEFAULT 0,
    isFrameRate bit NOT NULL DEFAULT 0,
    isShowText bit NOT NULL DEFAULT 0,
    isShowClock bit NOT NULL DEFAULT 0,
    isActiveXControl bit NOT NULL DEFAULT 0,
    minCameraNumber int NOT NULL DEFAULT 0,
    maxCameraNumber int NOT NULL DEFAULT 0,
    minPresetNumber int NOT NULL DEFAULT 0,
    maxPresetNumber int NOT NULL DEFAULT 0,
    IsResolution bit NOT NULL DEFAULT 0,
    IsQuality bit NOT NULL DEFAULT 0
)
GO
-- motion periods found in recordings (read by the motion e-mails)
CREATE TABLE CM_MotionLog (
    LogID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CameraID int NOT NULL,
    FileName nvarchar(255) NOT NULL,
    StartTime datetime NOT NULL,
    Duration int NOT NULL,
    Frame int NOT NULL
)
GO
CREATE TABLE IP_MotionLog (
    LogID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    CameraID int NOT NULL,
    FileName nvarchar(255) NOT NULL,
    StartTime datetime NOT NULL,
    Duration int NOT NULL,
    Frame int NOT NULL
)
GO
-- log-in accounts (VIUser) with their rights per camera and per IP camera
CREATE TABLE users (
    UserID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserName nvarchar(50) NOT NULL,
    FullName nvarchar(100) NOT NULL DEFAULT '',
    Password nvarchar(50) NOT NULL DEFAULT '',
    Email nvarchar(100) NOT NULL DEFAULT '',
    IsAdmin bit NOT NULL DEFAULT 0,
    UserType int NULL
)
GO
CREATE TABLE UserPermissions (
    PermissionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserID int NOT NULL,
    ServerID int NOT NULL,
    CameraNumber int NOT NULL,
    AllowViewing bit NOT NULL DEFAULT 0,
    AllowPTZ bit NOT NULL DEFAULT 0,
    AllowPlayBack bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE IP_UserPermissions (
    PermissionID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserID int NOT NULL,
    CameraID int NOT NULL,
    AllowViewing bit NOT NULL DEFAULT 0,
    AllowPTZ bit NOT NULL DEFAULT 0,
    AllowPlayBack bit NOT NULL DEFAULT 0
)
GO
-- Windows accounts (User) with their rights per server
CREATE TABLE SYS_Users (
    UserID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    DomainName nvarchar(50) NOT NULL DEFAULT '',
    UserName nvarchar(50) NOT NULL
)
GO
CREATE TABLE SYS_UserPermissions (
    UserID int NOT NULL,
    ServerID int NOT NULL,
    AllowPlayback bit NOT NULL DEFAULT 0,
    AllowRecording bit NOT NULL DEFAULT 0,
    AllowViewing bit NOT NULL DEFAULT 0,
    IsAdmin bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE SYS_Layouts (
    LayoutID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserID int NOT NULL,
    ServerID int NOT NULL DEFAULT 0,
    LayoutName nvarchar(100) NOT NULL,
    IsDefault bit NOT NULL DEFAULT 0
)
GO
CREATE TABLE SYS_LayoutCameras (LayoutID int NOT NULL, CameraID int NOT NULL)
GO
CREATE TABLE DemoUsers (
    UserID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    UserName nvarchar(50) NOT NULL,
    FullName nvarchar(100) NOT NULL DEFAULT '',
    Password nvarchar(50) NOT NULL DEFAULT '',
    Email nvarchar(100) NOT NULL DEFAULT '',
    IsAdmin bit NOT NULL DEFAULT 0,
    CompanyName nvarchar(100) NOT NULL DEFAULT '',
    PhoneNumber varchar(50) NOT NULL DEFAULT '',
    AccessCount int NOT NULL DEFAULT 0
)
GO
-- FacilityName starts with the map's show type (one digit); ServerID is the server the map is the default of
CREATE TABLE FM_FacilityMap (
    FaciMapID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FacilityName nvarchar(100) NOT NULL DEFAULT '',
    Width int NOT NULL DEFAULT 0,
    Height int NOT NULL DEFAULT 0,
    ShowDefault bit NOT NULL DEFAULT 0,
    ServerID int NOT NULL DEFAULT 0,
    Reserved nvarchar(255) NOT NULL DEFAULT '',
    ImageBody image NULL,
    ImageOut image NULL
)
GO
-- LinkID is a CameraID (LinkType 0, 4; 1 an IP camera), a FaciMapID (2) or nothing (7, a layout kept in Reserved)
CREATE TABLE FM_FacilityMapItems (
    ItemID int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    FaciMapID int NOT NULL,
    LinkID int NOT NULL,
    LinkType int NOT NULL,
    X int NOT NULL,
    Y int NOT NULL,
    Reserved nvarchar(255) NOT NULL DEFAULT ''
)
GO

-- IP servers and cameras (IPServer, IPCamera, IPCType, VI.GetIPSettings)
CREATE PROCEDURE usp_IPServer_Insert @ServerName nvarchar(50), @IPAddress varchar(50), @LocalDataPath nvarchar(255), @RemoteDataPath nvarchar(255)
AS
BEGIN
    INSERT INTO IP_Servers (ServerName, IPAddress, LocalDataPath, RemoteDataPath) VALUES (@ServerName, @IPAddress, @LocalDataPath, @RemoteDataPath);
    SELECT * FROM IP_Servers WHERE ServerID = SCOPE_IDENTITY();
END
GO
CREATE PROCEDURE usp_IPServer_Update @ServerID int, @ServerName nvarchar(50), @IPAddress varchar(50), @DefaultPort int,
    @CommandPort int, @MaxConnections int, @LocalDataPath nvarchar(255), @RemoteDataPath nvarchar(255), @FileSize int,
    @ReservedDiskSpace int, @Password nvarchar(50), @ExternalIP varchar(50), @WebPath nvarchar(255), @Active bit
AS
UPDATE IP_Servers SET ServerName = @ServerName, IPAddress = @IPAddress, DefaultPort = @DefaultPort, CommandPort = @CommandPort,
    MaxConnections = @MaxConnections, LocalDataPath = @LocalDataPath, RemoteDataPath = @RemoteDataPath, FileSize = @FileSize,
    ReservedDiskSpace = @ReservedDiskSpace, Password = @Password, ExternalIP = @ExternalIP, WebPath = @WebPath, Active = @Active
WHERE ServerID = @ServerID;
GO
CREATE PROCEDURE usp_IPServerCamera_Get1 @ServerID int
AS
SELECT c.* FROM IP_Cameras c JOIN IP_ServerCameras s ON s.CameraID = c.CameraID
WHERE s.ServerID = @ServerID ORDER BY c.CameraNumber, c.CameraID;
GO
CREATE PROCEDURE usp_IPServerCamera_UpdateNew @ServerID int, @CameraID int
AS
BEGIN
    DELETE FROM IP_ServerCameras WHERE CameraID = @CameraID;
    INSERT INTO IP_ServerCameras (ServerID, CameraID) VALUES (@ServerID, @CameraID);
END
GO
-- CameraID 0 adds the camera; either way its CameraID comes back.
CREATE PROCEDURE usp_IPCamera_AutoUpdate @CameraID int, @CameraNumber int, @UserName nvarchar(50), @Password nvarchar(50),
    @IPAddress varchar(100), @FrameRate int, @RecordFrameRate int, @CameraName nvarchar(50), @ShowDateClock bit, @ShowText bit,
    @RecordEverySeconds int, @MaxAllocatedSpace int, @Active bit, @RecordType int, @DataPath nvarchar(255),
    @URLPattern nvarchar(255), @TypeID int, @SampleInterval int, @PercentImageArea int, @Sensitivity int, @SquareSize int,
    @PostMotionCount int, @PreMotionSeconds int, @HTTPPort int, @FTPPort int, @Resolution int, @Quality int,
    @LocalDataPath nvarchar(255), @RemoteDataPath nvarchar(255), @FileSize int, @FileFormat int, @RecordingQuality int
AS
BEGIN
    IF @CameraID = 0
    BEGIN
        INSERT INTO IP_Cameras (CameraNumber) VALUES (@CameraNumber);
        SET @CameraID = SCOPE_IDENTITY();
    END
    UPDATE IP_Cameras SET CameraNumber = @CameraNumber, UserName = @UserName, Password = @Password, IPAddress = @IPAddress,
        FrameRate = @FrameRate, RecordFrameRate = @RecordFrameRate, CameraName = @CameraName, ShowDateClock = @ShowDateClock,
        ShowText = @ShowText, RecordEverySeconds = @RecordEverySeconds, MaxAllocatedSpace = @MaxAllocatedSpace, Active = @Active,
        RecordType = @RecordType, DataPath = @DataPath, URLPattern = @URLPattern, TypeID = @TypeID, SampleInterval = @SampleInterval,
        PercentImageArea = @PercentImageArea, Sensitivity = @Sensitivity, SquareSize = @SquareSize,
        PostMotionCount = @PostMotionCount, PreMotionSeconds = @PreMotionSeconds, HTTPPort = @HTTPPort, FTPPort = @FTPPort,
        Resolution = @Resolution, Quality = @Quality, LocalDataPath = @LocalDataPath, RemoteDataPath = @RemoteDataPath,
        FileSize = @FileSize, FileFormat = @FileFormat, RecordingQuality = @RecordingQuality
    WHERE CameraID = @CameraID;
    SELECT @CameraID AS CameraID;
END
GO
CREATE PROCEDURE usp_IPCamera_Delete @CameraID int
AS
BEGIN
    DELETE FROM IP_ServerCameras WHERE CameraID = @CameraID;
    DELETE FROM IP_Cameras WHERE CameraID = @CameraID;
END
GO
CREATE PROCEDURE usp_IPCType_Get @TypeID int
AS
SELECT * FROM IP_CameraTypes WHERE TypeID = @TypeID;
GO
-- the camera's snapshot address: its host and HTTP port with its type's URL
CREATE PROCEDURE usp_IP_ImageURL @CameraID int
AS
SELECT CONCAT('http://', c.IPAddress, ':', c.HTTPPort, t.URL) AS ImageURL, c.UserName, c.Password
FROM IP_Cameras c LEFT JOIN IP_CameraTypes t ON t.TypeID = c.TypeID WHERE c.CameraID = @CameraID;
GO

-- Log-in accounts and their rights per camera (VIUser)
-- UserID 0 adds the account; either way its UserID comes back.
CREATE PROCEDURE usp_User_InsertUpdate @UserID int, @UserName nvarchar(50), @FullName nvarchar(100), @Email nvarchar(100),
    @Password nvarchar(50), @IsAdmin bit
AS
BEGIN
    IF @UserID = 0
    BEGIN
        INSERT INTO users (UserName, FullName, Email, Password, IsAdmin) VALUES (@UserName, @FullName, @Email, @Password, @IsAdmin);
        SET @UserID = SCOPE_IDENTITY();
    END
    ELSE
        UPDATE users SET UserName = @UserName, FullName = @FullName, Email = @Email, Password = @Password, IsAdmin = @IsAdmin
        WHERE UserID = @UserID;
    SELECT @UserID AS UserID;
END
GO
CREATE PROCEDURE usp_User_GetPermissions @UserID int
AS
SELECT * FROM UserPermissions WHERE UserID = @UserID;
GO
CREATE PROCEDURE usp_User_GetIPPermissions @UserID int
AS
SELECT p.*, s.ServerID, c.CameraName FROM IP_UserPermissions p JOIN IP_Cameras c ON c.CameraID = p.CameraID
JOIN IP_ServerCameras s ON s.CameraID = p.CameraID WHERE p.UserID = @UserID;
GO
CREATE PROCEDURE usp_User_Delete @UserID int
AS
BEGIN
    DELETE FROM UserPermissions WHERE UserID = @UserID;
    DELETE FROM IP_UserPermissions WHERE UserID = @UserID;
    DELETE FROM users WHERE UserID = @UserID;
END
GO

-- Windows accounts, their rights per server and their layouts (User, Permission, Layout)
-- LayoutID is the user's default layout, if any.
CREATE PROCEDURE sp_User_Get @DomainName nvarchar(50), @UserName nvarchar(50), @ServerID int
AS
SELECT u.UserID, (SELECT MAX(LayoutID) FROM SYS_Layouts WHERE UserID = u.UserID AND IsDefault = 1) AS LayoutID,
    p.AllowPlayback, p.AllowRecording, p.AllowViewing, p.IsAdmin
FROM SYS_Users u LEFT JOIN SYS_UserPermissions p ON p.UserID = u.UserID AND p.ServerID = @ServerID
WHERE u.DomainName = @DomainName AND u.UserName = @UserName;
GO
CREATE PROCEDURE sp_User_Insert @DomainName nvarchar(50), @UserName nvarchar(50), @ServerID int, @AllowPlayback bit,
    @AllowRecording bit, @AllowViewing bit, @IsAdmin bit
AS
BEGIN
    INSERT INTO SYS_Users (DomainName, UserName) VALUES (@DomainName, @UserName);
    DECLARE @UserID int;
    SET @UserID = SCOPE_IDENTITY();
    INSERT INTO SYS_UserPermissions (UserID, ServerID, AllowPlayback, AllowRecording, AllowViewing, IsAdmin)
    VALUES (@UserID, @ServerID, @AllowPlayback, @AllowRecording, @AllowViewing, @IsAdmin);
    SELECT @UserID AS UserID;
END
GO
CREATE PROCEDURE sp_User_Update @UserID int, @ServerID int, @AllowPlayback bit, @AllowRecording bit, @AllowViewing bit, @IsAdmin bit
AS
BEGIN
    DELETE FROM SYS_UserPermissions WHERE UserID = @UserID AND ServerID = @ServerID;
    INSERT INTO SYS_UserPermissions (UserID, ServerID, AllowPlayback, AllowRecording, AllowViewing, IsAdmin)
    VALUES (@UserID, @ServerID, @AllowPlayback, @AllowRecording, @AllowViewing, @IsAdmin);
END
GO
CREATE PROCEDURE sp_User_Delete @UserID int
AS
BEGIN
    DELETE FROM SYS_UserPermissions WHERE UserID = @UserID;
    DELETE FROM SYS_Users WHERE UserID = @UserID;
END
GO
CREATE PROCEDURE sp_User_Permission_Get @UserID int, @ServerID int
AS
SELECT * FROM SYS_UserPermissions WHERE UserID = @UserID AND ServerID = @ServerID;
GO
-- ServerID 0: the user's layouts of every server
CREATE PROCEDURE sp_SYS_Layouts_Get @UserID int, @ServerID int
AS
SELECT LayoutID, LayoutName FROM SYS_Layouts WHERE UserID = @UserID AND (@ServerID = 0 OR ServerID = @ServerID) ORDER BY LayoutID;
GO
CREATE PROCEDURE sp_SYS_Layout_Get @LayoutID int
AS
SELECT * FROM SYS_Layouts WHERE LayoutID = @LayoutID;
GO
CREATE PROCEDURE sp_Sys_Layout_Insert @UserID int, @ServerID int, @LayoutName nvarchar(100), @IsDefault bit
AS
BEGIN
    INSERT INTO SYS_Layouts (UserID, ServerID, LayoutName, IsDefault) VALUES (@UserID, @ServerID, @LayoutName, @IsDefault);
    SELECT LayoutID FROM SYS_Layouts WHERE LayoutID = SCOPE_IDENTITY();
END
GO
CREATE PROCEDURE sp_SYS_Layout_Cameras_Get @LayoutID int
AS
SELECT CameraID FROM SYS_LayoutCameras WHERE LayoutID = @LayoutID;
GO
CREATE PROCEDURE sp_SYS_Layout_Cameras_Insert @LayoutID int, @CameraID int
AS
INSERT INTO SYS_LayoutCameras (LayoutID, CameraID) VALUES (@LayoutID, @CameraID);
GO

-- Demo accounts (DemoUser): each verified log-in counts one access.
CREATE PROCEDURE usp_DemoUser_Verify @UserName nvarchar(50), @Password nvarchar(50)
AS
BEGIN
    UPDATE DemoUsers SET AccessCount = AccessCount + 1 WHERE UserName = @UserName AND Password = @Password;
    SELECT * FROM DemoUsers WHERE UserName = @UserName AND Password = @Password;
END
GO
CREATE PROCEDURE usp_DemoUser_InsertUpdate @UserID int, @UserName nvarchar(50), @FullName nvarchar(100), @Email nvarchar(100),
    @Password nvarchar(50), @PhoneNumber varchar(50), @CompanyName nvarchar(100), @IsAdmin bit
AS
BEGIN
    IF @UserID = 0
    BEGIN
        INSERT INTO DemoUsers (UserName) VALUES (@UserName);
        SET @UserID = SCOPE_IDENTITY();
    END
    UPDATE DemoUsers SET UserName = @UserName, FullName = @FullName, Email = @Email, Password = @Password,
        PhoneNumber = @PhoneNumber, CompanyName = @CompanyName, IsAdmin = @IsAdmin
    WHERE UserID = @UserID;
    SELECT @UserID AS UserID;
END
GO

-- Facility maps and their items (MLFacilityMap, MLFacilityMapItem)
-- FaciMapID 0 adds the map; either way its FaciMapID comes back.
CREATE PROCEDURE usp_FM_FacilityMap_Update @FaciMapID int, @FacilityName nvarchar(100), @Width int, @Height int
AS
BEGIN
    IF @FaciMapID = 0
    BEGIN
        INSERT INTO FM_FacilityMap (FacilityName, Width, Height) VALUES (@FacilityName, @Width, @Height);
        SET @FaciMapID = SCOPE_IDENTITY();
    END
    ELSE
        UPDATE FM_FacilityMap SET FacilityName = @FacilityName, Width = @Width, Height = @Height WHERE FaciMapID = @FaciMapID;
    SELECT @FaciMapID AS FaciMapID;
END
GO
-- @flag 0 stores the map's picture, any other value its output picture.
CREATE PROCEDURE usp_FM_FacilityMap_ImageInsert @FaciMapID int, @Image image, @flag bit
AS
BEGIN
    IF @flag = 0
        UPDATE FM_FacilityMap SET ImageBody = @Image WHERE FaciMapID = @FaciMapID;
    ELSE
        UPDATE FM_FacilityMap SET ImageOut = @Image WHERE FaciMapID = @FaciMapID;
END
GO
CREATE PROCEDURE usp_FM_FacilityMap_SetDefault @FaciMapID int
AS
UPDATE FM_FacilityMap SET ShowDefault = CASE WHEN FaciMapID = @FaciMapID THEN 1 ELSE 0 END;
GO
CREATE PROCEDURE usp_FM_FacilityMap_SetServerDefault @FaciMapID int, @ServerID int
AS
UPDATE FM_FacilityMap SET ServerID = CASE WHEN FaciMapID = @FaciMapID THEN @ServerID ELSE 0 END
WHERE FaciMapID = @FaciMapID OR ServerID = @ServerID;
GO
-- @DeleteItems 1 removes the map's items too.
CREATE PROCEDURE usp_FM_FacilityMap_Delete @FaciMapID int, @DeleteItems bit
AS
BEGIN
    IF @DeleteItems = 1
        DELETE FROM FM_FacilityMapItems WHERE FaciMapID = @FaciMapID;
    DELETE FROM FM_FacilityMap WHERE FaciMapID = @FaciMapID;
END
GO
-- ItemID 0 adds the item; either way its ItemID comes back.
CREATE PROCEDURE usp_FM_FacilityMapItems_Update @ItemID int, @FaciMapID int, @LinkID int, @LinkType int, @X int, @Y int
AS
BEGIN
    IF @ItemID = 0
    BEGIN
        INSERT INTO FM_FacilityMapItems (FaciMapID, LinkID, LinkType, X, Y) VALUES (@FaciMapID, @LinkID, @LinkType, @X, @Y);
        SET @ItemID = SCOPE_IDENTITY();
    END
    ELSE
        UPDATE FM_FacilityMapItems SET FaciMapID = @FaciMapID, LinkID = @LinkID, LinkType = @LinkType, X = @X, Y = @Y
        WHERE ItemID = @ItemID;
    SELECT @ItemID AS ItemID;
END
GO
CREATE PROCEDURE usp_FM_FacilityMapItems_Delete @ItemID int
AS
DELETE FROM FM_FacilityMapItems WHERE ItemID = @ItemID;
GO
-- LinkName: the camera's name, the linked map's name without its show type, or a layout's data
CREATE PROCEDURE usp_FM_FacilityMapItems_All @FaciMapID int
AS
SELECT i.ItemID, i.LinkID, i.LinkType, i.X, i.Y,
    COALESCE(c.ServerID, s.ServerID, 0) AS ServerID, COALESCE(c.CameraNumber, ic.CameraNumber, 0) AS CameraNumber,
    CASE i.LinkType WHEN 2 THEN SUBSTRING(m.FacilityName, 2, 100) WHEN 7 THEN i.Reserved
        ELSE COALESCE(c.CameraName, ic.CameraName, '') END AS LinkName
FROM FM_FacilityMapItems i
LEFT JOIN CM_Cameras c ON i.LinkType IN (0, 4) AND c.CameraID = i.LinkID
LEFT JOIN IP_Cameras ic ON i.LinkType = 1 AND ic.CameraID = i.LinkID
LEFT JOIN IP_ServerCameras s ON i.LinkType = 1 AND s.CameraID = i.LinkID
LEFT JOIN FM_FacilityMap m ON i.LinkType = 2 AND m.FaciMapID = i.LinkID
WHERE i.FaciMapID = @FaciMapID ORDER BY i.ItemID;
GO
-- The same for a map of an IP server, whose camera items are all IP cameras.
CREATE PROCEDURE usp_FM_IPFacilityMapItems_All @FaciMapID int
AS
SELECT i.ItemID, i.LinkID, i.LinkType, i.X, i.Y,
    COALESCE(s.ServerID, 0) AS ServerID, COALESCE(ic.CameraNumber, 0) AS CameraNumber,
    CASE i.LinkType WHEN 2 THEN SUBSTRING(m.FacilityName, 2, 100) WHEN 7 THEN i.Reserved
        ELSE COALESCE(ic.CameraName, '') END AS LinkName
FROM FM_FacilityMapItems i
LEFT JOIN IP_Cameras ic ON i.LinkType IN (0, 1, 4) AND ic.CameraID = i.LinkID
LEFT JOIN IP_ServerCameras s ON i.LinkType IN (0, 1, 4) AND s.CameraID = i.LinkID
LEFT JOIN FM_FacilityMap m ON i.LinkType = 2 AND m.FaciMapID = i.LinkID
WHERE i.FaciMapID = @FaciMapID ORDER BY i.ItemID;
GO

-- Motion since a time for a list of cameras (Email.SendMotionEmail, SendIPMotionEmail). CamList holds
-- comma-separated camera numbers (IP cameras: CameraIDs); a ServerID above IPServerOffset is an IP server's.
CREATE PROCEDURE GetNewMotion @ServerID int, @CamList varchar(1000), @StartTime datetime, @IPServerOffset int
AS
BEGIN
    IF @ServerID > @IPServerOffset
        SELECT m.StartTime, m.Duration, m.Frame, c.CameraName, s.WebPath AS str1, m.FileName, '' AS str2, s.ServerName
        FROM IP_MotionLog m JOIN IP_Cameras c ON c.CameraID = m.CameraID
        JOIN IP_ServerCameras x ON x.CameraID = m.CameraID JOIN IP_Servers s ON s.ServerID = x.ServerID
        WHERE x.ServerID = @ServerID - @IPServerOffset AND m.StartTime >= @StartTime
            AND CONCAT(',', @CamList, ',') LIKE CONCAT('%,', c.CameraID, ',%')
        ORDER BY m.StartTime;
    ELSE
        SELECT m.StartTime, m.Duration, m.Frame, COALESCE(c.CameraName, '') AS CameraName, s.WebPath AS str1, m.FileName,
            '' AS str2, COALESCE(s.ServerName, '') AS ServerName
        FROM CM_MotionLog m JOIN CM_Cameras c ON c.CameraID = m.CameraID JOIN SYS_Servers s ON s.ServerID = c.ServerID
        WHERE c.ServerID = @ServerID AND m.StartTime >= @StartTime
            AND CONCAT(',', @CamList, ',') LIKE CONCAT('%,', c.CameraNumber, ',%')
        ORDER BY m.StartTime;
END
GO
CREATE PROCEDURE GetNewIPMotion @ServerID int, @CamList varchar(1000), @StartTime datetime
AS
SELECT m.StartTime, m.Duration, m.Frame, c.CameraName, s.ServerName
FROM IP_MotionLog m JOIN IP_Cameras c ON c.CameraID = m.CameraID
JOIN IP_ServerCameras x ON x.CameraID = m.CameraID JOIN IP_Servers s ON s.ServerID = x.ServerID
WHERE x.ServerID = @ServerID AND m.StartTime >= @StartTime
    AND CONCAT(',', @CamList, ',') LIKE CONCAT('%,', c.CameraID, ',%')
ORDER BY m.StartTime;
GO

-- The joystick program's camera list (004 CameraContainer.LoadAllServers, LoadServerID)
CREATE VIEW CAMERAS AS SELECT CameraID, ServerID FROM CM_Cameras
GO
