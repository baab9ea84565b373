CREATE TABLE SiteLocations (SiteID INTEGER PRIMARY KEY, SiteLocation TEXT NOT NULL);
CREATE TABLE HostTypes (HostType TEXT PRIMARY KEY);
CREATE TABLE OperatingSystems (OperatingSystem TEXT NOT NULL, HostType TEXT NOT NULL);
CREATE TABLE Hosts (
    HostID INTEGER PRIMARY KEY,
    HostName TEXT NOT NULL,
    Title TEXT NOT NULL DEFAULT '',
    Tag TEXT NOT NULL DEFAULT '',
    HostType TEXT NOT NULL,
    OperatingSystem TEXT NOT NULL,
    SiteID INTEGER NOT NULL DEFAULT 0,
    DatabaseServerType TEXT NOT NULL DEFAULT '',
    SQLInstanceName TEXT NOT NULL DEFAULT '',
    DatabasePortNumber TEXT NOT NULL DEFAULT '',
    RemoteConnectionType TEXT NOT NULL DEFAULT 'RDP',
    RemoteConnectionPortNumber TEXT NOT NULL DEFAULT '3389',
    RemoteConnectionParameters TEXT NOT NULL DEFAULT '',
    HeartbeatHour INTEGER NOT NULL DEFAULT 0,
    HeartbeatMinute INTEGER NOT NULL DEFAULT 0,
    InternalIP TEXT NOT NULL DEFAULT '',
    ExternalIP TEXT NOT NULL DEFAULT '',
    MACAddress TEXT NOT NULL DEFAULT '',
    VirtualMachine TEXT NOT NULL DEFAULT 'False',
    VirtualMachineType TEXT NOT NULL DEFAULT '',
    Notes TEXT NOT NULL DEFAULT '',
    SessionRecording TEXT NOT NULL DEFAULT 'False'
);
INSERT INTO HostTypes VALUES ('Linux'), ('Network Device'), ('Windows');
INSERT INTO OperatingSystems VALUES
    ('Debian', 'Linux'), ('Red Hat Enterprise Linux', 'Linux'), ('Ubuntu', 'Linux'),
    ('Cisco IOS', 'Network Device'), ('Juniper Junos', 'Network Device'),
    ('Windows 11', 'Windows'), ('Windows Server 2019', 'Windows'), ('Windows Server 2022', 'Windows');
