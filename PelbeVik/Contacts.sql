-- The empty contacts database (Contacts.mdf) that SydaVan Contacts copies to the user's Contacts
-- folder on its first start. A group's contacts go with it when the group is renamed or removed.
CREATE TABLE Groups (
    GroupName TEXT NOT NULL PRIMARY KEY
);

CREATE TABLE Contacts (
    SavedAs TEXT NOT NULL,
    FullName TEXT,
    Email TEXT,
    BusinessPhone TEXT,
    BusinessCell TEXT,
    HomePhone TEXT,
    HomeCell TEXT,
    Company TEXT,
    CreatedUnder TEXT NOT NULL REFERENCES Groups (GroupName) ON UPDATE CASCADE ON DELETE CASCADE,
    PRIMARY KEY (CreatedUnder, SavedAs)
);
