-- The tests' rows, loaded anew before each test; README shows how to load them to try the page.
TRUNCATE ResetTasks, Hosts, Scripts, OperatingSystems, HostTypes RESTART IDENTITY;

INSERT INTO HostTypes (HostTypeID, HostType) VALUES
    (1, 'Windows'), (2, 'Linux'), (3, 'Database Server');

INSERT INTO OperatingSystems (HostTypeID, OperatingSystem) VALUES
    (1, 'Windows Server 2019'), (1, 'Windows Server 2003'), (1, 'Windows Small Business Server 2003'),
    (2, 'Debian 12'), (2, 'Ubuntu 22.04'), (3, 'Windows Server 2019'), (3, 'Debian 12');

INSERT INTO Scripts (ScriptID, ScriptName, ScriptDescription) VALUES
    (1, 'Reset Windows Service Password', 'Resets the account of a Windows service'),
    (2, 'Reset Windows Scheduled Task Password', 'Resets the account of a scheduled task'),
    (3, 'Reset Windows IIS Application Pool Password', 'Resets the identity of an application pool'),
    (4, 'Reset Windows COM+ Component Password', 'Resets the identity of a COM+ component'),
    (5, 'Custom Post Reset Script', 'Runs after the reset <any> & all');

INSERT INTO Hosts (HostID, HostName, HostTypeID, OperatingSystem, DatabaseServerType, SiteID) VALUES
    (11, 'WEB01', 1, 'Windows Server 2019', '', 1),
    (12, 'web02', 1, 'Windows Server 2019', '', 1),
    (13, 'APP01', 2, 'Debian 12', '', 1),
    (14, 'APP02', 2, 'Ubuntu 22.04', '', 1),
    (15, 'SQL01', 3, 'Windows Server 2019', 'SQL Server', 1),
    (16, 'PG01', 3, 'Debian 12', 'PostgreSQL', 1),
    (17, 'ORA01', 3, 'Debian 12', 'Oracle', 1),
    (18, 'WEB03', 1, 'Windows Server 2019', '', 2);
