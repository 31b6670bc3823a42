-- The database the pages use, with the account that web.config signs in as security admin.
CREATE TABLE Users (UserID TEXT PRIMARY KEY, DisplayName TEXT NOT NULL, CultureInfo TEXT NOT NULL DEFAULT '');
CREATE TABLE SecurityAdminRoles (UserID TEXT NOT NULL, Role TEXT NOT NULL, PRIMARY KEY (UserID, Role));
CREATE TABLE Sites (SiteID INTEGER PRIMARY KEY, SiteLocation TEXT NOT NULL);
CREATE TABLE Passwords (PasswordID INTEGER PRIMARY KEY, Title TEXT NOT NULL, UserName TEXT, PasswordList TEXT, Description TEXT,
    AccountType TEXT, HostName TEXT, SiteID INTEGER NOT NULL DEFAULT 0, ResetEnabled INTEGER NOT NULL DEFAULT 0, LastUpdated DATETIME);
CREATE TABLE PasswordAccess (UserID TEXT NOT NULL, PasswordID INTEGER NOT NULL, AccessedAt DATETIME NOT NULL);
CREATE TABLE ResetDependencies (DependencyID INTEGER PRIMARY KEY, PasswordID INTEGER NOT NULL, DependencyName TEXT);
CREATE TABLE ResetTaskQueue (ResetTaskQueueID INTEGER PRIMARY KEY AUTOINCREMENT, PasswordID INTEGER NOT NULL, QueuedAt DATETIME NOT NULL);
CREATE TABLE GridSettings (GridName TEXT NOT NULL, ScreenResolution TEXT NOT NULL, AllowPaging INTEGER NOT NULL, PageSize INTEGER NOT NULL,
    PRIMARY KEY (GridName, ScreenResolution));

INSERT INTO Users VALUES ('admin', 'Alice Admin', ''), ('bob', 'Bob Builder', 'en-GB');
INSERT INTO SecurityAdminRoles VALUES ('admin', 'PS Password Lists');
INSERT INTO Sites VALUES (1, 'London'), (2, 'Sydney');
INSERT INTO Passwords VALUES
    (1, 'Domain Admin', 'administrator', 'Infrastructure', 'Domain administrator', 'Windows', 'dc01', 0, 1, '2026-01-10 09:00:00'),
    (2, 'SQL Service', 'svc_sql', 'Databases', 'SQL Server service', 'Windows', 'sql01', 1, 1, '2026-03-01 12:00:00'),
    (3, 'Router', 'admin', 'Network', 'Edge router', 'Cisco', 'rtr01', 2, 0, '2026-02-15 08:30:00'),
    (4, 'Web Server', 'root', 'Infrastructure', 'Linux web server', 'Linux', 'web01', 1, 1, '2026-06-20 17:45:00');
INSERT INTO PasswordAccess VALUES ('bob', 1, '2026-05-01 10:00:00'), ('bob', 2, '2026-02-01 10:00:00'), ('bob', 4, '2026-07-01 10:00:00');
INSERT INTO ResetDependencies VALUES (1, 2, 'SQL Server service on sql01');
