CREATE TABLE dblog (id INTEGER PRIMARY KEY AUTOINCREMENT, tabela TEXT(64), dogodek TEXT(16), uporabnik TEXT(64), datum DATETIME, vsebina TEXT);
