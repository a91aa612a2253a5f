-- StickerDB: schema, stored procedures and reference rows of the database the program works on
-- (connection string stickerDBConnectionString), written for SQL Server in its plainest form.
-- Tables and columns follow the program's LINQ to SQL mappings and typed DataSets; where two
-- classes map one table the table has the union of their columns. Batches are separated by GO.

-- ---------------------------------------------------------------------------------------------
-- Tables mapped by the program
-- ---------------------------------------------------------------------------------------------
CREATE TABLE [dbo].[LingueDisponibili] (
    [Lingua] nvarchar(100) NOT NULL,
    [NomeLingua] nvarchar(100) NULL,
    [Note] nvarchar(150) NULL,
    [Priorita] int NULL,
    [Attiva] bit NULL,
    [Disponibile] bit NULL,
    CONSTRAINT [PK_LingueDisponibili] PRIMARY KEY ([Lingua])
)
GO

CREATE TABLE [dbo].[TraduzioneCampo] (
    [Tabella] nvarchar(50) NOT NULL,
    [Campo] nvarchar(50) NOT NULL,
    [Lingua] nvarchar(50) NOT NULL,
    [Traduzione] nvarchar(50) NULL,
    CONSTRAINT [PK_TraduzioneCampo] PRIMARY KEY ([Tabella], [Campo], [Lingua])
)
GO

CREATE TABLE [dbo].[CategoriaCampo] (
    [Tabella] nvarchar(50) NOT NULL,
    [CampoInterno] nvarchar(50) NOT NULL,
    [Punteggio] int NULL,
    [Categoria_1] nvarchar(50) NULL,
    [Categoria_2] nvarchar(50) NULL,
    [Categoria_3] nvarchar(50) NULL,
    [Note] nvarchar(250) NULL,
    [TipoCampo] nvarchar(10) NULL,
    [ElencoValori] nvarchar(255) NULL,
    CONSTRAINT [PK_CategoriaCampo] PRIMARY KEY ([Tabella], [CampoInterno])
)
GO

CREATE TABLE [dbo].[DesVar] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [Chiave] nvarchar(50) NOT NULL,
    [Codice] nvarchar(50) NOT NULL,
    [Lingua] nvarchar(50) NOT NULL,
    [Descrizione] nvarchar(50) NULL,
    [Sequenza] int NULL,
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] datetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] nvarchar(50) NULL,
    [Note] nvarchar(255) NULL,
    CONSTRAINT [PK_DesVar] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[MappaCampi] (
    [TabellaOrigine] nvarchar(50) NOT NULL,
    [CampoOrigine] nvarchar(50) NOT NULL,
    [TabellaDestinazione] nvarchar(50) NOT NULL,
    [CampoDestinazione] nvarchar(50) NOT NULL,
    [UserIns] nvarchar(50) NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataIns] datetime NOT NULL,
    [DataMod] datetime NULL,
    CONSTRAINT [PK_MappaCampi] PRIMARY KEY ([TabellaDestinazione], [CampoDestinazione])
)
GO

