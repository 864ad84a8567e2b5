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
