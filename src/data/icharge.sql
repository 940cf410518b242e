CREATE TABLE OptionsUsb (usbcode TEXT, upass TEXT);
CREATE TABLE shahnT (etime TEXT, ckdate DATETIME, enum NUMERIC, emony NUMERIC, telnum TEXT);
CREATE TABLE shahnSms (id INTEGER PRIMARY KEY AUTOINCREMENT, etime TEXT, edate DATETIME, smstxt TEXT, emony NUMERIC, balance NUMERIC, f1 NUMERIC, telnum TEXT);
CREATE TABLE shahnums (id INTEGER PRIMARY KEY AUTOINCREMENT, telnum TEXT, edate DATETIME, etime TEXT, emony NUMERIC);
CREATE TABLE shahnumsms (id INTEGER PRIMARY KEY AUTOINCREMENT, telnum TEXT, edate DATETIME, emony NUMERIC, balance NUMERIC, smstxt TEXT, etime TEXT);
