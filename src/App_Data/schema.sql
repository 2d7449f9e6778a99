-- The database of the Add Credential page (SQLite). The start command creates it when it is missing.
CREATE TABLE Sites (
    SiteID INTEGER PRIMARY KEY,
    SiteLocation TEXT NOT NULL
);

CREATE TABLE Hosts (
    HostID INTEGER PRIMARY KEY,
    HostName TEXT NOT NULL,
    SiteID INTEGER NOT NULL REFERENCES Sites (SiteID),
    HostType TEXT,
    OperatingSystem TEXT
);

CREATE TABLE PasswordLists (
    PasswordListID INTEGER PRIMARY KEY,
    TreePath TEXT NOT NULL,
    ImageFileName TEXT
);

CREATE TABLE Passwords (
    PasswordID INTEGER PRIMARY KEY,
    PasswordListID INTEGER NOT NULL REFERENCES PasswordLists (PasswordListID),
    Title TEXT,
    UserName TEXT
);

-- One row per saved credential rule; HostTypes and OperatingSystems hold the checked values, comma-separated.
CREATE TABLE RemoteSessionCredentials (
    RemoteSessionCredentialID INTEGER PRIMARY KEY,
    Description TEXT NOT NULL,
    HostNameMatch TEXT,
    HostNameExclude TEXT,
    SiteID INTEGER NOT NULL,
    HostTypes TEXT,
    OperatingSystems TEXT,
    ConnectionType TEXT,
    PasswordListID INTEGER NOT NULL,
    PasswordID INTEGER NOT NULL
);
