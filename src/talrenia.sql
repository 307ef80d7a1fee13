-- Schema of the handheld's local database (TALRENIA.SDF): every table and column that the SQL in
-- these sources uses. comande keeps its column order: CompattaComanda inserts without a column list.
CREATE TABLE tavoli (codice int, descrizione nvarchar(50), stato int, max_coperti int,
    cod_cameriere nvarchar(10), prenotazione nvarchar(50), numreg int, data nvarchar(20), ora nvarchar(10),
    conto money, num_coperti int);
CREATE TABLE comande (cod_palmare nvarchar(20), cod_cameriere int, cod_portata int, cod_piatto int,
    cod_tavolo int, variante nvarchar(10), quantita nvarchar(10), prezzo money, prog int, data nvarchar(20),
    ora nvarchar(10), stato int, codice int, attesa int, ordine int);
CREATE TABLE portate (codice int, descrizione nvarchar(50), cod_menu int, ordine int);
CREATE TABLE piatti (codice int, descrizione nvarchar(50), prezzo money, cod_menu int, cod_portata int, ordine int);
CREATE TABLE varianti (codice int, descrizione nvarchar(50), cod_piatto int, prezzo money, ordine int);
CREATE TABLE camerieri (codice int, descrizione nvarchar(50));
CREATE TABLE config (coperto money, servizio int, mezza_porzione int, variante nvarchar(1));
CREATE TABLE codici (id_update float, codice int);
CREATE TABLE menu (codice int, descrizione nvarchar(50));
CREATE TABLE piatti_varianti (cod_piatto int, cod_variante int, cod_comanda int, prog int, stato nvarchar(10));
INSERT INTO codici (id_update, codice) VALUES (0, 0);
INSERT INTO menu (codice, descrizione) VALUES (1, 'Cucina');
INSERT INTO menu (codice, descrizione) VALUES (2, 'Bar');
