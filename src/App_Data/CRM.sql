-- The CRM database. The start command creates App_Data/CRM.db from this file when it is missing.
CREATE TABLE CustomerApplication (
    AppID INTEGER PRIMARY KEY AUTOINCREMENT,
    CustomerID INTEGER NOT NULL,
    SubCustID INTEGER NOT NULL,
    AppCode TEXT NOT NULL
);