CREATE TABLE [dbo].[Articolo] (
    [UserIns] nvarchar(150) NOT NULL,
    [DataIns] datetime NOT NULL,
    [UserMod] nvarchar(150) NULL,
    [DataMod] datetime NULL,
    [ID] bigint IDENTITY(1,1) NOT NULL,
    [Stato] nvarchar(150) NOT NULL,
    [ChiaveArticolo] nvarchar(150) NOT NULL,
    [A001] nvarchar(150) NULL,
    [A002] nvarchar(150) NULL,
    [A003] nvarchar(150) NULL,
    [A004] nvarchar(150) NULL,
    [A005] nvarchar(150) NULL,
    [A006] nvarchar(150) NULL,
    [A007] nvarchar(150) NULL,
    [A008] nvarchar(150) NULL,
    [A009] nvarchar(150) NULL,
    [A010] nvarchar(150) NULL,
    [A011] nvarchar(150) NULL,
    [A012] nvarchar(150) NULL,
    [A013] nvarchar(150) NULL,
    [A014] nvarchar(150) NULL,
    [A015] nvarchar(150) NULL,
    [A016] nvarchar(150) NULL,
    [A017] nvarchar(150) NULL,
    [A018] nvarchar(150) NULL,
    [A019] nvarchar(150) NULL,
    [A020] nvarchar(150) NULL,
    [A021] nvarchar(150) NULL,
    [A022] nvarchar(150) NULL,
    [A023] nvarchar(150) NULL,
    [A024] nvarchar(150) NULL,
    [A025] nvarchar(150) NULL,
    [A026] nvarchar(150) NULL,
    [A027] nvarchar(150) NULL,
    [A028] nvarchar(150) NULL,
    [A029] nvarchar(150) NULL,
    [A030] nvarchar(150) NULL,
    [A031] nvarchar(150) NULL,
    [A032] nvarchar(150) NULL,
    [A033] nvarchar(150) NULL,
    [A034] nvarchar(150) NULL,
    [A035] nvarchar(150) NULL,
    [A036] nvarchar(150) NULL,
    [A037] nvarchar(150) NULL,
    [A038] nvarchar(150) NULL,
    [A039] nvarchar(150) NULL,
    [A040] nvarchar(150) NULL,
    [A041] text NULL,
    [A042] text NULL,
    [A043] nvarchar(150) NULL,
    [A044] nvarchar(150) NULL,
    [A045] nvarchar(150) NULL,
    [A046] nvarchar(150) NULL,
    [A047] nvarchar(150) NULL,
    [A048] nvarchar(150) NULL,
    [A049] nvarchar(150) NULL,
    [A050] nvarchar(150) NULL,
    [A051] nvarchar(150) NULL,
    [A052] nvarchar(150) NULL,
    [A053] nvarchar(150) NULL,
    [A054] nvarchar(150) NULL,
    [A055] nvarchar(150) NULL,
    [A056] nvarchar(150) NULL,
    [A057] nvarchar(150) NULL,
    [A058] nvarchar(150) NULL,
    [A059] nvarchar(150) NULL,
    [A060] nvarchar(150) NULL,
    [A061] nvarchar(150) NULL,
    [A062] nvarchar(150) NULL,
    [A063] nvarchar(150) NULL,
    [A064] nvarchar(150) NULL,
    [A065] nvarchar(150) NULL,
    [A066] nvarchar(150) NULL,
    [A067] nvarchar(150) NULL,
    [A068] nvarchar(150) NULL,
    [A069] nvarchar(150) NULL,
    [A070] nvarchar(150) NULL,
    [A071] nvarchar(150) NULL,
    [A072] nvarchar(150) NULL,
    [A073] nvarchar(150) NULL,
    [A074] nvarchar(150) NULL,
    [A075] nvarchar(150) NULL,
    [A076] nvarchar(150) NULL,
    [A077] nvarchar(150) NULL,
    [A078] nvarchar(150) NULL,
    [A079] nvarchar(150) NULL,
    [A080] nvarchar(150) NULL,
    [A081] nvarchar(150) NULL,
    [A082] text NULL,
    [A083] text NULL,
    [A084] nvarchar(150) NULL,
    [A085] nvarchar(150) NULL,
    [A086] nvarchar(150) NULL,
    [A087] nvarchar(150) NULL,
    [A088] nvarchar(150) NULL,
    [A089] nvarchar(150) NULL,
    [A090] nvarchar(150) NULL,
    [A091] nvarchar(150) NULL,
    [A092] nvarchar(150) NULL,
    [A093] nvarchar(150) NULL,
    [A094] nvarchar(150) NULL,
    [A095] nvarchar(150) NULL,
    [A096] nvarchar(150) NULL,
    [A097] nvarchar(150) NULL,
    [A098] nvarchar(150) NULL,
    [A099] nvarchar(150) NULL,
    [A100] nvarchar(150) NULL,
    [A101] nvarchar(150) NULL,
    [A102] nvarchar(150) NULL,
    [A103] nvarchar(150) NULL,
    [A104] nvarchar(150) NULL,
    [A105] nvarchar(150) NULL,
    [A106] nvarchar(150) NULL,
    [A107] nvarchar(150) NULL,
    [A108] nvarchar(150) NULL,
    [A109] nvarchar(150) NULL,
    [A110] nvarchar(150) NULL,
    [A111] nvarchar(150) NULL,
    [A112] nvarchar(150) NULL,
    [A113] nvarchar(150) NULL,
    [A114] nvarchar(150) NULL,
    [A115] nvarchar(150) NULL,
    [A116] nvarchar(150) NULL,
    [A117] nvarchar(150) NULL,
    [A118] nvarchar(150) NULL,
    [A119] nvarchar(150) NULL,
    [A120] nvarchar(255) NULL,
    [A121] nvarchar(150) NULL,
    [A122] nvarchar(150) NULL,
    [A123] text NULL,
    [A124] text NULL,
    [A125] nvarchar(150) NULL,
    [A126] nvarchar(150) NULL,
    [A127] nvarchar(150) NULL,
    [A128] nvarchar(150) NULL,
    [A129] nvarchar(150) NULL,
    [A130] nvarchar(150) NULL,
    [A131] nvarchar(150) NULL,
    [A132] nvarchar(150) NULL,
    [A133] nvarchar(150) NULL,
    [A134] nvarchar(150) NULL,
    [A135] nvarchar(150) NULL,
    [A136] nvarchar(150) NULL,
    [A137] nvarchar(150) NULL,
    [A138] nvarchar(150) NULL,
    [A139] nvarchar(150) NULL,
    [A140] nvarchar(150) NULL,
    [A141] nvarchar(150) NULL,
    [A142] nvarchar(150) NULL,
    [A143] nvarchar(150) NULL,
    [A144] nvarchar(150) NULL,
    [A145] nvarchar(150) NULL,
    [A146] nvarchar(150) NULL,
    [A147] nvarchar(150) NULL,
    [A148] nvarchar(150) NULL,
    [A149] nvarchar(150) NULL,
    [A150] nvarchar(150) NULL,
    [A151] nvarchar(150) NULL,
    [A152] nvarchar(150) NULL,
    [A153] nvarchar(150) NULL,
    [A154] nvarchar(150) NULL,
    [A155] nvarchar(150) NULL,
    [A156] nvarchar(150) NULL,
    [A157] nvarchar(150) NULL,
    [A158] nvarchar(150) NULL,
    [A159] nvarchar(150) NULL,
    [A160] nvarchar(150) NULL,
    [A161] nvarchar(150) NULL,
    [A162] nvarchar(150) NULL,
    [A163] nvarchar(150) NULL,
    [A164] text NULL,
    [A165] text NULL,
    [A166] nvarchar(150) NULL,
    [A167] nvarchar(150) NULL,
    [A168] nvarchar(150) NULL,
    [A169] nvarchar(150) NULL,
    [A170] nvarchar(150) NULL,
    [A171] nvarchar(150) NULL,
    [A172] nvarchar(150) NULL,
    [A173] nvarchar(150) NULL,
    [A174] nvarchar(150) NULL,
    [A175] nvarchar(150) NULL,
    [A176] nvarchar(150) NULL,
    [A177] nvarchar(150) NULL,
    [A178] nvarchar(150) NULL,
    [A179] nvarchar(150) NULL,
    [A180] nvarchar(150) NULL,
    [A181] nvarchar(150) NULL,
    [A182] nvarchar(150) NULL,
    [A183] nvarchar(150) NULL,
    [A184] nvarchar(150) NULL,
    [A185] nvarchar(150) NULL,
    [A186] nvarchar(150) NULL,
    [A187] nvarchar(150) NULL,
    [A188] nvarchar(150) NULL,
    [A189] nvarchar(150) NULL,
    [A190] nvarchar(150) NULL,
    [A191] nvarchar(150) NULL,
    [A192] nvarchar(150) NULL,
    [A193] nvarchar(150) NULL,
    [A194] nvarchar(150) NULL,
    [A195] nvarchar(150) NULL,
    [A196] nvarchar(150) NULL,
    [A197] nvarchar(150) NULL,
    [A198] nvarchar(150) NULL,
    [A199] nvarchar(150) NULL,
    [A200] nvarchar(150) NULL,
    [A201] nvarchar(150) NULL,
    [A202] nvarchar(150) NULL,
    [A203] nvarchar(150) NULL,
    [A204] nvarchar(150) NULL,
    [A205] text NULL,
    [A206] text NULL,
    [A207] nvarchar(150) NULL,
    [A208] nvarchar(150) NULL,
    [A209] nvarchar(150) NULL,
    [A210] nvarchar(150) NULL,
    [A211] nvarchar(150) NULL,
    [A212] nvarchar(150) NULL,
    [A213] nvarchar(150) NULL,
    [A214] nvarchar(150) NULL,
    [A215] nvarchar(150) NULL,
    [A216] nvarchar(150) NULL,
    [A217] nvarchar(150) NULL,
    [A218] nvarchar(150) NULL,
    [A219] nvarchar(150) NULL,
    [A220] nvarchar(255) NULL,
    [A221] nvarchar(150) NULL,
    [A222] nvarchar(150) NULL,
    [A223] nvarchar(150) NULL,
    [A224] nvarchar(150) NULL,
    [A225] nvarchar(150) NULL,
    [A226] nvarchar(150) NULL,
    [A227] nvarchar(150) NULL,
    [A228] nvarchar(150) NULL,
    [A229] nvarchar(150) NULL,
    [A230] nvarchar(150) NULL,
    [A231] nvarchar(150) NULL,
    [A232] nvarchar(150) NULL,
    [A233] nvarchar(150) NULL,
    [A234] nvarchar(150) NULL,
    [A235] nvarchar(150) NULL,
    [A236] nvarchar(150) NULL,
    [A237] nvarchar(150) NULL,
    [A238] nvarchar(150) NULL,
    [A239] nvarchar(150) NULL,
    [A240] nvarchar(150) NULL,
    [A241] nvarchar(150) NULL,
    [A242] nvarchar(150) NULL,
    [A243] nvarchar(150) NULL,
    [A244] nvarchar(150) NULL,
    [A245] nvarchar(150) NULL,
    [A246] text NULL,
    [A247] text NULL,
    [A248] nvarchar(150) NULL,
    [StatoArticolo] int NULL,
    [Speciale] bit NOT NULL,
    [CodiceBase] nvarchar(150) NULL,
    [ArticoloPadre] nvarchar(150) NULL,
    CONSTRAINT [PK_Articolo] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[StoricoArticolo] (
    [ID] int NOT NULL,
    [Release] int NOT NULL,
    [Stato] nvarchar(150) NULL,
    [ChiaveArticolo] nvarchar(150) NOT NULL,
    [UserIns] nvarchar(150) NULL,
    [DataIns] datetime NULL,
    [UserMod] nvarchar(150) NULL,
    [DataMod] datetime NULL,
    [A001] nvarchar(150) NULL,
    [A002] nvarchar(150) NULL,
    [A003] nvarchar(150) NULL,
    [A004] nvarchar(150) NULL,
    [A005] nvarchar(150) NULL,
    [A006] nvarchar(150) NULL,
    [A007] nvarchar(150) NULL,
    [A008] nvarchar(150) NULL,
    [A009] nvarchar(150) NULL,
    [A010] nvarchar(150) NULL,
    [A011] nvarchar(150) NULL,
    [A012] nvarchar(150) NULL,
    [A013] nvarchar(150) NULL,
    [A014] nvarchar(150) NULL,
    [A015] nvarchar(150) NULL,
    [A016] nvarchar(150) NULL,
    [A017] nvarchar(150) NULL,
    [A018] nvarchar(150) NULL,
    [A019] nvarchar(150) NULL,
    [A020] nvarchar(150) NULL,
    [A021] nvarchar(150) NULL,
    [A022] nvarchar(150) NULL,
    [A023] nvarchar(150) NULL,
    [A024] nvarchar(150) NULL,
    [A025] nvarchar(150) NULL,
    [A026] nvarchar(150) NULL,
    [A027] nvarchar(150) NULL,
    [A028] nvarchar(150) NULL,
    [A029] nvarchar(150) NULL,
    [A030] nvarchar(150) NULL,
    [A031] nvarchar(150) NULL,
    [A032] nvarchar(150) NULL,
    [A033] nvarchar(150) NULL,
    [A034] nvarchar(150) NULL,
    [A035] nvarchar(150) NULL,
    [A036] nvarchar(150) NULL,
    [A037] nvarchar(150) NULL,
    [A038] nvarchar(150) NULL,
    [A039] nvarchar(150) NULL,
    [A040] nvarchar(150) NULL,
    [A041] text NULL,
    [A042] text NULL,
    [A043] nvarchar(150) NULL,
    [A044] nvarchar(150) NULL,
    [A045] nvarchar(150) NULL,
    [A046] nvarchar(150) NULL,
    [A047] nvarchar(150) NULL,
    [A048] nvarchar(150) NULL,
    [A049] nvarchar(150) NULL,
    [A050] nvarchar(150) NULL,
    [A051] nvarchar(150) NULL,
    [A052] nvarchar(150) NULL,
    [A053] nvarchar(150) NULL,
    [A054] nvarchar(150) NULL,
    [A055] nvarchar(150) NULL,
    [A056] nvarchar(150) NULL,
    [A057] nvarchar(150) NULL,
    [A058] nvarchar(150) NULL,
    [A059] nvarchar(150) NULL,
    [A060] nvarchar(150) NULL,
    [A061] nvarchar(150) NULL,
    [A062] nvarchar(150) NULL,
    [A063] nvarchar(150) NULL,
    [A064] nvarchar(150) NULL,
    [A065] nvarchar(150) NULL,
    [A066] nvarchar(150) NULL,
    [A067] nvarchar(150) NULL,
    [A068] nvarchar(150) NULL,
    [A069] nvarchar(150) NULL,
    [A070] nvarchar(150) NULL,
    [A071] nvarchar(150) NULL,
    [A072] nvarchar(150) NULL,
    [A073] nvarchar(150) NULL,
    [A074] nvarchar(150) NULL,
    [A075] nvarchar(150) NULL,
    [A076] nvarchar(150) NULL,
    [A077] nvarchar(150) NULL,
    [A078] nvarchar(150) NULL,
    [A079] nvarchar(150) NULL,
    [A080] nvarchar(150) NULL,
    [A081] nvarchar(150) NULL,
    [A082] text NULL,
    [A083] text NULL,
    [A084] nvarchar(150) NULL,
    [A085] nvarchar(150) NULL,
    [A086] nvarchar(150) NULL,
    [A087] nvarchar(150) NULL,
    [A088] nvarchar(150) NULL,
    [A089] nvarchar(150) NULL,
    [A090] nvarchar(150) NULL,
    [A091] nvarchar(150) NULL,
    [A092] nvarchar(150) NULL,
    [A093] nvarchar(150) NULL,
    [A094] nvarchar(150) NULL,
    [A095] nvarchar(150) NULL,
    [A096] nvarchar(150) NULL,
    [A097] nvarchar(150) NULL,
    [A098] nvarchar(150) NULL,
    [A099] nvarchar(150) NULL,
    [A100] nvarchar(150) NULL,
    [A101] nvarchar(150) NULL,
    [A102] nvarchar(150) NULL,
    [A103] nvarchar(150) NULL,
    [A104] nvarchar(150) NULL,
    [A105] nvarchar(150) NULL,
    [A106] nvarchar(150) NULL,
    [A107] nvarchar(150) NULL,
    [A108] nvarchar(150) NULL,
    [A109] nvarchar(150) NULL,
    [A110] nvarchar(150) NULL,
    [A111] nvarchar(150) NULL,
    [A112] nvarchar(150) NULL,
    [A113] nvarchar(150) NULL,
    [A114] nvarchar(150) NULL,
    [A115] nvarchar(150) NULL,
    [A116] nvarchar(150) NULL,
    [A117] nvarchar(150) NULL,
    [A118] nvarchar(150) NULL,
    [A119] nvarchar(150) NULL,
    [A120] nvarchar(255) NULL,
    [A121] nvarchar(150) NULL,
    [A122] nvarchar(150) NULL,
    [A123] text NULL,
    [A124] text NULL,
    [A125] nvarchar(150) NULL,
    [A126] nvarchar(150) NULL,
    [A127] nvarchar(150) NULL,
    [A128] nvarchar(150) NULL,
    [A129] nvarchar(150) NULL,
    [A130] nvarchar(150) NULL,
    [A131] nvarchar(150) NULL,
    [A132] nvarchar(150) NULL,
    [A133] nvarchar(150) NULL,
    [A134] nvarchar(150) NULL,
    [A135] nvarchar(150) NULL,
    [A136] nvarchar(150) NULL,
    [A137] nvarchar(150) NULL,
    [A138] nvarchar(150) NULL,
    [A139] nvarchar(150) NULL,
    [A140] nvarchar(150) NULL,
    [A141] nvarchar(150) NULL,
    [A142] nvarchar(150) NULL,
    [A143] nvarchar(150) NULL,
    [A144] nvarchar(150) NULL,
    [A145] nvarchar(150) NULL,
    [A146] nvarchar(150) NULL,
    [A147] nvarchar(150) NULL,
    [A148] nvarchar(150) NULL,
    [A149] nvarchar(150) NULL,
    [A150] nvarchar(150) NULL,
    [A151] nvarchar(150) NULL,
    [A152] nvarchar(150) NULL,
    [A153] nvarchar(150) NULL,
    [A154] nvarchar(150) NULL,
    [A155] nvarchar(150) NULL,
    [A156] nvarchar(150) NULL,
    [A157] nvarchar(150) NULL,
    [A158] nvarchar(150) NULL,
    [A159] nvarchar(150) NULL,
    [A160] nvarchar(150) NULL,
    [A161] nvarchar(150) NULL,
    [A162] nvarchar(150) NULL,
    [A163] nvarchar(150) NULL,
    [A164] text NULL,
    [A165] text NULL,
    [A166] nvarchar(150) NULL,
    [A167] nvarchar(150) NULL,
    [A168] nvarchar(150) NULL,
    [A169] nvarchar(150) NULL,
    [A170] nvarchar(150) NULL,
    [A171] nvarchar(150) NULL,
    [A172] nvarchar(150) NULL,
    [A173] nvarchar(150) NULL,
    [A174] nvarchar(150) NULL,
    [A175] nvarchar(150) NULL,
    [A176] nvarchar(150) NULL,
    [A177] nvarchar(150) NULL,
    [A178] nvarchar(150) NULL,
    [A179] nvarchar(150) NULL,
    [A180] nvarchar(150) NULL,
    [A181] nvarchar(150) NULL,
    [A182] nvarchar(150) NULL,
    [A183] nvarchar(150) NULL,
    [A184] nvarchar(150) NULL,
    [A185] nvarchar(150) NULL,
    [A186] nvarchar(150) NULL,
    [A187] nvarchar(150) NULL,
    [A188] nvarchar(150) NULL,
    [A189] nvarchar(150) NULL,
    [A190] nvarchar(150) NULL,
    [A191] nvarchar(150) NULL,
    [A192] nvarchar(150) NULL,
    [A193] nvarchar(150) NULL,
    [A194] nvarchar(150) NULL,
    [A195] nvarchar(150) NULL,
    [A196] nvarchar(150) NULL,
    [A197] nvarchar(150) NULL,
    [A198] nvarchar(150) NULL,
    [A199] nvarchar(150) NULL,
    [A200] nvarchar(150) NULL,
    [A201] nvarchar(150) NULL,
    [A202] nvarchar(150) NULL,
    [A203] nvarchar(150) NULL,
    [A204] nvarchar(150) NULL,
    [A205] text NULL,
    [A206] text NULL,
    [A207] nvarchar(150) NULL,
    [A208] nvarchar(150) NULL,
    [A209] nvarchar(150) NULL,
    [A210] nvarchar(150) NULL,
    [A211] nvarchar(150) NULL,
    [A212] nvarchar(150) NULL,
    [A213] nvarchar(150) NULL,
    [A214] nvarchar(150) NULL,
    [A215] nvarchar(150) NULL,
    [A216] nvarchar(150) NULL,
    [A217] nvarchar(150) NULL,
    [A218] nvarchar(150) NULL,
    [A219] nvarchar(150) NULL,
    [A220] nvarchar(255) NULL,
    [A221] nvarchar(150) NULL,
    [A222] nvarchar(150) NULL,
    [A223] nvarchar(150) NULL,
    [A224] nvarchar(150) NULL,
    [A225] nvarchar(150) NULL,
    [A226] nvarchar(150) NULL,
    [A227] nvarchar(150) NULL,
    [A228] nvarchar(150) NULL,
    [A229] nvarchar(150) NULL,
    [A230] nvarchar(150) NULL,
    [A231] nvarchar(150) NULL,
    [A232] nvarchar(150) NULL,
    [A233] nvarchar(150) NULL,
    [A234] nvarchar(150) NULL,
    [A235] nvarchar(150) NULL,
    [A236] nvarchar(150) NULL,
    [A237] nvarchar(150) NULL,
    [A238] nvarchar(150) NULL,
    [A239] nvarchar(150) NULL,
    [A240] nvarchar(150) NULL,
    [A241] nvarchar(150) NULL,
    [A242] nvarchar(150) NULL,
    [A243] nvarchar(150) NULL,
    [A244] nvarchar(150) NULL,
    [A245] nvarchar(150) NULL,
    [A246] text NULL,
    [A247] text NULL,
    [A248] nvarchar(150) NULL,
    CONSTRAINT [PK_StoricoArticolo] PRIMARY KEY ([ID], [Release])
)
GO

CREATE TABLE [dbo].[EstensioneArticolo] (
    [ChiaveArticolo] nvarchar(50) NOT NULL,
    [E001] nvarchar(50) NULL,
    [E002] nvarchar(50) NULL,
    [E003] nvarchar(50) NULL,
    [E004] nvarchar(50) NULL,
    [E005] nvarchar(50) NULL,
    [E006] nvarchar(50) NULL,
    [E007] nvarchar(50) NULL,
    [E008] nvarchar(50) NULL,
    [E009] nvarchar(50) NULL,
    [E010] nvarchar(50) NULL,
    [Stato] nvarchar(50) NULL,
    CONSTRAINT [PK_EstensioneArticolo] PRIMARY KEY ([ChiaveArticolo])
)
GO

CREATE TABLE [dbo].[Allegati] (
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] datetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] datetime NULL,
    [Stato] nvarchar(50) NOT NULL,
    [ID] int IDENTITY(1,1) NOT NULL,
    [ChiaveArticolo] nvarchar(50) NOT NULL,
    [NomeDoc] nvarchar(255) NULL,
    [TipoDoc] nvarchar(255) NULL,
    [LinguaDoc] nvarchar(255) NULL,
    [RevisioneDoc] nvarchar(255) NULL,
    [PathDoc] nvarchar(255) NULL,
    [StatoDoc] float NULL,
    [Copie] int NULL,
    [Sequenza] int NULL,
    [Note] nvarchar(255) NULL,
    [NumeroDoc] nvarchar(50) NULL,
    CONSTRAINT [PK_Allegati] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[ProdRiga] (
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] smalldatetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] datetime NULL,
    [IDProduzione] int NULL,
    [ID] int NOT NULL,
    [ChiaveArticolo] nvarchar(50) NOT NULL,
    [Stato] int NULL,
    [R001] nvarchar(50) NULL,
    [R002] nvarchar(50) NULL,
    [R003] nvarchar(50) NULL,
    [R004] nvarchar(50) NULL,
    [R005] nvarchar(50) NULL,
    [R006] nvarchar(50) NULL,
    [R007] nvarchar(50) NULL,
    [R008] nvarchar(50) NULL,
    [R009] nvarchar(50) NULL,
    [R010] nvarchar(50) NULL,
    [R011] nvarchar(50) NULL,
    [R012] nvarchar(50) NULL,
    [R013] nvarchar(50) NULL,
    [R014] nvarchar(50) NULL,
    [R015] nvarchar(50) NULL,
    [R016] nvarchar(50) NULL,
    [R017] nvarchar(50) NULL,
    [R018] nvarchar(50) NULL,
    [R019] nvarchar(50) NULL,
    [R020] nvarchar(50) NULL,
    [R021] nvarchar(50) NULL,
    [R022] nvarchar(50) NULL,
    [R023] nvarchar(50) NULL,
    [R024] nvarchar(50) NULL,
    [R025] nvarchar(50) NULL,
    [R026] nvarchar(50) NULL,
    [R027] nvarchar(50) NULL,
    [R028] nvarchar(50) NULL,
    [R029] nvarchar(50) NULL,
    [R030] nvarchar(50) NULL,
    [R031] nvarchar(50) NULL,
    [R032] nvarchar(50) NULL,
    [R033] nvarchar(50) NULL,
    [R034] nvarchar(50) NULL,
    [R035] nvarchar(50) NULL,
    [R036] nvarchar(50) NULL,
    [R037] nvarchar(50) NULL,
    [R038] nvarchar(50) NULL,
    [R039] nvarchar(50) NULL,
    [R040] nvarchar(50) NULL,
    [R041] nvarchar(50) NULL,
    [R042] nvarchar(50) NULL,
    [R043] nvarchar(50) NULL,
    [R044] nvarchar(50) NULL,
    [R045] nvarchar(50) NULL,
    [R046] nvarchar(50) NULL,
    [R047] nvarchar(50) NULL,
    [R048] nvarchar(50) NULL,
    [R049] nvarchar(50) NULL,
    [R050] nvarchar(50) NULL,
    [R051] nvarchar(50) NULL,
    [R052] nvarchar(50) NULL,
    [R053] nvarchar(50) NULL,
    [R054] nvarchar(50) NULL,
    [R055] nvarchar(50) NULL,
    [R056] nvarchar(50) NULL,
    [R057] nvarchar(50) NULL,
    [R058] nvarchar(50) NULL,
    [R059] nvarchar(50) NULL,
    CONSTRAINT [PK_ProdRiga] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[ProdDettaglio] (
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] datetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] datetime NULL,
    [ID] int NOT NULL,
    [IDProduzioneRiga] int NULL,
    [D001] nvarchar(50) NULL,
    [D002] nvarchar(50) NULL,
    [D003] nvarchar(50) NULL,
    [D004] nvarchar(50) NULL,
    [D005] nvarchar(50) NULL,
    [D006] nvarchar(50) NULL,
    [D007] nvarchar(50) NULL,
    [D008] nvarchar(50) NULL,
    [D009] nvarchar(50) NULL,
    [D010] nvarchar(50) NULL,
    [D011] nvarchar(50) NULL,
    [D012] nvarchar(50) NULL,
    [D013] nvarchar(50) NULL,
    [D014] nvarchar(50) NULL,
    [D015] nvarchar(50) NULL,
    [D016] nvarchar(50) NULL,
    [D017] nvarchar(50) NULL,
    [D018] nvarchar(50) NULL,
    [D019] nvarchar(50) NULL,
    [D020] nvarchar(50) NULL,
    [D021] nvarchar(50) NULL,
    [D022] nvarchar(50) NULL,
    [D023] nvarchar(50) NULL,
    [D024] nvarchar(50) NULL,
    [D025] nvarchar(50) NULL,
    [D026] nvarchar(50) NULL,
    [D027] nvarchar(50) NULL,
    [D028] nvarchar(50) NULL,
    [D029] nvarchar(50) NULL,
    [D030] nvarchar(50) NULL,
    [D031] nvarchar(50) NULL,
    [D032] nvarchar(50) NULL,
    [D033] nvarchar(50) NULL,
    [D034] nvarchar(50) NULL,
    [D035] nvarchar(50) NULL,
    [D036] nvarchar(50) NULL,
    [D037] nvarchar(50) NULL,
    [D038] nvarchar(50) NULL,
    [D039] nvarchar(50) NULL,
    [D040] nvarchar(50) NULL,
    [D041] nvarchar(50) NULL,
    [D042] nvarchar(50) NULL,
    [D043] nvarchar(50) NULL,
    [D044] nvarchar(50) NULL,
    [D045] nvarchar(50) NULL,
    [D046] nvarchar(50) NULL,
    [D047] nvarchar(50) NULL,
    [D048] nvarchar(50) NULL,
    [D049] nvarchar(50) NULL,
    [D050] nvarchar(50) NULL,
    [D051] nvarchar(50) NULL,
    [D052] nvarchar(50) NULL,
    [D053] nvarchar(50) NULL,
    [D054] nvarchar(50) NULL,
    [D055] nvarchar(50) NULL,
    [D056] nvarchar(50) NULL,
    [D057] nvarchar(50) NULL,
    [D058] nvarchar(50) NULL,
    [D059] nvarchar(50) NULL,
    CONSTRAINT [PK_ProdDettaglio] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[ProdTestataInvio] (
    [IDStabilimento] nvarchar(50) NOT NULL,
    [IDProduzione] int NOT NULL,
    [TotRighe] int NOT NULL,
    [Anno] nvarchar(50) NOT NULL,
    [Settimana] nvarchar(50) NOT NULL,
    [Utente] nvarchar(50) NULL,
    [DataPrimoInvio] smalldatetime NULL,
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] smalldatetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] smalldatetime NULL,
    CONSTRAINT [PK_ProdTestataInvio] PRIMARY KEY ([IDStabilimento], [IDProduzione])
)
GO

