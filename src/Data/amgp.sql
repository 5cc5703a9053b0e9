CREATE TABLE Employees (
    BadgeNumber TEXT,
    EmployeeFirstName TEXT,
    EmployeeFamilyName TEXT,
    Company TEXT,
    BusinessUnit TEXT,
    Department TEXT,
    EmployeeNumber TEXT,
    EmployeePic BLOB,
    BadgeActive24H BOOLEAN NOT NULL DEFAULT 0,
    BadgeActiveFrom TEXT,
    BadgeActiveTo TEXT
);
CREATE TABLE In_Out (
    RID INTEGER PRIMARY KEY AUTOINCREMENT,
    Company TEXT,
    BusinessUnit TEXT,
    Department TEXT,
    EmployeeNumber TEXT,
    EmployeeFirstName TEXT,
    EmployeeFamilyName TEXT,
    BadgeNumber TEXT,
    DateIn TEXT,
    TimeIn TEXT,
    DateOut TEXT,
    TimeOut TEXT
);
