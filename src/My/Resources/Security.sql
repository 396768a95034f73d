create table SUsers (UserID varchar(20) not null primary key, UserName varchar(100) null, Password varchar(255) null, IsAdmin int not null default 0, PasswordExpired int not null default 0, Disabled int not null default 0, Locked int not null default 0, InvalidLogins int not null default 0, LastLogon datetime null, UserOnline int null default 0)
GO
create table SRoles (RoleID int identity(1,1) not null primary key, RoleName varchar(50) not null)
GO
create table SRoleUsers (RoleID int not null, UserID varchar(20) not null, primary key (RoleID, UserID))
GO
create table SRoleTrans (RoleID int not null, ObjectName varchar(50) not null, primary key (RoleID, ObjectName))
GO
create table SUserObjects (ObjectName varchar(50) not null primary key, ObjectDesc varchar(100) null, Category varchar(100) null)
GO
create table SUserLog (ID int identity(1,1) not null primary key, UserID varchar(20) null, Action varchar(50) null, LogTime datetime null, HostName varchar(50) null)