CREATE TABLE [dbo].[PrintPDF] (
    [ID] int NOT NULL,
    [IDUtente] int NOT NULL,
    [P001] nvarchar(50) NULL,
    [P002] nvarchar(50) NULL,
    [P003] nvarchar(50) NULL,
    [P004] nvarchar(50) NULL,
    [P005] nvarchar(50) NULL,
    [P006] nvarchar(50) NULL,
    [P007] nvarchar(50) NULL,
    [P008] nvarchar(50) NULL,
    [P009] nvarchar(50) NULL,
    [P010] nvarchar(50) NULL,
    [P011] nvarchar(50) NULL,
    [P012] nvarchar(50) NULL,
    [P013] nvarchar(50) NULL,
    [P014] nvarchar(50) NULL,
    [P015] nvarchar(50) NULL,
    [P016] nvarchar(50) NULL,
    [P017] nvarchar(50) NULL,
    [P018] nvarchar(50) NULL,
    [P019] nvarchar(50) NULL,
    [P020] nvarchar(50) NULL,
    [P021] nvarchar(50) NULL,
    [P022] nvarchar(50) NULL,
    [P023] nvarchar(50) NULL,
    [P024] nvarchar(50) NULL,
    [P025] nvarchar(50) NULL,
    [P026] nvarchar(50) NULL,
    [P027] nvarchar(50) NULL,
    [P028] nvarchar(50) NULL,
    [P029] nvarchar(50) NULL,
    [P030] nvarchar(50) NULL,
    [P031] nvarchar(50) NULL,
    [P032] nvarchar(50) NULL,
    [P033] nvarchar(50) NULL,
    [P034] nvarchar(50) NULL,
    [P035] nvarchar(50) NULL,
    [P036] nvarchar(50) NULL,
    [P037] nvarchar(50) NULL,
    [P038] nvarchar(50) NULL,
    [P039] nvarchar(50) NULL,
    [P040] nvarchar(50) NULL,
    [P041] nvarchar(50) NULL,
    [P042] nvarchar(50) NULL,
    [P043] nvarchar(50) NULL,
    [P044] nvarchar(50) NULL,
    [P045] nvarchar(50) NULL,
    [P046] nvarchar(50) NULL,
    [P047] nvarchar(50) NULL,
    [P048] nvarchar(50) NULL,
    [P049] nvarchar(50) NULL,
    [P050] nvarchar(50) NULL,
    [P051] nvarchar(50) NULL,
    [P052] nvarchar(50) NULL,
    [P053] nvarchar(50) NULL,
    [P054] nvarchar(50) NULL,
    [P055] nvarchar(50) NULL,
    [P056] nvarchar(50) NULL,
    [P057] nvarchar(50) NULL,
    [P058] nvarchar(50) NULL,
    [P059] nvarchar(50) NULL,
    [P060] nvarchar(50) NULL,
    [P061] nvarchar(50) NULL,
    [P062] nvarchar(50) NULL,
    [P063] nvarchar(50) NULL,
    [P064] nvarchar(50) NULL,
    [P065] nvarchar(50) NULL,
    [P066] nvarchar(50) NULL,
    [P067] nvarchar(50) NULL,
    [P068] nvarchar(50) NULL,
    [P069] nvarchar(50) NULL,
    [P070] nvarchar(50) NULL,
    [P071] nvarchar(50) NULL,
    [P072] nvarchar(50) NULL,
    [P073] nvarchar(50) NULL,
    [P074] nvarchar(50) NULL,
    [P075] nvarchar(50) NULL,
    [P076] nvarchar(50) NULL,
    [P077] nvarchar(50) NULL,
    [P078] nvarchar(50) NULL,
    [P079] nvarchar(50) NULL,
    [P080] nvarchar(50) NULL,
    [P081] nvarchar(50) NULL,
    [P082] nvarchar(50) NULL,
    [P083] nvarchar(50) NULL,
    [P084] nvarchar(50) NULL,
    [P085] nvarchar(50) NULL,
    [P086] nvarchar(50) NULL,
    [P087] nvarchar(50) NULL,
    [P088] nvarchar(50) NULL,
    [P089] nvarchar(50) NULL,
    [P090] nvarchar(50) NULL,
    [P091] nvarchar(50) NULL,
    [P092] nvarchar(50) NULL,
    [P093] nvarchar(50) NULL,
    [P094] nvarchar(50) NULL,
    [P095] nvarchar(50) NULL,
    [P096] nvarchar(50) NULL,
    [P097] nvarchar(50) NULL,
    [P098] nvarchar(50) NULL,
    [P099] nvarchar(50) NULL,
    [P100] nvarchar(50) NULL,
    [P101] nvarchar(50) NULL,
    [P102] nvarchar(50) NULL,
    [P103] nvarchar(50) NULL,
    [P104] nvarchar(50) NULL,
    [P105] nvarchar(50) NULL,
    [P106] nvarchar(50) NULL,
    [P107] nvarchar(50) NULL,
    [P108] nvarchar(50) NULL,
    [P109] nvarchar(50) NULL,
    [P110] nvarchar(50) NULL,
    [P111] nvarchar(50) NULL,
    [P112] nvarchar(50) NULL,
    [P113] nvarchar(50) NULL,
    [P114] nvarchar(50) NULL,
    [P115] nvarchar(50) NULL,
    [P116] nvarchar(50) NULL,
    [P117] nvarchar(50) NULL,
    [P118] nvarchar(50) NULL,
    [P119] nvarchar(50) NULL,
    [P120] nvarchar(50) NULL,
    [P121] nvarchar(50) NULL,
    [P122] nvarchar(50) NULL,
    [P123] nvarchar(50) NULL,
    [P124] nvarchar(50) NULL,
    [P125] nvarchar(50) NULL,
    [P126] nvarchar(50) NULL,
    [P127] nvarchar(50) NULL,
    [P128] nvarchar(50) NULL,
    [P129] nvarchar(50) NULL,
    [P130] nvarchar(50) NULL,
    [P131] nvarchar(50) NULL,
    [P132] nvarchar(50) NULL,
    [P133] nvarchar(50) NULL,
    [P134] nvarchar(50) NULL,
    [P135] nvarchar(50) NULL,
    [P136] nvarchar(50) NULL,
    [P137] nvarchar(50) NULL,
    [P138] nvarchar(50) NULL,
    [P139] nvarchar(50) NULL,
    [P140] nvarchar(50) NULL,
    [P141] nvarchar(50) NULL,
    [P142] nvarchar(50) NULL,
    [P143] nvarchar(50) NULL,
    [P144] nvarchar(50) NULL,
    [P145] nvarchar(50) NULL,
    [P146] nvarchar(50) NULL,
    [P147] nvarchar(50) NULL,
    [P148] nvarchar(50) NULL,
    [P149] nvarchar(50) NULL,
    [P150] nvarchar(50) NULL,
    [P151] nvarchar(50) NULL,
    [P152] nvarchar(50) NULL,
    [P153] nvarchar(50) NULL,
    [P154] nvarchar(50) NULL,
    [P155] nvarchar(50) NULL,
    [P156] nvarchar(50) NULL,
    [P157] nvarchar(50) NULL,
    [P158] nvarchar(50) NULL,
    [P159] nvarchar(50) NULL,
    [P160] nvarchar(50) NULL,
    [P161] nvarchar(50) NULL,
    [P162] nvarchar(50) NULL,
    [P163] nvarchar(50) NULL,
    [P164] nvarchar(50) NULL,
    [P165] nvarchar(50) NULL,
    [P166] nvarchar(50) NULL,
    [P167] nvarchar(50) NULL,
    [P168] nvarchar(50) NULL,
    [P169] nvarchar(50) NULL,
    [P170] nvarchar(50) NULL,
    [P171] nvarchar(50) NULL,
    [P172] nvarchar(50) NULL,
    [P173] nvarchar(50) NULL,
    [P174] nvarchar(50) NULL,
    [P175] nvarchar(50) NULL,
    [P176] nvarchar(50) NULL,
    [P177] nvarchar(50) NULL,
    [P178] nvarchar(50) NULL,
    [P179] nvarchar(50) NULL,
    [P180] nvarchar(50) NULL,
    [P181] nvarchar(50) NULL,
    [P182] nvarchar(50) NULL,
    [P183] nvarchar(50) NULL,
    [P184] nvarchar(50) NULL,
    [P185] nvarchar(50) NULL,
    [P186] nvarchar(50) NULL,
    [P187] nvarchar(50) NULL,
    [P188] nvarchar(50) NULL,
    [P189] nvarchar(50) NULL,
    [P190] nvarchar(50) NULL,
    [P191] nvarchar(50) NULL,
    [P192] nvarchar(50) NULL,
    [P193] nvarchar(50) NULL,
    [P194] nvarchar(50) NULL,
    [P195] nvarchar(50) NULL,
    [P196] nvarchar(50) NULL,
    [P197] nvarchar(50) NULL,
    [P198] nvarchar(50) NULL,
    [P199] nvarchar(50) NULL,
    CONSTRAINT [PK_PrintPDF] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[PrintImmagine] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [Campo] nchar(10) NOT NULL,
    [Layout] int NOT NULL,
    [Posizione] int NOT NULL,
    [Alternativa] nvarchar(100) NULL,
    [Sinistra] int NOT NULL,
    [Sotto] int NOT NULL,
    [Larghezza] int NOT NULL,
    [Altezza] int NOT NULL,
    [Scala] int NOT NULL,
    [Rotazione] int NOT NULL,
    [Note1] nvarchar(100) NULL,
    [Note2] nvarchar(100) NULL,
    CONSTRAINT [PK_PrintImmagine] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[ModuliPDF] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [Modulo] nvarchar(50) NOT NULL,
    [PathPDF] nvarchar(255) NULL,
    [DatiPDF] image NULL,
    [Formato] nvarchar(5) NULL,
    [Note] nvarchar(255) NULL,
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] datetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] datetime NULL,
    CONSTRAINT [PK_ModuliPDF] PRIMARY KEY ([ID])
)
GO

