-- The workgroup information file, built into AppData/caldario.mdw by the build (sqlite3): the
-- account that clsDataAccess signs in with.
CREATE TABLE MSysAccounts (
    Name TEXT,
    Password TEXT
);
INSERT INTO MSysAccounts (Name, Password) VALUES ('RackAdmin', 'YOUR_PASSWORD');
