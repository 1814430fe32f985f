-- ezMailer database schema: sqlite3 ezMailer.db3 < ezMailer.sql
CREATE TABLE Config (
    AppUser TEXT,
    WindowState INTEGER,
    Top INTEGER,
    Left INTEGER,
    Width INTEGER,
    Height INTEGER,
    LastDir TEXT,
    Theme TEXT,
    LastSet INTEGER NOT NULL DEFAULT 0
);
CREATE TABLE Settings (
    UID INTEGER PRIMARY KEY,
    AppUser TEXT,
    Description TEXT,
    Email TEXT,
    Name TEXT,
    SMTPHost TEXT,
    SMTPPort INTEGER,
    SSL BOOLEAN,
    Authenticate BOOLEAN,
    Username TEXT,
    Password TEXT,
    ImageURL TEXT,
    HTMLGuide TEXT,
    DefaultExt TEXT,
    BatchSize INTEGER,
    WaitTime INTEGER,
    SMTPWait BOOLEAN,
    Delivery BOOLEAN,
    NonDelivery BOOLEAN,
    Read BOOLEAN
);
CREATE TABLE History (
    AppUser TEXT,
    RunDate DATETIME,
    AddressList TEXT,
    Message TEXT,
    Subject TEXT,
    Records INTEGER
);
