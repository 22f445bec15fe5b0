-- User database: the build encrypts it to Help/User.db3 with the key SearchEngine.Setup.vb passes to SetPassword.
-- tblWords is the table TableMaintaince creates.
CREATE TABLE tblWords (wID integer NOT NULL PRIMARY KEY AUTOINCREMENT,nWord text,nMeaning text,nFistLan text,nSecondLan text,[Image] image,nTime text,nCount  integer,nCategory Text);
CREATE TABLE tblhistory(nWord TEXT, nType TEXT, [Image] image, nTime TEXT, nCount integer);
CREATE TABLE tblGadget(Gadget TEXT);
