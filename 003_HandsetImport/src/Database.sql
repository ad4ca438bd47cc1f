-- The tables HandsetImport writes, in schema dbo of the database chosen in its window.
-- Run it once in that database, e.g.: sqlcmd -S .\SQLEXPRESS -d DCC -i Database.sql
-- Deleting a Device row deletes its configurations, their settings, phone book slots and state
-- (ON DELETE CASCADE); PhoneList rows are shared between devices and stay.

CREATE TABLE [dbo].[TimeZone] (
    [TZ_ID] int IDENTITY(1,1) PRIMARY KEY,
    [Bias] int, [StandardBias] int, [DaylightBias] int,
    [DaylightMonth] int, [DaylightWeek] int, [DaylightDayOfWeek] int, [DaylightHour] int, [DaylightMinute] int,
    [StandardMonth] int, [StandardWeek] int, [StandardDayOfWeek] int, [StandardHour] int, [StandardMinute] int,
    [TZName] nvarchar(100) NOT NULL UNIQUE
);

CREATE TABLE [dbo].[Device] (
    [Device_ID] int IDENTITY(1,1) PRIMARY KEY,
    [Kunden_ID] int NULL,
    [removed] bit,
    [BT] int,
    [BS] nvarchar(50),
    [NE1] nvarchar(50),
    [PLZ] nvarchar(20) NULL,
    [TimeZoneIndex] int NULL REFERENCES [dbo].[TimeZone] ([TZ_ID]),
    [ResetTimeByConfig] bit,
    [CheckBGConform] bit
);

CREATE TABLE [dbo].[Configuration] (
    [Configuration_ID] int IDENTITY(1,1) PRIMARY KEY,
    [Device_ID] int NOT NULL REFERENCES [dbo].[Device] ([Device_ID]) ON DELETE CASCADE,
    [SentToDevice] bit
);

CREATE TABLE [dbo].[Common] (
    [Configuration_ID] int PRIMARY KEY REFERENCES [dbo].[Configuration] ([Configuration_ID]) ON DELETE CASCADE,
    [DateUpdate] datetime,
    [BC] bit,
    [BP_New] nvarchar(50), [BP] nvarchar(50),
    [BV] nvarchar(50),
    [BQ] int,
    [GS1] nvarchar(50),
    [GV] int,
    [NH1] nvarchar(50) NULL, [NH2] nvarchar(50), [NH4] nvarchar(50) NULL, [NH5] nvarchar(50) NULL,
    [NH7] nvarchar(50) NULL, [NH8] nvarchar(50) NULL, [NH9] nvarchar(50) NULL,
    [NL1] nvarchar(50),
    [SS4] nvarchar(100),
    [PT] int,
    [BS_FromDevice] nvarchar(50),
    [Phone_FromDevice] nvarchar(50),
    [TypeStatusSMS] nvarchar(10),
    [SMSForwarding] int,
    [SMSSwitchOn] int, [SMSSwitchOff] int,
    [SosSelection] int,
    [SOSPhone] nvarchar(50),
    [AlternativeCall] int,
    [Vibrator] int,
    [AutoDaylightSaving] bit,
    [Language] int,
    [Muting] int,
    [PhoneCallback] nvarchar(50) NULL,
    [DelayEmergencyCall] int, [DelaySos] int,
    [TimeSynchronize] int,
    [RingCountTillAccept] int
);

CREATE TABLE [dbo].[GS] (
    [GS_ID] int PRIMARY KEY REFERENCES [dbo].[Configuration] ([Configuration_ID]) ON DELETE CASCADE,
    [PressAlarm] int,
    [TimeLimitPositionAlarm] int, [TimeLimitMoveAlarm] int, [SignalToneCount] int, [SensorTestInterval] int,
    [TimeLimitNetLost] int, [TimeLimitBlackKeyPress] int, [LifeCheckMode] int, [LifeCheckInterval] int,
    [LifeCheckPhoneNo] nvarchar(50),
    [BeaconSender] int, [FernwirkModul] int, [RemoveAlarm] int,
    [BlockTimeBeacon] int, [BlockTimeBeacons] int, [ReplayTime] int,
    [FlagMessageBattery] int,
    [BeaconIdentification] nvarchar(10), [BeaconIdToAccept] nvarchar(20),
    [FilterBeaconGMT] int, [FilterBeaconGEO] int, [FilterBeaconGSO] int,
    [SMSReceiptMode] int, [SMSReceiptWaitingTime] int, [SMSReceiptAttemptCount] int,
    [BeaconFilterIntervalMode] int, [BeaconFilterIntervalTime] int,
    [IntervalGeo] int, [IntervalTime] int, [Positioning] int, [AutoCallAcceptance] int,
    [LifeCheckPrewarning] int, [LifeCheckManual] int, [SMSbeforeCall] int, [LeaveOnOnCharger] int,
    [TiltAlarmAngle] int, [NoMotionAlarmSensitivity] int
);

CREATE TABLE [dbo].[GX] (
    [GX_ID] int PRIMARY KEY REFERENCES [dbo].[Configuration] ([Configuration_ID]) ON DELETE CASCADE,
    [FallDetectionMode] int,
    [Damping] int,
    [TimeZoneIndex] int NULL REFERENCES [dbo].[TimeZone] ([TZ_ID]),
    [GprsApn] nvarchar(100),
    [VoiceLang_ID] int,
    [TimeoutPublicEmergency] int
);

CREATE TABLE [dbo].[MC] (
    [MC_ID] int PRIMARY KEY REFERENCES [dbo].[Configuration] ([Configuration_ID]) ON DELETE CASCADE,
    [VM] int, [VF] int, [IH] nvarchar(50), [IF] int, [IT] int,
    [TimeAlarmInterval] int, [PreWarningTime] int, [EmergencyPrewarning] int
);

CREATE TABLE [dbo].[LastDeviceState] (
    [Device_ID] int PRIMARY KEY REFERENCES [dbo].[Device] ([Device_ID]) ON DELETE CASCADE,
    [DeviceStatus] int
);

CREATE TABLE [dbo].[PhoneList] (
    [Phone_ID] int IDENTITY(1,1) PRIMARY KEY,
    [Phone] nvarchar(50),
    [Remark] nvarchar(255)
);

CREATE TABLE [dbo].[PhoneBookSlots] (
    [PhoneBookSlots_ID] int IDENTITY(1,1) PRIMARY KEY,
    [GX_ID] int NOT NULL REFERENCES [dbo].[GX] ([GX_ID]) ON DELETE CASCADE,
    [slot] int,
    [Phone_ID] int REFERENCES [dbo].[PhoneList] ([Phone_ID]),
    [SOS] bit, [Green] bit, [Black] bit, [LifeCheck] bit
);

CREATE TABLE [dbo].[PhoneGXSMS] (
    [PhoneBookSMS_ID] int PRIMARY KEY REFERENCES [dbo].[PhoneBookSlots] ([PhoneBookSlots_ID]) ON DELETE CASCADE,
    [Priority] int,
    [TypeSMS] nvarchar(10),
    [LangID] int NULL,
    [ConfigAllowed] bit
);

CREATE TABLE [dbo].[PhoneGXVoice] (
    [PhoneBookVoice_ID] int PRIMARY KEY REFERENCES [dbo].[PhoneBookSlots] ([PhoneBookSlots_ID]) ON DELETE CASCADE,
    [AutoAnswer] int,
    [Center] int,
    [EmergencyCallPriority] int
);