CREATE TABLE [dbo].[MappaModuli] (
    [ID] int NOT NULL,
    [CampoModulo] nvarchar(50) NOT NULL,
    [CampoInterno] nvarchar(50) NULL,
    CONSTRAINT [PK_MappaModuli] PRIMARY KEY ([ID], [CampoModulo])
)
GO

CREATE TABLE [dbo].[GestionaleModuli] (
    [IDModulo] nvarchar(50) NOT NULL,
    [IDStabilimento] nvarchar(50) NOT NULL,
    [CodiceSemplice] nvarchar(50) NOT NULL,
    [CodiceConKit] nvarchar(50) NOT NULL,
    CONSTRAINT [PK_GestionaleModuli] PRIMARY KEY ([IDModulo], [IDStabilimento])
)
GO

CREATE TABLE [dbo].[GestionaleKit] (
    [IDStabilimento] nvarchar(50) NOT NULL,
    [CodiceKitCliente] nvarchar(50) NOT NULL,
    [CodiceKit] nvarchar(50) NOT NULL,
    [CodiceKitInEsaurimento] nvarchar(50) NULL,
    CONSTRAINT [PK_GestionaleKit] PRIMARY KEY ([IDStabilimento], [CodiceKitCliente])
)
GO

CREATE TABLE [dbo].[GestionaleStabilimento] (
    [IDStabilimento] nvarchar(50) NOT NULL,
    [CodiceGestionale] nvarchar(50) NOT NULL,
    [PathFile] nvarchar(50) NOT NULL,
    [TipoOrdine] nvarchar(50) NOT NULL,
    CONSTRAINT [PK_GestionaleStabilimento] PRIMARY KEY ([IDStabilimento])
)
GO

CREATE TABLE [dbo].[GestioneLineeProd] (
    [UserIns] nvarchar(50) NOT NULL,
    [DataIns] datetime NOT NULL,
    [UserMod] nvarchar(50) NULL,
    [DataMod] datetime NULL,
    [Stabilimento] nvarchar(50) NOT NULL,
    [Linea] nvarchar(50) NOT NULL,
    [stampaSchemi] bit NULL,
    CONSTRAINT [PK_GestioneLineeProd] PRIMARY KEY ([Stabilimento], [Linea])
)
GO

CREATE TABLE [dbo].[Matricole] (
    [ChiaveArticolo] nvarchar(50) NULL,
    [NumeroSettimana] int NULL,
    [Anno] nvarchar(4) NULL,
    [Contatore] int NULL
)
GO

-- Counters handed out by getContatore (one row per counter name, e.g. Produzione).
CREATE TABLE [dbo].[Contatori] (
    [Tabella] nvarchar(50) NOT NULL,
    [Contatore] int NOT NULL,
    CONSTRAINT [PK_Contatori] PRIMARY KEY ([Tabella])
)
GO

