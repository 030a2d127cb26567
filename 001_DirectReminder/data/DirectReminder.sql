-- Direct Reminder's data file (DirectReminder.mad): the tables of ProgramDS. The build makes the
-- file from this text with sqlite3. Dates and times are kept as the text the program writes
-- (short date, short time); Yes/No fields are BOOLEAN (0/1).
CREATE TABLE Reminder (
    ReminderID INTEGER PRIMARY KEY AUTOINCREMENT,
    ReminderType VARCHAR(50),
    Participant VARCHAR(50),
    laFecha VARCHAR(10),
    Hora VARCHAR(8),
    Tries INTEGER,
    TryInterval INTEGER,
    OnCell BOOLEAN,
    VoiceSMS BOOLEAN,
    CellNumber VARCHAR(50),
    Active BOOLEAN,
    Reminder TEXT,
    dateCreated VARCHAR(10),
    onDay INTEGER,
    onMonth INTEGER,
    onYear INTEGER,
    TimeCreated VARCHAR(8)
);
CREATE TABLE ReminderType (
    ReminderTypeID INTEGER PRIMARY KEY AUTOINCREMENT,
    ReminderType VARCHAR(20)
);
CREATE TABLE TipoDeMensaje (
    TipoDeMensajeID INTEGER PRIMARY KEY AUTOINCREMENT,
    TipoDeMensaje VARCHAR(50)
);
-- The "any type" entry of each language (English, Spanish): the type list shows it and it
-- stands for all active reminders; the program never inserts it.
INSERT INTO ReminderType (ReminderType) VALUES ('Any Type');
INSERT INTO TipoDeMensaje (TipoDeMensaje) VALUES ('Todos Juntos');
