-- Schema of the ProgRef database BDados\DBProgrefv4.mdb, for the Access stand-in (stubs/OleDb), which
-- makes the database from this script, the first time it is opened, when the file does not exist yet.
-- Column ORDER matters: the code reads SELECT * rows by position.
-- Text is compared without case, as in Access (COLLATE NOCASE). Numbers read with GetDouble are DOUBLE.
-- Ids are MAX+1 computed by the code, except table_login's. No foreign keys: the code stores -1 for
-- "none" and deletes parents before children.

CREATE TABLE [table_user] (
    [ID_user]        INTEGER PRIMARY KEY,
    [nome_user]      TEXT COLLATE NOCASE,
    [email_user]     TEXT COLLATE NOCASE,
    [telefone_user]  TEXT COLLATE NOCASE,
    [usuario_user]   TEXT COLLATE NOCASE,
    [senha_user]     TEXT COLLATE NOCASE,
    [datacad_user]   DATETIME DEFAULT (datetime('now','localtime')),  -- registration date: no insert writes it
    [acesso_user]    INTEGER                                          -- 1 administrator, 2 researcher, 3 experimenter
);

CREATE TABLE [table_login] (
    [id_login]       INTEGER PRIMARY KEY AUTOINCREMENT,
    [iduser_login]   INTEGER,
    [data_login]     DATETIME
);

CREATE TABLE [table_projeto] (
    [ID_proj]        INTEGER PRIMARY KEY,
    [Titulo_proj]    TEXT COLLATE NOCASE,
    [AgFin_proj]     TEXT COLLATE NOCASE,
    [Descricao_proj] TEXT COLLATE NOCASE,
    [DataCad_proj]   DATETIME
);

CREATE TABLE [table_userproj] (
    [id]               INTEGER PRIMARY KEY,
    [IDuser_userProj]  INTEGER,
    [Idproj_userproj]  INTEGER
);

CREATE TABLE [table_grupo] (
    [id_grupo]        INTEGER PRIMARY KEY,
    [idproj_grupo]    INTEGER,
    [nick_grupo]      TEXT COLLATE NOCASE,
    [descricao_grupo] TEXT COLLATE NOCASE
);

CREATE TABLE [table_participante] (
    [id_part]       INTEGER PRIMARY KEY,
    [idgrupo_part]  INTEGER,
    [nick_part]     TEXT COLLATE NOCASE,
    [nome_part]     TEXT COLLATE NOCASE,
    [genero_part]   BOOLEAN,                           -- True = female
    [tel_part]      TEXT COLLATE NOCASE,
    [cel_part]      TEXT COLLATE NOCASE,
    [email_part]    TEXT COLLATE NOCASE,
    [datanasc_part] DATETIME,
    [curso_part]    TEXT COLLATE NOCASE,
    [ano_part]      TEXT COLLATE NOCASE
);

CREATE TABLE [table_instrucao] (
    [id_inst]       INTEGER PRIMARY KEY,
    [corfundo_inst] TEXT COLLATE NOCASE,
    [cortexto_inst] TEXT COLLATE NOCASE,
    [texto_inst]    TEXT COLLATE NOCASE
);

CREATE TABLE [table_cfgsessao] (
    [id_cfgsessao]            INTEGER PRIMARY KEY,
    [idexp_cfgsessao]         INTEGER,                 -- experimenter (table_user)
    [Idpart_cfgsessao]        INTEGER,
    [titulo_cfgsessao]        TEXT COLLATE NOCASE,
    [durtempo_cfgsessao]      INTEGER,
    [durreforco_cfgsessao]    INTEGER,
    [tipoprog_cfgsessao]      INTEGER,
    [instrucaoini_cfgsessao]  INTEGER,                 -- table_instrucao id or -1
    [datacadsessao_cfgsessao] DATETIME,
    [coleta_cfgsessao]        INTEGER
);

CREATE TABLE [table_cfgprog] (
    [id_cfgprog]                INTEGER PRIMARY KEY,
    [idcfgSessao_cfgprog]       INTEGER,
    [comp_cfgprog]              INTEGER,
    [programa_cfgprog]          INTEGER,               -- table_programas id
    [valor_cfgprog]             TEXT COLLATE NOCASE,
    [listavalores_cfgprog]      TEXT COLLATE NOCASE,
    [corfundo_cfgprog]          TEXT COLLATE NOCASE,
    [coroperandum_cfgprog]      TEXT COLLATE NOCASE,
    [painelpontos_cfgprog]      BOOLEAN,
    [corfundopontos_cfgprog]    TEXT COLLATE NOCASE,
    [corfontepontos_cfgprog]    TEXT COLLATE NOCASE,
    [custoresposta_cfgprog]     DOUBLE,
    [instrucao_cfgprog]         BOOLEAN,
    [corfundoInstrucao_cfgprog] TEXT COLLATE NOCASE,
    [corfonteinstrucao_cfgprog] TEXT COLLATE NOCASE,
    [textoInstrucao_cfgprog]    TEXT COLLATE NOCASE,
    [chrono_cfgprog]            BOOLEAN,
    [manteroperandum_cfgprog]   BOOLEAN,
    [tempolimiterc_cfgprog]     INTEGER,
    [tipopontos_cfgprog]        BOOLEAN,
    [incrementopontos_cfgprog]  DOUBLE,
    [limitedhold_cfgprog]       INTEGER,
    [listaimagens_cfgprog]      TEXT COLLATE NOCASE,
    [respconsumacao_cfgprog]    BOOLEAN
);

CREATE TABLE [table_seqcomp] (
    [id_seqcomp]           INTEGER PRIMARY KEY,
    [idcfgsessao_seqcomp]  INTEGER,
    [tempotroca_seqcomp]   INTEGER,
    [reforcotroca_seqcomp] INTEGER,
    [carryover_seqcomp]    BOOLEAN,
    [timeout_seqcomp]      INTEGER,
    [sequencia_seqcomp]    TEXT COLLATE NOCASE
);

CREATE TABLE [table_dados] (
    [id_dados]          INTEGER PRIMARY KEY,
    [idcfgsessao_dados] INTEGER,
    [data_dados]        DATETIME,
    [resultado_dados]   TEXT                           -- a whole session's record
);

-- Read only by the code: id -> name (column 1) and abbreviation (column 2).
CREATE TABLE [table_programas] (
    [id_prog]    INTEGER PRIMARY KEY,
    [nome_prog]  TEXT,
    [abrev_prog] TEXT
);
INSERT INTO [table_programas] VALUES (1,  'Reforçamento Contínuo', 'CRF');
INSERT INTO [table_programas] VALUES (2,  'Extinção', 'EXT');
INSERT INTO [table_programas] VALUES (3,  'Razão Fixa', 'FR');
INSERT INTO [table_programas] VALUES (4,  'Razão Variável', 'VR');
INSERT INTO [table_programas] VALUES (5,  'Intervalo Fixo', 'FI');
INSERT INTO [table_programas] VALUES (6,  'Intervalo Variável', 'VI');
INSERT INTO [table_programas] VALUES (7,  'Reforçamento Diferencial de Taxas Baixas', 'DRL');
INSERT INTO [table_programas] VALUES (8,  'Reforçamento Diferencial de Taxas Altas', 'DRH');
INSERT INTO [table_programas] VALUES (9,  'Tempo Fixo', 'FT');
INSERT INTO [table_programas] VALUES (10, 'Tempo Variável', 'VT');