-- ---------------------------------------------------------------------------------------------
-- Staging tables of the article master-data import: the site fills them, and the import managers
-- (Dranetro, Velvoro) run SQLscript\import.sql and SQLscript\importAllegati.sql, which bring
-- their rows into Articolo and Allegati.
-- ---------------------------------------------------------------------------------------------
CREATE TABLE [dbo].[ImportArticolo] (
    [ChiaveArticolo] nvarchar(150) NOT NULL,
    [CodiceBase] nvarchar(150) NULL,
    [ArticoloPadre] nvarchar(150) NULL,
    [Speciale] bit NULL,
    [A001] nvarchar(150) NULL,
    [A002] nvarchar(150) NULL,
    [A003] nvarchar(150) NULL,
    [A004] nvarchar(150) NULL,
    [A005] nvarchar(150) NULL,
    [A006] nvarchar(150) NULL,
    [A007] nvarchar(150) NULL,
    [A008] nvarchar(150) NULL,
    [A009] nvarchar(150) NULL,
    [A010] nvarchar(150) NULL,
    [A011] nvarchar(150) NULL,
    [A012] nvarchar(150) NULL,
    [A013] nvarchar(150) NULL,
    [A014] nvarchar(150) NULL,
    [A015] nvarchar(150) NULL,
    [A016] nvarchar(150) NULL,
    [A017] nvarchar(150) NULL,
    [A018] nvarchar(150) NULL,
    [A019] nvarchar(150) NULL,
    [A020] nvarchar(150) NULL,
    [A021] nvarchar(150) NULL,
    [A022] nvarchar(150) NULL,
    [A023] nvarchar(150) NULL,
    [A024] nvarchar(150) NULL,
    [A025] nvarchar(150) NULL,
    [A026] nvarchar(150) NULL,
    [A027] nvarchar(150) NULL,
    [A028] nvarchar(150) NULL,
    [A029] nvarchar(150) NULL,
    [A030] nvarchar(150) NULL,
    [A031] nvarchar(150) NULL,
    [A032] nvarchar(150) NULL,
    [A033] nvarchar(150) NULL,
    [A034] nvarchar(150) NULL,
    [A035] nvarchar(150) NULL,
    [A036] nvarchar(150) NULL,
    [A037] nvarchar(150) NULL,
    [A038] nvarchar(150) NULL,
    [A039] nvarchar(150) NULL,
    [A040] nvarchar(150) NULL,
    [A041] text NULL,
    [A042] text NULL,
    [A043] nvarchar(150) NULL,
    [A044] nvarchar(150) NULL,
    [A045] nvarchar(150) NULL,
    [A046] nvarchar(150) NULL,
    [A047] nvarchar(150) NULL,
    [A048] nvarchar(150) NULL,
    [A049] nvarchar(150) NULL,
    [A050] nvarchar(150) NULL,
    [A051] nvarchar(150) NULL,
    [A052] nvarchar(150) NULL,
    [A053] nvarchar(150) NULL,
    [A054] nvarchar(150) NULL,
    [A055] nvarchar(150) NULL,
    [A056] nvarchar(150) NULL,
    [A057] nvarchar(150) NULL,
    [A058] nvarchar(150) NULL,
    [A059] nvarchar(150) NULL,
    [A060] nvarchar(150) NULL,
    [A061] nvarchar(150) NULL,
    [A062] nvarchar(150) NULL,
    [A063] nvarchar(150) NULL,
    [A064] nvarchar(150) NULL,
    [A065] nvarchar(150) NULL,
    [A066] nvarchar(150) NULL,
    [A067] nvarchar(150) NULL,
    [A068] nvarchar(150) NULL,
    [A069] nvarchar(150) NULL,
    [A070] nvarchar(150) NULL,
    [A071] nvarchar(150) NULL,
    [A072] nvarchar(150) NULL,
    [A073] nvarchar(150) NULL,
    [A074] nvarchar(150) NULL,
    [A075] nvarchar(150) NULL,
    [A076] nvarchar(150) NULL,
    [A077] nvarchar(150) NULL,
    [A078] nvarchar(150) NULL,
    [A079] nvarchar(150) NULL,
    [A080] nvarchar(150) NULL,
    [A081] nvarchar(150) NULL,
    [A082] text NULL,
    [A083] text NULL,
    [A084] nvarchar(150) NULL,
    [A085] nvarchar(150) NULL,
    [A086] nvarchar(150) NULL,
    [A087] nvarchar(150) NULL,
    [A088] nvarchar(150) NULL,
    [A089] nvarchar(150) NULL,
    [A090] nvarchar(150) NULL,
    [A091] nvarchar(150) NULL,
    [A092] nvarchar(150) NULL,
    [A093] nvarchar(150) NULL,
    [A094] nvarchar(150) NULL,
    [A095] nvarchar(150) NULL,
    [A096] nvarchar(150) NULL,
    [A097] nvarchar(150) NULL,
    [A098] nvarchar(150) NULL,
    [A099] nvarchar(150) NULL,
    [A100] nvarchar(150) NULL,
    [A101] nvarchar(150) NULL,
    [A102] nvarchar(150) NULL,
    [A103] nvarchar(150) NULL,
    [A104] nvarchar(150) NULL,
    [A105] nvarchar(150) NULL,
    [A106] nvarchar(150) NULL,
    [A107] nvarchar(150) NULL,
    [A108] nvarchar(150) NULL,
    [A109] nvarchar(150) NULL,
    [A110] nvarchar(150) NULL,
    [A111] nvarchar(150) NULL,
    [A112] nvarchar(150) NULL,
    [A113] nvarchar(150) NULL,
    [A114] nvarchar(150) NULL,
    [A115] nvarchar(150) NULL,
    [A116] nvarchar(150) NULL,
    [A117] nvarchar(150) NULL,
    [A118] nvarchar(150) NULL,
    [A119] nvarchar(150) NULL,
    [A120] nvarchar(255) NULL,
    [A121] nvarchar(150) NULL,
    [A122] nvarchar(150) NULL,
    [A123] text NULL,
    [A124] text NULL,
    [A125] nvarchar(150) NULL,
    [A126] nvarchar(150) NULL,
    [A127] nvarchar(150) NULL,
    [A128] nvarchar(150) NULL,
    [A129] nvarchar(150) NULL,
    [A130] nvarchar(150) NULL,
    [A131] nvarchar(150) NULL,
    [A132] nvarchar(150) NULL,
    [A133] nvarchar(150) NULL,
    [A134] nvarchar(150) NULL,
    [A135] nvarchar(150) NULL,
    [A136] nvarchar(150) NULL,
    [A137] nvarchar(150) NULL,
    [A138] nvarchar(150) NULL,
    [A139] nvarchar(150) NULL,
    [A140] nvarchar(150) NULL,
    [A141] nvarchar(150) NULL,
    [A142] nvarchar(150) NULL,
    [A143] nvarchar(150) NULL,
    [A144] nvarchar(150) NULL,
    [A145] nvarchar(150) NULL,
    [A146] nvarchar(150) NULL,
    [A147] nvarchar(150) NULL,
    [A148] nvarchar(150) NULL,
    [A149] nvarchar(150) NULL,
    [A150] nvarchar(150) NULL,
    [A151] nvarchar(150) NULL,
    [A152] nvarchar(150) NULL,
    [A153] nvarchar(150) NULL,
    [A154] nvarchar(150) NULL,
    [A155] nvarchar(150) NULL,
    [A156] nvarchar(150) NULL,
    [A157] nvarchar(150) NULL,
    [A158] nvarchar(150) NULL,
    [A159] nvarchar(150) NULL,
    [A160] nvarchar(150) NULL,
    [A161] nvarchar(150) NULL,
    [A162] nvarchar(150) NULL,
    [A163] nvarchar(150) NULL,
    [A164] text NULL,
    [A165] text NULL,
    [A166] nvarchar(150) NULL,
    [A167] nvarchar(150) NULL,
    [A168] nvarchar(150) NULL,
    [A169] nvarchar(150) NULL,
    [A170] nvarchar(150) NULL,
    [A171] nvarchar(150) NULL,
    [A172] nvarchar(150) NULL,
    [A173] nvarchar(150) NULL,
    [A174] nvarchar(150) NULL,
    [A175] nvarchar(150) NULL,
    [A176] nvarchar(150) NULL,
    [A177] nvarchar(150) NULL,
    [A178] nvarchar(150) NULL,
    [A179] nvarchar(150) NULL,
    [A180] nvarchar(150) NULL,
    [A181] nvarchar(150) NULL,
    [A182] nvarchar(150) NULL,
    [A183] nvarchar(150) NULL,
    [A184] nvarchar(150) NULL,
    [A185] nvarchar(150) NULL,
    [A186] nvarchar(150) NULL,
    [A187] nvarchar(150) NULL,
    [A188] nvarchar(150) NULL,
    [A189] nvarchar(150) NULL,
    [A190] nvarchar(150) NULL,
    [A191] nvarchar(150) NULL,
    [A192] nvarchar(150) NULL,
    [A193] nvarchar(150) NULL,
    [A194] nvarchar(150) NULL,
    [A195] nvarchar(150) NULL,
    [A196] nvarchar(150) NULL,
    [A197] nvarchar(150) NULL,
    [A198] nvarchar(150) NULL,
    [A199] nvarchar(150) NULL,
    [A200] nvarchar(150) NULL,
    [A201] nvarchar(150) NULL,
    [A202] nvarchar(150) NULL,
    [A203] nvarchar(150) NULL,
    [A204] nvarchar(150) NULL,
    [A205] text NULL,
    [A206] text NULL,
    [A207] nvarchar(150) NULL,
    [A208] nvarchar(150) NULL,
    [A209] nvarchar(150) NULL,
    [A210] nvarchar(150) NULL,
    [A211] nvarchar(150) NULL,
    [A212] nvarchar(150) NULL,
    [A213] nvarchar(150) NULL,
    [A214] nvarchar(150) NULL,
    [A215] nvarchar(150) NULL,
    [A216] nvarchar(150) NULL,
    [A217] nvarchar(150) NULL,
    [A218] nvarchar(150) NULL,
    [A219] nvarchar(150) NULL,
    [A220] nvarchar(255) NULL,
    [A221] nvarchar(150) NULL,
    [A222] nvarchar(150) NULL,
    [A223] nvarchar(150) NULL,
    [A224] nvarchar(150) NULL,
    [A225] nvarchar(150) NULL,
    [A226] nvarchar(150) NULL,
    [A227] nvarchar(150) NULL,
    [A228] nvarchar(150) NULL,
    [A229] nvarchar(150) NULL,
    [A230] nvarchar(150) NULL,
    [A231] nvarchar(150) NULL,
    [A232] nvarchar(150) NULL,
    [A233] nvarchar(150) NULL,
    [A234] nvarchar(150) NULL,
    [A235] nvarchar(150) NULL,
    [A236] nvarchar(150) NULL,
    [A237] nvarchar(150) NULL,
    [A238] nvarchar(150) NULL,
    [A239] nvarchar(150) NULL,
    [A240] nvarchar(150) NULL,
    [A241] nvarchar(150) NULL,
    [A242] nvarchar(150) NULL,
    [A243] nvarchar(150) NULL,
    [A244] nvarchar(150) NULL,
    [A245] nvarchar(150) NULL,
    [A246] text NULL,
    [A247] text NULL,
    [A248] nvarchar(150) NULL,
    CONSTRAINT [PK_ImportArticolo] PRIMARY KEY ([ChiaveArticolo])
)
GO

CREATE TABLE [dbo].[ImportAllegati] (
    [ID] int IDENTITY(1,1) NOT NULL,
    [ChiaveArticolo] nvarchar(50) NOT NULL,
    [NomeDoc] nvarchar(255) NULL,
    [TipoDoc] nvarchar(255) NULL,
    [LinguaDoc] nvarchar(255) NULL,
    [RevisioneDoc] nvarchar(255) NULL,
    [PathDoc] nvarchar(255) NULL,
    [StatoDoc] float NULL,
    [Copie] int NULL,
    [Sequenza] int NULL,
    [Note] nvarchar(255) NULL,
    [NumeroDoc] nvarchar(50) NULL,
    CONSTRAINT [PK_ImportAllegati] PRIMARY KEY ([ID])
)
GO

-- Export table filled by SQLscript\ExportSQL.sql (TipoEsportazione SCRIPTSQL): the PrintPDF rows
-- of the last run of each user, with the time of the export.
CREATE TABLE [dbo].[EsportazionePrintPDF] (
    [ID] int NOT NULL,
    [IDUtente] int NOT NULL,
    [DataEsportazione] datetime NOT NULL,
    [P001] nvarchar(50) NULL,
    [P002] nvarchar(50) NULL,
    [P003] nvarchar(50) NULL,
    [P004] nvarchar(50) NULL,
    [P005] nvarchar(50) NULL,
    [P006] nvarchar(50) NULL,
    [P007] nvarchar(50) NULL,
    [P008] nvarchar(50) NULL,
    [P009] nvarchar(50) NULL,
    [P010] nvarchar(50) NULL,
    [P011] nvarchar(50) NULL,
    [P012] nvarchar(50) NULL,
    [P013] nvarchar(50) NULL,
    [P014] nvarchar(50) NULL,
    [P015] nvarchar(50) NULL,
    [P016] nvarchar(50) NULL,
    [P017] nvarchar(50) NULL,
    [P018] nvarchar(50) NULL,
    [P019] nvarchar(50) NULL,
    [P020] nvarchar(50) NULL,
    [P021] nvarchar(50) NULL,
    [P022] nvarchar(50) NULL,
    [P023] nvarchar(50) NULL,
    [P024] nvarchar(50) NULL,
    [P025] nvarchar(50) NULL,
    [P026] nvarchar(50) NULL,
    [P027] nvarchar(50) NULL,
    [P028] nvarchar(50) NULL,
    [P029] nvarchar(50) NULL,
    [P030] nvarchar(50) NULL,
    [P031] nvarchar(50) NULL,
    [P032] nvarchar(50) NULL,
    [P033] nvarchar(50) NULL,
    [P034] nvarchar(50) NULL,
    [P035] nvarchar(50) NULL,
    [P036] nvarchar(50) NULL,
    [P037] nvarchar(50) NULL,
    [P038] nvarchar(50) NULL,
    [P039] nvarchar(50) NULL,
    [P040] nvarchar(50) NULL,
    [P041] nvarchar(50) NULL,
    [P042] nvarchar(50) NULL,
    [P043] nvarchar(50) NULL,
    [P044] nvarchar(50) NULL,
    [P045] nvarchar(50) NULL,
    [P046] nvarchar(50) NULL,
    [P047] nvarchar(50) NULL,
    [P048] nvarchar(50) NULL,
    [P049] nvarchar(50) NULL,
    [P050] nvarchar(50) NULL,
    [P051] nvarchar(50) NULL,
    [P052] nvarchar(50) NULL,
    [P053] nvarchar(50) NULL,
    [P054] nvarchar(50) NULL,
    [P055] nvarchar(50) NULL,
    [P056] nvarchar(50) NULL,
    [P057] nvarchar(50) NULL,
    [P058] nvarchar(50) NULL,
    [P059] nvarchar(50) NULL,
    [P060] nvarchar(50) NULL,
    [P061] nvarchar(50) NULL,
    [P062] nvarchar(50) NULL,
    [P063] nvarchar(50) NULL,
    [P064] nvarchar(50) NULL,
    [P065] nvarchar(50) NULL,
    [P066] nvarchar(50) NULL,
    [P067] nvarchar(50) NULL,
    [P068] nvarchar(50) NULL,
    [P069] nvarchar(50) NULL,
    [P070] nvarchar(50) NULL,
    [P071] nvarchar(50) NULL,
    [P072] nvarchar(50) NULL,
    [P073] nvarchar(50) NULL,
    [P074] nvarchar(50) NULL,
    [P075] nvarchar(50) NULL,
    [P076] nvarchar(50) NULL,
    [P077] nvarchar(50) NULL,
    [P078] nvarchar(50) NULL,
    [P079] nvarchar(50) NULL,
    [P080] nvarchar(50) NULL,
    [P081] nvarchar(50) NULL,
    [P082] nvarchar(50) NULL,
    [P083] nvarchar(50) NULL,
    [P084] nvarchar(50) NULL,
    [P085] nvarchar(50) NULL,
    [P086] nvarchar(50) NULL,
    [P087] nvarchar(50) NULL,
    [P088] nvarchar(50) NULL,
    [P089] nvarchar(50) NULL,
    [P090] nvarchar(50) NULL,
    [P091] nvarchar(50) NULL,
    [P092] nvarchar(50) NULL,
    [P093] nvarchar(50) NULL,
    [P094] nvarchar(50) NULL,
    [P095] nvarchar(50) NULL,
    [P096] nvarchar(50) NULL,
    [P097] nvarchar(50) NULL,
    [P098] nvarchar(50) NULL,
    [P099] nvarchar(50) NULL,
    [P100] nvarchar(50) NULL,
    [P101] nvarchar(50) NULL,
    [P102] nvarchar(50) NULL,
    [P103] nvarchar(50) NULL,
    [P104] nvarchar(50) NULL,
    [P105] nvarchar(50) NULL,
    [P106] nvarchar(50) NULL,
    [P107] nvarchar(50) NULL,
    [P108] nvarchar(50) NULL,
    [P109] nvarchar(50) NULL,
    [P110] nvarchar(50) NULL,
    [P111] nvarchar(50) NULL,
    [P112] nvarchar(50) NULL,
    [P113] nvarchar(50) NULL,
    [P114] nvarchar(50) NULL,
    [P115] nvarchar(50) NULL,
    [P116] nvarchar(50) NULL,
    [P117] nvarchar(50) NULL,
    [P118] nvarchar(50) NULL,
    [P119] nvarchar(50) NULL,
    [P120] nvarchar(50) NULL,
    [P121] nvarchar(50) NULL,
    [P122] nvarchar(50) NULL,
    [P123] nvarchar(50) NULL,
    [P124] nvarchar(50) NULL,
    [P125] nvarchar(50) NULL,
    [P126] nvarchar(50) NULL,
    [P127] nvarchar(50) NULL,
    [P128] nvarchar(50) NULL,
    [P129] nvarchar(50) NULL,
    [P130] nvarchar(50) NULL,
    [P131] nvarchar(50) NULL,
    [P132] nvarchar(50) NULL,
    [P133] nvarchar(50) NULL,
    [P134] nvarchar(50) NULL,
    [P135] nvarchar(50) NULL,
    [P136] nvarchar(50) NULL,
    [P137] nvarchar(50) NULL,
    [P138] nvarchar(50) NULL,
    [P139] nvarchar(50) NULL,
    [P140] nvarchar(50) NULL,
    [P141] nvarchar(50) NULL,
    [P142] nvarchar(50) NULL,
    [P143] nvarchar(50) NULL,
    [P144] nvarchar(50) NULL,
    [P145] nvarchar(50) NULL,
    [P146] nvarchar(50) NULL,
    [P147] nvarchar(50) NULL,
    [P148] nvarchar(50) NULL,
    [P149] nvarchar(50) NULL,
    [P150] nvarchar(50) NULL,
    [P151] nvarchar(50) NULL,
    [P152] nvarchar(50) NULL,
    [P153] nvarchar(50) NULL,
    [P154] nvarchar(50) NULL,
    [P155] nvarchar(50) NULL,
    [P156] nvarchar(50) NULL,
    [P157] nvarchar(50) NULL,
    [P158] nvarchar(50) NULL,
    [P159] nvarchar(50) NULL,
    [P160] nvarchar(50) NULL,
    [P161] nvarchar(50) NULL,
    [P162] nvarchar(50) NULL,
    [P163] nvarchar(50) NULL,
    [P164] nvarchar(50) NULL,
    [P165] nvarchar(50) NULL,
    [P166] nvarchar(50) NULL,
    [P167] nvarchar(50) NULL,
    [P168] nvarchar(50) NULL,
    [P169] nvarchar(50) NULL,
    [P170] nvarchar(50) NULL,
    [P171] nvarchar(50) NULL,
    [P172] nvarchar(50) NULL,
    [P173] nvarchar(50) NULL,
    [P174] nvarchar(50) NULL,
    [P175] nvarchar(50) NULL,
    [P176] nvarchar(50) NULL,
    [P177] nvarchar(50) NULL,
    [P178] nvarchar(50) NULL,
    [P179] nvarchar(50) NULL,
    [P180] nvarchar(50) NULL,
    [P181] nvarchar(50) NULL,
    [P182] nvarchar(50) NULL,
    [P183] nvarchar(50) NULL,
    [P184] nvarchar(50) NULL,
    [P185] nvarchar(50) NULL,
    [P186] nvarchar(50) NULL,
    [P187] nvarchar(50) NULL,
    [P188] nvarchar(50) NULL,
    [P189] nvarchar(50) NULL,
    [P190] nvarchar(50) NULL,
    [P191] nvarchar(50) NULL,
    [P192] nvarchar(50) NULL,
    [P193] nvarchar(50) NULL,
    [P194] nvarchar(50) NULL,
    [P195] nvarchar(50) NULL,
    [P196] nvarchar(50) NULL,
    [P197] nvarchar(50) NULL,
    [P198] nvarchar(50) NULL,
    [P199] nvarchar(50) NULL,
    CONSTRAINT [PK_EsportazionePrintPDF] PRIMARY KEY ([IDUtente], [ID])
)
GO

