CREATE TABLE TabDelimJournal (
    EntryDate TEXT(50) NOT NULL,
    Entry MEMO NOT NULL,
    DoneFlag BIT NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    Notes TEXT(255),
    DayOfEntry SMALLINT,
    Location TEXT(30),
    PRIMARY KEY (EntryDate, Entry)
);
