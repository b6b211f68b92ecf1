-- D.pcfg: the program's settings, one row a key.
CREATE TABLE tSettings (sKey TEXT PRIMARY KEY, sValue TEXT);