-- ---------------------------------------------------------------------------------------------
-- Stored procedures mapped by the data contexts (stickerDBDataContext, ModuliPDFDataContext,
-- TraduzioniDataContext, ImportAnagraficaDataContext, ContatoriMatricoleDataContext,
-- EditArticoliDataContext). Integer-returning mappings read the RETURN value; ISingleResult
-- mappings read the SELECT; ByRef parameters are OUTPUT parameters.
-- The PrintPDF column of a role (production, line, year, week, plant, template) is the one whose
-- TraduzioneCampo label (table PrintPDF) is the role's default label: IDProduzione, Linea, Anno,
-- Settimana, Numero Stabilimento, Etichetta.
-- ---------------------------------------------------------------------------------------------

-- Next value of the counter named @tabella (1 on first use), e.g. getContatore('Produzione').
CREATE PROCEDURE [dbo].[getContatore]
    @tabella nvarchar(50)
AS
BEGIN
    DECLARE @valore int
    IF NOT EXISTS (SELECT Tabella FROM dbo.Contatori WHERE Tabella = @tabella)
        INSERT INTO dbo.Contatori (Tabella, Contatore) VALUES (@tabella, 0)
    UPDATE dbo.Contatori SET Contatore = Contatore + 1 WHERE Tabella = @tabella
    SELECT @valore = Contatore FROM dbo.Contatori WHERE Tabella = @tabella
    RETURN @valore
END
GO

-- Label of a field (NULL when the field has no translation in that language).
CREATE PROCEDURE [dbo].[getTraduzioneCampo]
    @Tabella nvarchar(50),
    @Campo nvarchar(50),
    @Lingua nvarchar(50),
    @Traduzione nvarchar(50) OUTPUT
AS
BEGIN
    SET @Traduzione = NULL
    SELECT @Traduzione = Traduzione FROM dbo.TraduzioneCampo
     WHERE Tabella = @Tabella AND Campo = @Campo AND Lingua = @Lingua
    RETURN 0
END
GO

-- Field that carries a label (NULL when no field has it).
CREATE PROCEDURE [dbo].[getCampoTraduzione]
    @Tabella nvarchar(50),
    @Traduzione nvarchar(50),
    @Lingua nvarchar(50),
    @Campo nvarchar(50) OUTPUT
AS
BEGIN
    SET @Campo = NULL
    SELECT @Campo = MIN(Campo) FROM dbo.TraduzioneCampo
     WHERE Tabella = @Tabella AND Traduzione = @Traduzione AND Lingua = @Lingua
    RETURN 0
END
GO

-- Reserves @NumeroDiMatricole serial numbers for article/week/year and returns the first one.
-- Matricole.Contatore holds the next serial to hand out (1 for a new article/week/year).
CREATE PROCEDURE [dbo].[getMatricola]
    @ChiaveArticolo nvarchar(50),
    @NumeroSettimana int,
    @Anno nvarchar(4),
    @NumeroDiMatricole int
AS
BEGIN
    DECLARE @prima int
    IF NOT EXISTS (SELECT ChiaveArticolo FROM dbo.Matricole
                    WHERE ChiaveArticolo = @ChiaveArticolo AND NumeroSettimana = @NumeroSettimana AND Anno = @Anno)
        INSERT INTO dbo.Matricole (ChiaveArticolo, NumeroSettimana, Anno, Contatore)
        VALUES (@ChiaveArticolo, @NumeroSettimana, @Anno, 1)
    SELECT @prima = ISNULL(Contatore, 1) FROM dbo.Matricole
     WHERE ChiaveArticolo = @ChiaveArticolo AND NumeroSettimana = @NumeroSettimana AND Anno = @Anno
    UPDATE dbo.Matricole SET Contatore = @prima + ISNULL(@NumeroDiMatricole, 0)
     WHERE ChiaveArticolo = @ChiaveArticolo AND NumeroSettimana = @NumeroSettimana AND Anno = @Anno
    RETURN @prima
END
GO

-- Moves the counter up to @MatricolaMassima (the first serial after a batch numbered by hand),
-- only when it is lower: a counter already past it stays.
CREATE PROCEDURE [dbo].[setMatricolaSeMinore]
    @ChiaveArticolo nvarchar(50),
    @NumeroSettimana int,
    @Anno nvarchar(4),
    @MatricolaMassima int
AS
BEGIN
    IF NOT EXISTS (SELECT ChiaveArticolo FROM dbo.Matricole
                    WHERE ChiaveArticolo = @ChiaveArticolo AND NumeroSettimana = @NumeroSettimana AND Anno = @Anno)
        INSERT INTO dbo.Matricole (ChiaveArticolo, NumeroSettimana, Anno, Contatore)
        VALUES (@ChiaveArticolo, @NumeroSettimana, @Anno, @MatricolaMassima)
    ELSE
        UPDATE dbo.Matricole SET Contatore = @MatricolaMassima
         WHERE ChiaveArticolo = @ChiaveArticolo AND NumeroSettimana = @NumeroSettimana AND Anno = @Anno
           AND (Contatore IS NULL OR Contatore < @MatricolaMassima)
    RETURN 0
END
GO

-- Empties the user's label rows before BaseUtil.Elabora writes new ones (NULL: every user's).
CREATE PROCEDURE [dbo].[cancellaPrintPDF]
    @IDUtente int
AS
BEGIN
    DELETE FROM dbo.PrintPDF WHERE IDUtente = ISNULL(@IDUtente, IDUtente)
    RETURN 0
END
GO

-- One row per print group of the user's PrintPDF rows: production, plant, year, week, line and
-- the format of the row's template (ModuliPDF found by the template column; none and an empty
-- format are one group, as getRigheGruppoStampaProduzione reads them).
CREATE PROCEDURE [dbo].[getGruppiStampaProduzione]
    @IDUtente int,
    @IDProduzione int
