CREATE TABLE Dictionary (
    ID INTEGER PRIMARY KEY,
    Word TEXT,
    Translation TEXT
);
