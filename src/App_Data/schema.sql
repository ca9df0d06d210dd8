-- The tables and columns that the page's data classes use.
CREATE TABLE IF NOT EXISTS HostTypes (
    HostTypeID serial PRIMARY KEY,
    HostType text NOT NULL
);

CREATE TABLE IF NOT EXISTS OperatingSystems (
    OperatingSystemID serial PRIMARY KEY,
    HostTypeID integer NOT NULL,
    OperatingSystem text NOT NULL
);

CREATE TABLE IF NOT EXISTS Scripts (
    ScriptID serial PRIMARY KEY,
    ScriptName text NOT NULL,
    ScriptDescription text NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS Hosts (
    HostID serial PRIMARY KEY,
    HostName text NOT NULL,
    HostTypeID integer NOT NULL,
    OperatingSystem text NOT NULL DEFAULT '',
    DatabaseServerType text NOT NULL DEFAULT '',
    SiteID integer NOT NULL
);

CREATE TABLE IF NOT EXISTS ResetTasks (
    ResetTaskID serial PRIMARY KEY,
    DependencyType text NOT NULL,
    DependencyName text NOT NULL,
    HostID integer NOT NULL,
    HostName text NOT NULL,
    PasswordListID integer NOT NULL,
    PasswordID integer NOT NULL,
    ScriptID integer NOT NULL,
    ScriptName text NOT NULL,
    UserName text NOT NULL
);
