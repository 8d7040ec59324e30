-- The enterprise server's database (ClassServerServiceRemotingLibrary). Every value is text;
-- dates are yyyyMMddHHmmss.
CREATE TABLE events (
    EventLogType TEXT,
    SendingMachineName TEXT,
    EntryType TEXT,
    [DateTime] TEXT,
    Source TEXT,
    Category TEXT,
    EventID TEXT,
    UserName TEXT,
    MachineName TEXT,
    Message TEXT
);

CREATE TABLE clients (
    NetworkName TEXT PRIMARY KEY,
    EntryDateTime TEXT,
    IpAddress TEXT,
    OsType TEXT,
    OsVersion TEXT,
    AmountOfRam TEXT,
    SystemType TEXT,
    Version TEXT,
    PaperKey TEXT,
    LastConnectDateTime TEXT
);

CREATE TABLE clientnetwork (
    MacAddress TEXT PRIMARY KEY,
    EntryDateTime TEXT,
    NetworkName TEXT,
    Description TEXT,
    IpAddress TEXT,
    IpV6Address TEXT,
    SubnetMask TEXT,
    StandardGateway TEXT,
    DhcpActive TEXT,
    UpdateDateTime TEXT
);
