-- Stand-in schema for the application's own database: only the tables that PWResources reads or alters but never creates.
CREATE TABLE OPCIONES (CLAVE varchar PRIMARY KEY, VALOR varchar, TEXTO varchar);
CREATE TABLE USUARIO (id int PRIMARY KEY);