AS
BEGIN
    DECLARE @c nvarchar(50)
    DECLARE @eProduzione nvarchar(200)
    DECLARE @eStabilimento nvarchar(200)
    DECLARE @eLinea nvarchar(200)
    DECLARE @eAnno nvarchar(200)
    DECLARE @eSettimana nvarchar(200)
    DECLARE @eModulo nvarchar(200)
    DECLARE @sql nvarchar(max)

    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'IDProduzione'
    SET @eProduzione = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Numero Stabilimento'
    SET @eStabilimento = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Linea'
    SET @eLinea = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Anno'
    SET @eAnno = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Settimana'
    SET @eSettimana = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Etichetta'
    SET @eModulo = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END

    SET @eProduzione = N'CONVERT(nvarchar(200), ISNULL(' + @eProduzione + N', N''''))'
    SET @eStabilimento = N'CONVERT(varchar(2), RIGHT(N''00'' + ISNULL(' + @eStabilimento + N', N''''), 2))'
    SET @eLinea = N'CONVERT(nvarchar(200), ISNULL(' + @eLinea + N', N''''))'
    SET @eAnno = N'CONVERT(nvarchar(200), ISNULL(' + @eAnno + N', N''''))'
    SET @eSettimana = N'CONVERT(nvarchar(200), ISNULL(' + @eSettimana + N', N''''))'

    SET @sql = N'SELECT P.IDUtente AS IDUtente, ' + @eProduzione + N' AS IDProduzione, ' + @eLinea + N' AS Linea, '
             + @eStabilimento + N' AS Stabilimento, ' + @eAnno + N' AS Anno, ' + @eSettimana + N' AS Settimana, ISNULL(M.Formato, N'''') AS Formato'
             + N' FROM dbo.PrintPDF P LEFT JOIN dbo.ModuliPDF M ON M.Modulo = ' + @eModulo
             + N' WHERE 1 = 1'
    IF @IDUtente IS NOT NULL
        SET @sql = @sql + N' AND P.IDUtente = ' + CONVERT(nvarchar(20), @IDUtente)
    IF @IDProduzione IS NOT NULL
        SET @sql = @sql + N' AND ' + @eProduzione + N' = N''' + CONVERT(nvarchar(20), @IDProduzione) + N''''
    SET @sql = @sql + N' GROUP BY P.IDUtente, ' + @eProduzione + N', ' + @eLinea + N', ' + @eStabilimento + N', '
             + @eAnno + N', ' + @eSettimana + N', ISNULL(M.Formato, N'''')'
             + N' ORDER BY P.IDUtente, ' + @eProduzione + N', ' + @eStabilimento + N', ' + @eAnno + N', '
             + @eSettimana + N', ' + @eLinea + N', ISNULL(M.Formato, N'''')'
    EXEC(@sql)
END
GO

-- The PrintPDF rows of one print group (as getGruppiStampaProduzione returns it), with the
-- format of their template; a NULL argument leaves that part of the group unfiltered, except
-- @FormatoModulo, where NULL is the group of rows whose template has no format.
CREATE PROCEDURE [dbo].[getRigheGruppoStampaProduzione]
    @IDUtente int,
    @IDProduzione nvarchar(50),
    @Stabilimento nvarchar(50),
    @Linea nvarchar(50),
    @Anno nvarchar(50),
    @Settimana nvarchar(50),
    @FormatoModulo nvarchar(5)
AS
BEGIN
    DECLARE @c nvarchar(50)
    DECLARE @eProduzione nvarchar(200)
    DECLARE @eStabilimento nvarchar(200)
    DECLARE @eLinea nvarchar(200)
    DECLARE @eAnno nvarchar(200)
    DECLARE @eSettimana nvarchar(200)
    DECLARE @eModulo nvarchar(200)
    DECLARE @sql nvarchar(max)

    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'IDProduzione'
    SET @eProduzione = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Numero Stabilimento'
    SET @eStabilimento = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Linea'
    SET @eLinea = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Anno'
    SET @eAnno = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Settimana'
    SET @eSettimana = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Etichetta'
    SET @eModulo = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END

    SET @sql = N'SELECT P.*, M.Formato AS Formato FROM dbo.PrintPDF P LEFT JOIN dbo.ModuliPDF M ON M.Modulo = ' + @eModulo
             + N' WHERE ISNULL(M.Formato, N'''') = N''' + REPLACE(ISNULL(@FormatoModulo, N''), N'''', N'''''') + N''''
    IF @IDUtente IS NOT NULL
        SET @sql = @sql + N' AND P.IDUtente = ' + CONVERT(nvarchar(20), @IDUtente)
    IF @IDProduzione IS NOT NULL
        SET @sql = @sql + N' AND ISNULL(' + @eProduzione + N', N'''') = N''' + REPLACE(@IDProduzione, N'''', N'''''') + N''''
    IF @Stabilimento IS NOT NULL
        SET @sql = @sql + N' AND RIGHT(N''00'' + ISNULL(' + @eStabilimento + N', N''''), 2) = N''' + REPLACE(@Stabilimento, N'''', N'''''') + N''''
    IF @Linea IS NOT NULL
        SET @sql = @sql + N' AND ISNULL(' + @eLinea + N', N'''') = N''' + REPLACE(@Linea, N'''', N'''''') + N''''
    IF @Anno IS NOT NULL
        SET @sql = @sql + N' AND ISNULL(' + @eAnno + N', N'''') = N''' + REPLACE(@Anno, N'''', N'''''') + N''''
    IF @Settimana IS NOT NULL
        SET @sql = @sql + N' AND ISNULL(' + @eSettimana + N', N'''') = N''' + REPLACE(@Settimana, N'''', N'''''') + N''''
    SET @sql = @sql + N' ORDER BY P.ID'
    EXEC(@sql)
END
GO

-- The templates (ModuliPDF) named in column @CampoModulo of the user's PrintPDF rows, for one
-- production (column @CampoIDProduzione = @IDProduzione) or all when @IDProduzione is NULL.
CREATE PROCEDURE [dbo].[getModuliProduzione]
    @CampoModulo nvarchar(50),
    @IDUtente int,
    @CampoIDProduzione nvarchar(50),
    @IDProduzione nvarchar(50)
AS
BEGIN
    DECLARE @sql nvarchar(max)
    SET @sql = N'SELECT M.ID, M.Modulo, M.PathPDF, M.DatiPDF, M.Formato, M.Note FROM dbo.ModuliPDF M'
             + N' WHERE M.Modulo IN (SELECT P.[' + ISNULL(@CampoModulo, N'ID') + N'] FROM dbo.PrintPDF P WHERE 1 = 1'
    IF @CampoModulo IS NULL
        SET @sql = @sql + N' AND 1 = 0'
    IF @IDUtente IS NOT NULL
        SET @sql = @sql + N' AND P.IDUtente = ' + CONVERT(nvarchar(20), @IDUtente)
    IF @IDProduzione IS NOT NULL AND @CampoIDProduzione IS NOT NULL
        SET @sql = @sql + N' AND P.[' + @CampoIDProduzione + N'] = N''' + REPLACE(@IDProduzione, N'''', N'''''') + N''''
    SET @sql = @sql + N') ORDER BY M.Modulo'
    EXEC(@sql)
END
GO

-- Current revision of each attachment of an article, of type @TipoAllegato (NULL: every type).
CREATE PROCEDURE [dbo].[getAllegatiArticolo]
    @ChiaveArticolo nvarchar(50),
    @TipoAllegato nvarchar(255)
AS
BEGIN
    SELECT A.ChiaveArticolo, A.NomeDoc, A.PathDoc, A.Copie, A.Sequenza, A.TipoDoc, A.LinguaDoc,
           A.RevisioneDoc AS MaxRev, A.Note, A.NumeroDoc
      FROM dbo.Allegati A
     WHERE A.ChiaveArticolo = @ChiaveArticolo
       AND (@TipoAllegato IS NULL OR A.TipoDoc = @TipoAllegato)
       AND ISNULL(A.RevisioneDoc, N'') = (SELECT MAX(ISNULL(B.RevisioneDoc, N'')) FROM dbo.Allegati B
                                           WHERE B.ChiaveArticolo = A.ChiaveArticolo
                                             AND ISNULL(B.NomeDoc, N'') = ISNULL(A.NomeDoc, N'')
                                             AND ISNULL(B.TipoDoc, N'') = ISNULL(A.TipoDoc, N'')
                                             AND ISNULL(B.LinguaDoc, N'') = ISNULL(A.LinguaDoc, N''))
     ORDER BY A.Sequenza, A.NomeDoc
END
GO

-- Current revision of each attachment of type @TipoAllegato (NULL: every type) of the articles
-- (column @CampoArticolo) and their parents (column @CampoPadre) in the user's PrintPDF rows of
-- production @IDProduzione (column @CampoIDProduzione), limited to the comma-separated lines
-- @Linee (column @CampoLinea) when @Linee is given.
CREATE PROCEDURE [dbo].[getAllegatiProduzione]
    @CampoArticolo nvarchar(50),
    @CampoPadre nvarchar(50),
    @IDUtente int,
    @CampoIDProduzione nvarchar(50),
    @IDProduzione nvarchar(50),
    @CampoLinea nvarchar(50),
    @TipoAllegato nvarchar(255),
    @Linee nvarchar(max)
AS
BEGIN
    DECLARE @righe nvarchar(max)
    DECLARE @sql nvarchar(max)
    SET @righe = N' FROM dbo.PrintPDF P WHERE 1 = 1'
    IF @IDUtente IS NOT NULL
        SET @righe = @righe + N' AND P.IDUtente = ' + CONVERT(nvarchar(20), @IDUtente)
    IF @IDProduzione IS NOT NULL AND @CampoIDProduzione IS NOT NULL
        SET @righe = @righe + N' AND P.[' + @CampoIDProduzione + N'] = N''' + REPLACE(@IDProduzione, N'''', N'''''') + N''''
    IF @Linee IS NOT NULL AND @Linee <> N'' AND @CampoLinea IS NOT NULL
        SET @righe = @righe + N' AND CHARINDEX(N'','' + P.[' + @CampoLinea + N'] + N'','', N'','
                   + REPLACE(@Linee, N'''', N'''''') + N','') > 0'

    SET @sql = N'SELECT A.ChiaveArticolo, A.NomeDoc, A.PathDoc, A.Copie, A.Sequenza, A.TipoDoc, A.LinguaDoc,'
             + N' A.RevisioneDoc AS MaxRev, A.Note FROM dbo.Allegati A WHERE (A.ChiaveArticolo IN (SELECT P.['
             + ISNULL(@CampoArticolo, N'ID') + N']' + @righe + N')'
    IF @CampoPadre IS NOT NULL
        SET @sql = @sql + N' OR A.ChiaveArticolo IN (SELECT P.[' + @CampoPadre + N']' + @righe + N')'
    SET @sql = @sql + N')'
    IF @CampoArticolo IS NULL AND @CampoPadre IS NULL
        SET @sql = @sql + N' AND 1 = 0'
    IF @TipoAllegato IS NOT NULL
        SET @sql = @sql + N' AND A.TipoDoc = N''' + REPLACE(@TipoAllegato, N'''', N'''''') + N''''
    SET @sql = @sql + N' AND ISNULL(A.RevisioneDoc, N'''') = (SELECT MAX(ISNULL(B.RevisioneDoc, N'''')) FROM dbo.Allegati B'
             + N' WHERE B.ChiaveArticolo = A.ChiaveArticolo AND ISNULL(B.NomeDoc, N'''') = ISNULL(A.NomeDoc, N'''')'
             + N' AND ISNULL(B.TipoDoc, N'''') = ISNULL(A.TipoDoc, N'''') AND ISNULL(B.LinguaDoc, N'''') = ISNULL(A.LinguaDoc, N''''))'
             + N' ORDER BY A.ChiaveArticolo, A.Sequenza, A.NomeDoc'
    EXEC(@sql)
END
GO

-- The lines of the user's PrintPDF rows (of one production, or all when @IDProduzione is NULL)
-- with their print setting for the plant: GestioneLineeProd keeps the plant code without its
-- leading zeros (dlgGestioneLinee), so a row of @Stabilimento or of @CodStabilimento in either
-- form matches; an empty @Stabilimento (rows without a plant) stands for @CodStabilimento.
CREATE PROCEDURE [dbo].[getGestioneLineeProd]
    @IDUtente int,
    @IDProduzione int,
    @CodStabilimento nvarchar(50),
    @Stabilimento nvarchar(50)
AS
BEGIN
    DECLARE @c nvarchar(50)
    DECLARE @eLinea nvarchar(200)
    DECLARE @eProduzione nvarchar(200)
    DECLARE @stab nvarchar(50)
    DECLARE @stabCorto nvarchar(50)
    DECLARE @cod nvarchar(50)
    DECLARE @codCorto nvarchar(50)
    DECLARE @sql nvarchar(max)

    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'Linea'
    SET @eLinea = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END
    SET @c = NULL
    SELECT @c = MIN(Campo) FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Traduzione = N'IDProduzione'
    SET @eProduzione = CASE WHEN @c IS NULL THEN N'NULL' ELSE N'P.[' + @c + N']' END

    SET @stab = CASE WHEN @Stabilimento IS NULL OR @Stabilimento = N'' THEN ISNULL(@CodStabilimento, N'') ELSE @Stabilimento END
    SET @cod = CASE WHEN @CodStabilimento IS NULL OR @CodStabilimento = N'' THEN @stab ELSE @CodStabilimento END
    SET @stab = REPLACE(@stab, N'''', N'''''')
    SET @cod = REPLACE(@cod, N'''', N'''''')
    SET @stabCorto = @stab
    WHILE LEN(@stabCorto) > 1 AND LEFT(@stabCorto, 1) = N'0'
    BEGIN
        SET @stabCorto = SUBSTRING(@stabCorto, 2, 50)
    END
    SET @codCorto = @cod
    WHILE LEN(@codCorto) > 1 AND LEFT(@codCorto, 1) = N'0'
    BEGIN
        SET @codCorto = SUBSTRING(@codCorto, 2, 50)
    END

    SET @sql = N'SELECT CONVERT(nvarchar(50), N''' + @stab + N''') AS stabilimento, CONVERT(nvarchar(50), ' + @eLinea
             + N') AS Linea, G.stampaSchemi AS stampaSchemi FROM dbo.PrintPDF P LEFT JOIN dbo.GestioneLineeProd G ON G.Linea = '
             + @eLinea + N' AND G.Stabilimento IN (N''' + @stab + N''', N''' + @stabCorto + N''', N''' + @cod + N''', N'''
             + @codCorto + N''') WHERE ' + @eLinea + N' IS NOT NULL'
    IF @IDUtente IS NOT NULL
        SET @sql = @sql + N' AND P.IDUtente = ' + CONVERT(nvarchar(20), @IDUtente)
    IF @IDProduzione IS NOT NULL
        SET @sql = @sql + N' AND ' + @eProduzione + N' = N''' + CONVERT(nvarchar(20), @IDProduzione) + N''''
    SET @sql = @sql + N' GROUP BY ' + @eLinea + N', G.stampaSchemi ORDER BY ' + @eLinea
    EXEC(@sql)
END
GO

-- ---------------------------------------------------------------------------------------------
-- Reference rows the program needs to start and to work.
-- ---------------------------------------------------------------------------------------------

-- Languages: frmMain takes the UI culture from the active one (Lingua = "LCID_culture").
INSERT INTO dbo.LingueDisponibili (Lingua, NomeLingua, Note, Priorita, Attiva, Disponibile) VALUES (N'1040_it-IT', N'Italiano', NULL, 1, 1, 1)
INSERT INTO dbo.LingueDisponibili (Lingua, NomeLingua, Note, Priorita, Attiva, Disponibile) VALUES (N'1033_en-US', N'English', NULL, 2, 0, 1)
INSERT INTO dbo.LingueDisponibili (Lingua, NomeLingua, Note, Priorita, Attiva, Disponibile) VALUES (N'1036_fr-FR', N'Français', NULL, 3, 0, 1)
INSERT INTO dbo.LingueDisponibili (Lingua, NomeLingua, Note, Priorita, Attiva, Disponibile) VALUES (N'1031_de-DE', N'Deutsch', NULL, 4, 0, 1)
GO

-- Grid captions (GridUtils.caricaNomiColonna hides a column without a row in the active
-- language). Articolo: the key columns and the first 30 A-fields.
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'ChiaveArticolo', N'1040_it-IT', N'Codice articolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'ChiaveArticolo', N'1033_en-US', N'Item code')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'Stato', N'1040_it-IT', N'Stato')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'Stato', N'1033_en-US', N'Status')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'CodiceBase', N'1040_it-IT', N'Codice base')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'CodiceBase', N'1033_en-US', N'Base code')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'ArticoloPadre', N'1040_it-IT', N'Articolo padre')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'ArticoloPadre', N'1033_en-US', N'Parent item')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'Speciale', N'1040_it-IT', N'Speciale')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'Speciale', N'1033_en-US', N'Special')
-- A220 is the article note that PrintManagerVelvoro reads through setting LblNote3 (set it to Note3).
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'A220', N'1040_it-IT', N'Note3')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', N'A220', N'1033_en-US', N'Note 3')
DECLARE @i int
DECLARE @campo nvarchar(50)
SET @i = 1
WHILE @i <= 30
BEGIN
    SET @campo = N'A' + RIGHT(N'00' + CONVERT(nvarchar(3), @i), 3)
    INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', @campo, N'1040_it-IT', N'Campo ' + @campo)
    INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Articolo', @campo, N'1033_en-US', N'Field ' + @campo)
    SET @i = @i + 1
END
GO

-- ProdRiga: the fields of ConfigurationFiles/ProduzioneConfig.xml in its order (what
-- settaNomeCampi writes: the Italian label is the field's name in the configuration, which the
-- code looks up: Anno, Settimana, Data, Linea, Quantita, CodiceBase), plus the production number.
-- With another plant's configuration (ProduzioneConfig_<plant>.xml) the import form rewrites the
-- Italian rows through settaNomeCampi when it opens.
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'ChiaveArticolo', N'1040_it-IT', N'ChiaveArticolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'ChiaveArticolo', N'1033_en-US', N'Item code')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R001', N'1040_it-IT', N'Ordine')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R001', N'1033_en-US', N'Order')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R002', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R002', N'1033_en-US', N'Year')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R003', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R003', N'1033_en-US', N'Week')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R004', N'1040_it-IT', N'Data')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R004', N'1033_en-US', N'Date')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R005', N'1040_it-IT', N'Cliente')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R005', N'1033_en-US', N'Customer')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R006', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R006', N'1033_en-US', N'Line')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R007', N'1040_it-IT', N'Quantita')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R007', N'1033_en-US', N'Quantity')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R008', N'1040_it-IT', N'CodiceBase')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'R008', N'1033_en-US', N'Base code')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'IDProduzione', N'1040_it-IT', N'Produzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdRiga', N'IDProduzione', N'1033_en-US', N'Production')

-- ProdTestata: the production list of frmStampaProduzione (R002/R003, or R005/R008 for plant 01).
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'IDProduzione', N'1040_it-IT', N'Produzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'IDProduzione', N'1033_en-US', N'Production')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R002', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R002', N'1033_en-US', N'Year')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R003', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R003', N'1033_en-US', N'Week')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R005', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R005', N'1033_en-US', N'Year')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R008', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'R008', N'1033_en-US', N'Week')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'DataImp', N'1040_it-IT', N'Data importazione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'DataImp', N'1033_en-US', N'Import date')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'Qta', N'1040_it-IT', N'Quantità')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdTestata', N'Qta', N'1033_en-US', N'Quantity')

-- ProdDettaglio: one row per piece (serial number D002, serial code D004, piece D007 of D008).
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'ID', N'1040_it-IT', N'ID')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'ID', N'1033_en-US', N'ID')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'IDProduzioneRiga', N'1040_it-IT', N'Riga')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'IDProduzioneRiga', N'1033_en-US', N'Row')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D002', N'1040_it-IT', N'Progressivo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D002', N'1033_en-US', N'Serial')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D004', N'1040_it-IT', N'Matricola')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D004', N'1033_en-US', N'Serial number')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D007', N'1040_it-IT', N'Pezzo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D007', N'1033_en-US', N'Piece')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D008', N'1040_it-IT', N'Pezzi')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'ProdDettaglio', N'D008', N'1033_en-US', N'Pieces')

-- gestioneLineeProd (dlgGestioneLinee) and Traduzioni (frmGestioneLingua: one column per
-- language, named by its code).
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'GestioneLineeProd', N'Stabilimento', N'1040_it-IT', N'Stabilimento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'GestioneLineeProd', N'Stabilimento', N'1033_en-US', N'Plant')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'GestioneLineeProd', N'Linea', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'GestioneLineeProd', N'Linea', N'1033_en-US', N'Line')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'GestioneLineeProd', N'stampaSchemi', N'1040_it-IT', N'Stampa schemi')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'GestioneLineeProd', N'stampaSchemi', N'1033_en-US', N'Print diagrams')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Tabella', N'1040_it-IT', N'Tabella')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Tabella', N'1033_en-US', N'Table')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'CampoInterno', N'1040_it-IT', N'Campo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'CampoInterno', N'1033_en-US', N'Field')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Categoria_1', N'1040_it-IT', N'Categoria 1')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Categoria_1', N'1033_en-US', N'Category 1')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Categoria_2', N'1040_it-IT', N'Categoria 2')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Categoria_2', N'1033_en-US', N'Category 2')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Categoria_3', N'1040_it-IT', N'Categoria 3')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Categoria_3', N'1033_en-US', N'Category 3')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Note', N'1040_it-IT', N'Note')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'Note', N'1033_en-US', N'Notes')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1040_it-IT', N'1040_it-IT', N'Italiano')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1040_it-IT', N'1033_en-US', N'Italian')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1033_en-US', N'1040_it-IT', N'Inglese')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1033_en-US', N'1033_en-US', N'English')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1036_fr-FR', N'1040_it-IT', N'Francese')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1036_fr-FR', N'1033_en-US', N'French')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1031_de-DE', N'1040_it-IT', N'Tedesco')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'Traduzioni', N'1031_de-DE', N'1033_en-US', N'German')
GO

-- PrintPDF label roles, in the base language (CFGManager.LinguaBase): the default label of each
-- role names the column the printing code reads it from. Only PrintPDF columns with a label are
-- filled by BaseUtil.Elabora (from its MappaCampi map, or computed). This set follows the
-- default plant (SytavioBaseUtil, whose map writes P040 = A083, P044 = A051, P096 = A095,
-- P150 = ChiaveArticolo, P151/P152 = row/detail ID, P154 = R003 (Settimana), P164 = IDProduzione,
-- P172 = ArticoloPadre); the other plants' sets are in Etichette/EtichettePrintPDF_<plant>.sql.
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P001', N'1040_it-IT', N'Numero Stabilimento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P040', N'1040_it-IT', N'Etichetta')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P044', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P096', N'1040_it-IT', N'Codice Kit')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P106', N'1040_it-IT', N'EAN')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P150', N'1040_it-IT', N'ChiaveArticolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P151', N'1040_it-IT', N'IDProdRiga')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P152', N'1040_it-IT', N'IDProdDettaglio')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P153', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P154', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P164', N'1040_it-IT', N'IDProduzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P172', N'1040_it-IT', N'ArticoloPadre')
-- A few label contents: article fields A003 and A004, the piece's serial number.
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P003', N'1040_it-IT', N'Articolo A003')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P007', N'1040_it-IT', N'Progressivo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P008', N'1040_it-IT', N'Articolo A004')
GO

-- Label texts by language for the Torlano labels (TorlanoBaseUtil LBL_TESTO): DesVar LINGUELBL
-- names each label language (Descrizione, as written in the article) and its code (Codice),
-- which is the Lingua of these rows.
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CAFFE', N'1040_it-IT', N'Caffè')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CAFFE', N'1033_en-US', N'Coffee')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CALDAIA', N'1040_it-IT', N'Caldaia')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CALDAIA', N'1033_en-US', N'Boiler')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CAPACITA_COMPRESSORE', N'1040_it-IT', N'Capacità compressore')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CAPACITA_COMPRESSORE', N'1033_en-US', N'Compressor capacity')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CODICE', N'1040_it-IT', N'Codice')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CODICE', N'1033_en-US', N'Code')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_COMPRESSORE', N'1040_it-IT', N'Compressore')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_COMPRESSORE', N'1033_en-US', N'Compressor')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CORRENTE', N'1040_it-IT', N'Corrente')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_CORRENTE', N'1033_en-US', N'Current')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_FREQUENZA', N'1040_it-IT', N'Frequenza')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_FREQUENZA', N'1033_en-US', N'Frequency')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_MATRICOLA', N'1040_it-IT', N'Matricola')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_MATRICOLA', N'1033_en-US', N'Serial number')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_MODELLO', N'1040_it-IT', N'Modello')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_MODELLO', N'1033_en-US', N'Model')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_POTENZA', N'1040_it-IT', N'Potenza')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_POTENZA', N'1033_en-US', N'Power')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_POTENZA_RISCALDAMENTO', N'1040_it-IT', N'Potenza riscaldamento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_POTENZA_RISCALDAMENTO', N'1033_en-US', N'Heating power')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONE', N'1040_it-IT', N'Pressione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONE', N'1033_en-US', N'Pressure')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONEMASSIMA', N'1040_it-IT', N'Pressione massima')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONEMASSIMA', N'1033_en-US', N'Maximum pressure')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONEMINIMA', N'1040_it-IT', N'Pressione minima')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONEMINIMA', N'1033_en-US', N'Minimum pressure')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONE_COMPRESSORE', N'1040_it-IT', N'Pressione compressore')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_PRESSIONE_COMPRESSORE', N'1033_en-US', N'Compressor pressure')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_REFRIGERANTE', N'1040_it-IT', N'Refrigerante')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_REFRIGERANTE', N'1033_en-US', N'Refrigerant')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_SOLUBILE', N'1040_it-IT', N'Solubile')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_SOLUBILE', N'1033_en-US', N'Instant')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TABCAPACITA', N'1040_it-IT', N'Capacità')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TABCAPACITA', N'1033_en-US', N'Capacity')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TABPRESSIONE', N'1040_it-IT', N'Pressione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TABPRESSIONE', N'1033_en-US', N'Pressure')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TENSIONE', N'1040_it-IT', N'Tensione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TENSIONE', N'1033_en-US', N'Voltage')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TIPO', N'1040_it-IT', N'Tipo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_TIPO', N'1033_en-US', N'Type')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_VAPORE', N'1040_it-IT', N'Vapore')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'LINGUELBL', N'LBL_VAPORE', N'1033_en-US', N'Steam')
GO

-- One CategoriaCampo row per translated field: frmGestioneLingua lists its translations by these
-- rows; the article fields share the category Anagrafica (DesVar Categoria_1), key columns first.
INSERT INTO dbo.CategoriaCampo (Tabella, CampoInterno, Punteggio, Categoria_1)
SELECT Tabella, Campo,
       CASE WHEN Campo = N'ChiaveArticolo' THEN 1 WHEN Campo = N'CodiceBase' THEN 2 WHEN Campo = N'ArticoloPadre' THEN 3
            WHEN Campo = N'Speciale' THEN 4 WHEN Campo = N'Stato' THEN 5 ELSE 10 END,
       CASE WHEN Tabella = N'Articolo' THEN N'Anagrafica' ELSE NULL END
  FROM dbo.TraduzioneCampo WHERE Lingua = N'1040_it-IT'
GO

-- DesVar: category, label languages (LINGUELBL), manufacturer (PRODUTTORE) and one query for
-- frmEsportazioneDati (Note holds the SQL). DesvarManager.leggi needs Sequenza.
INSERT INTO dbo.DesVar (Chiave, Codice, Lingua, Descrizione, Sequenza, UserIns, DataIns, Note) VALUES (N'Categoria_1', N'Anagrafica', N'1040_it-IT', N'Anagrafica', 1, N'setup', GETDATE(), NULL)
INSERT INTO dbo.DesVar (Chiave, Codice, Lingua, Descrizione, Sequenza, UserIns, DataIns, Note) VALUES (N'LINGUELBL', N'1040_it-IT', N'1040_it-IT', N'ITALIANO', 1, N'setup', GETDATE(), NULL)
INSERT INTO dbo.DesVar (Chiave, Codice, Lingua, Descrizione, Sequenza, UserIns, DataIns, Note) VALUES (N'LINGUELBL', N'1033_en-US', N'1040_it-IT', N'ENGLISH', 2, N'setup', GETDATE(), NULL)
INSERT INTO dbo.DesVar (Chiave, Codice, Lingua, Descrizione, Sequenza, UserIns, DataIns, Note) VALUES (N'PRODUTTORE', N'IT', N'1040_it-IT', N'Prodotto in Italia', 1, N'setup', GETDATE(), NULL)
INSERT INTO dbo.DesVar (Chiave, Codice, Lingua, Descrizione, Sequenza, UserIns, DataIns, Note) VALUES (N'Query', N'LINGUE', N'1040_it-IT', N'Lingue disponibili', 1, N'setup', GETDATE(), N'SELECT Lingua, NomeLingua, Attiva, Disponibile FROM LingueDisponibili ORDER BY Priorita')
GO
