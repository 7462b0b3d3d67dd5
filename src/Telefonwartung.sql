-- The plug-in's own tables (PostgreSQL form of the SQL Server schema; see stubs/Database).
CREATE TABLE t_tel_anlagen (
    anlageid serial PRIMARY KEY,
    anlagename citext,
    anlagenliegids citext
);

CREATE TABLE t_telefon (
    id serial PRIMARY KEY,
    anlageid integer,
    hauptnummer citext,
    klappe citext,
    klappenbezeichnung citext,
    raumohneperson boolean,
    equ citext,
    da citext,
    typ citext,
    apparatetyp citext,
    apparatehersteller citext,
    dosennr citext,
    tinsert citext,
    inserttyp citext,
    anmerkung citext,
    hauptkabel citext,
    paar1 citext,
    postverrechnungsnr citext,
    verteilernr citext,
    verteilerkabel1 citext,
    paar2 citext,
    verteilerkabel2 citext,
    paar3 citext,
    verteilerkabel3 citext,
    raumbuchverteiler citext
);

CREATE TABLE ixtelefonbuch (
    id serial PRIMARY KEY,
    pnr integer,
    hauptnummer citext,
    klappe citext,
    anlageid integer,
    handy citext
);

CREATE TABLE t_telefon_anlage (
    id serial PRIMARY KEY,
    anlageid integer,
    an_equ citext,
    an_da citext,
    an_type citext,
    an_ad citext
);

CREATE TABLE t_telefon_apparate (
    apparatetyp citext PRIMARY KEY,
    apparatehersteller citext
);

CREATE TABLE t_umnt_verteiler (
    id serial PRIMARY KEY,
    anlageid integer,
    lieg_id citext,
    vert_verteilernr citext,
    vert_kabel citext,
    vert_panell citext,
    vert_inserttyp citext,
    vert_insert citext,
    vert_rbnr citext,
    vert_rbnrverteiler citext,
    bemerkung citext
);

CREATE TABLE wi_lookup (
    type citext,
    short citext,
    long citext
);
