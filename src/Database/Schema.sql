-- ZalmeRix: T-SQL schema of the three databases the program reaches (run by the SQL Server stand-in on a
-- new data folder; sqlcmd style, GO ends a batch). Columns as the code reads and writes them. Money
-- and quantity columns are FLOAT.

CREATE DATABASE ETA_TFONMAKINE_2024;   -- the connection's own database (Initial Catalog)
CREATE DATABASE ETA_MASTERTLF;         -- Islemler.MasterName
CREATE DATABASE ETA_TFONTECH_2023;     -- Islemler.SirketName
GO

-- =====================================================================================
-- ETA_MASTERTLF  (reached as ETA_MASTERTLF..TKULDETAY / [ETA_MASTERTLF]..TKULDETAY)
-- =====================================================================================
USE ETA_MASTERTLF;
GO

CREATE TABLE TKULDETAY (
    KULKOD          VARCHAR(40),        -- user code (logical key)
    KULADI          VARCHAR(80),        -- display name
    KULDEPARTMAN    VARCHAR(40),        -- FrmAktivite.Record.vb:55, FrmAktivitePano.Completed.vb:33
    KULACIKLAMA1    VARCHAR(40),        -- implied (KulInfo.KULACIKLAMA1 = "1" => sees all)
    KULYETKIKOD     INT,                -- implied (KulInfo.KULYETKIKOD)
    KULYONETICI     INT                 -- implied (KulInfo.KULYONETICI)
);

CREATE TABLE TKULYETKI (                -- permissions: one row grants right YETKI (a Yetki.PDKS value) to code YETKIKOD
    YETKIKOD        INT,
    YETKI           INT
);
GO

-- =====================================================================================
-- ETA_TFONTECH_2023  (reached as ETA_TFONTECH_2023..X)
-- =====================================================================================
USE ETA_TFONTECH_2023;
GO

CREATE TABLE TTANAKTTIP (               -- activity types (FrmTanAktiviteTip.vb)
    ID              INT IDENTITY(1,1) PRIMARY KEY,   -- SCOPE_IDENTITY() after insert
    ACIKLAMA        VARCHAR(40),
    MODUL           INT,                -- Moduller enum id (43, 101, ...)
    RESIM           VARBINARY(MAX),     -- PNG bytes; parameter sent as SqlDbType.Image
    AKTIF           BIT
);

CREATE TABLE TEKAKTACIK (               -- activity comments, written by FrmAktiviteAciklama
    TEKACIKID       INT IDENTITY(1,1) PRIMARY KEY,
    TEKACIKKULKOD   VARCHAR(40),
    TEKACIKACIKLAMA VARCHAR(2000),
    TEKACIKILKTAR   DATETIME,
    TEKACIKSONTAR   DATETIME,
    TEKACIKKOD      VARCHAR(80),
    TEKACIKREFNO    INT,
    TEKACIKSIRANO   INT,
    TEKACIKMODUL    INT
);
GO

-- =====================================================================================
-- ETA_TFONMAKINE_2024  (connection default database; tables used without a DB prefix)
-- =====================================================================================
USE ETA_TFONMAKINE_2024;
GO

-- ---- activities ----------------------------------------------------------------------
-- Logical key (TEKAKTKOD, TEKAKTREFNO, TEKAKTSIRANO, TEKAKTMODUL). Must not get columns
-- named AKTTIP/CARUNVAN/CARKOD/YORUM/ADRIL/ADRULKE/ADRILCE/TEKAKTILG* nor TEXT types
-- (SELECT DISTINCT ..., * and derived tables in FrmAktivite.Record.vb / FrmAktivitePano.Completed.vb).
CREATE TABLE TEKAKT (
    TEKAKTKOD           VARCHAR(80),
    TEKAKTREFNO         INT,
    TEKAKTSIRANO        INT,
    TEKAKTMODUL         INT,
    TEKAKTDURUMU        VARCHAR(50),
    TEKAKTTAMAM         BIT,
    TEKAKTTAR           DATETIME,
    TEKAKTNOT           VARCHAR(3000),
    TEKAKTHATIRLAT      BIT,
    TEKAKTHATTAR        DATETIME,
    TEKAKTHATNOT        VARCHAR(3000),
    TEKAKTEKLEYEN       VARCHAR(40),
    TEKAKTEKLEMETAR     DATETIME,
    TEKAKTGUNCELLEYEN   VARCHAR(40),
    TEKAKTGUNCELLEMETAR DATETIME,
    TEKAKTOKMESAJ       VARCHAR(3000),
    TEKAKTIPTLNDID      INT NULL            -- loss reason (TEKIPTLND)
);

CREATE TABLE TEKAKTILG (                -- people involved in an activity
    TEKAKTILGKOD        VARCHAR(80),
    TEKAKTILGREFNO      INT,
    TEKAKTILGSIRANO     INT,
    TEKAKTILGMODUL      INT,
    TEKAKTILGSATKOD     VARCHAR(40)     -- user code
);


CREATE TABLE TEKAKTEKIP (               -- teams: one row per member
    EKIPFISID       INT,                -- team id (shared by member rows)
    EKIPACIKLAMA    VARCHAR(80),
    EKIPSATKOD      VARCHAR(40),        -- owner user code
    EKIPKULKOD      VARCHAR(40)         -- member user code
);

-- ---- offers ----------------------------------------------------------------------------
CREATE TABLE TTEKFIS (
    TEKFISID        INT,                -- key, = TEKAKT.TEKAKTREFNO
    TEKFISCARUNVAN  VARCHAR(100),
    TEKFISCARKOD    VARCHAR(40)
);

CREATE TABLE TMACTEKFIS (
    TEKFISID        INT,
    TEKFISCARUNVAN  VARCHAR(100),
    TEKFISCARKOD    VARCHAR(40)
);

CREATE TABLE TEKFIS (                   -- used only by siparis_acma_kayit (FrmAktivite.OrderAndNotices.vb)
    TEKFISREFNO         INT,
    TEKFISTAR           DATETIME,
    TEKFISTIP           INT,
    TEKFISKARTTIPI      INT,
    TEKFISCARKOD        VARCHAR(40),
    TEKFISEVRAKNO       VARCHAR(40),
    TEKFISFIYTIP        VARCHAR(10),    -- 'Firesiz' / other
    TEKFISVADETAR       DATETIME,
    TEKFISTERMINTAR     DATETIME,
    TEKFISGUNCELLEYEN   VARCHAR(40),
    TEKFISTOPTUTAR      FLOAT,
    TEKFISTOPTUTAR2     FLOAT,
    TEKFISTOPKDV        FLOAT,
    TEKFISTOPKDV2       FLOAT,
    TEKFISGENTOPLAM     FLOAT,
    TEKFISGENTOPLAM2    FLOAT,
    TEKFISTALEPNO       VARCHAR(40),
    TEKFISSIPREFNO      INT
);

CREATE TABLE TEKHAR (
    TEKHARREFNO         INT,
    TEKHARSIRANO        INT,
    TEKHARSTKKOD        VARCHAR(40),
    TEKHARSTKCINS       VARCHAR(100),
    TEKHARSTKBIRIM      VARCHAR(10),
    TEKHARISLEM         VARCHAR(40),
    TEKHARURETICI       VARCHAR(40),
    TEKHARKALINLIK      FLOAT,
    TEKHARKALITE        VARCHAR(40),
    TEKHARMIKTAR        FLOAT,
    TEKHARMIKTAR2       FLOAT,
    TEKHARMIKTAR3       FLOAT,
    TEKHARTUTAR         FLOAT,
    TEKHARTUTAR2        FLOAT,
    TEKHARTERMINTAR     DATETIME
);

-- ---- sales orders (written by siparis_acma_kayit) --------------------------------------
CREATE TABLE SIPFIS (
    SIPFISTAR           DATETIME,
    SIPFISREFNO         INT,
    SIPFISTIPI          INT,
    SIPFISGCFLAG        INT,
    SIPFISAKFLAG        INT,
    SIPFISKAYONC        INT,
    SIPFISKAYNAK        INT,
    SIPFISREZERVFLAG    INT,
    SIPFISKARSILAFLAG   INT,
    SIPFISTERMINTAR     DATETIME,
    SIPFISVADETAR       DATETIME,
    SIPFISANADEPO       VARCHAR(80),
    SIPFISCARKOD        VARCHAR(40),
    SIPFISCARUNVAN      VARCHAR(100),
    SIPFISEVRAKNO1      VARCHAR(40),
    SIPFISEVRAKNO2      VARCHAR(40),
    SIPFISHAZKOD        VARCHAR(40),
    SIPFISKDVORANI      FLOAT,
    SIPFISMALTOP        FLOAT,
    SIPFISBRUTTOPLAM    FLOAT,
    SIPFISKDVMATRAHI    FLOAT,
    SIPFISKDVTUTARI     FLOAT,
    SIPFISARATOPLAM     FLOAT,
    SIPFISGENTOPLAM     FLOAT,
    SIPFISDOVTAR        DATETIME,
    SIPFISSEVNO         INT,
    SIPFISISYKOD        VARCHAR(40),
    SIPFISTOPOTUT       FLOAT,
    SIPFISADRESNO       INT,
    SIPFISADRES1        VARCHAR(80),
    SIPFISADRES2        VARCHAR(80),
    SIPFISADRES3        VARCHAR(80),
    SIPFISULKE          VARCHAR(40),
    SIPFISIL            VARCHAR(40),
    SIPFISILCE          VARCHAR(40),
    SIPFISTCKIMLIKNO    VARCHAR(40),
    SIPFISVERDAIRE      VARCHAR(40),
    SIPFISVERHESNO      VARCHAR(40),
    SIPFISACIKLAMA1     VARCHAR(100)
);

CREATE TABLE SIPHAR (
    SIPHARTAR           DATETIME,
    SIPHARREFNO         INT,
    SIPHARTIPI          INT,
    SIPHARGCFLAG        INT,
    SIPHARAKFLAG        INT,
    SIPHARKAYONC        INT,
    SIPHARKAYNAK        INT,
    SIPHARCARKOD        VARCHAR(40),
    SIPHAREVRAKNO       VARCHAR(40),
    SIPHARSIRANO        INT,
    SIPHARKODTIP        INT,
    SIPHARSTKKOD        VARCHAR(40),
    SIPHARSTKCINS       VARCHAR(100),
    SIPHARSTKBRM        VARCHAR(10),
    SIPHARDEPOKOD       VARCHAR(80),
    SIPHARMIKTAR        FLOAT,
    SIPHARMIKTAR2       FLOAT,
    SIPHARMIKTAR3       FLOAT,
    SIPHARFIYAT         FLOAT,
    SIPHARTUTAR         FLOAT,
    SIPHARACIKLAMA      VARCHAR(100),
    SIPHARKDVYUZ        FLOAT,
    SIPHARKDVMATRAH     FLOAT,
    SIPHARKDVTUTAR      FLOAT,
    SIPHARTOPLAMTUT     FLOAT,
    SIPHARVADETAR       DATETIME,
    SIPHARNETTUTAR      FLOAT,
    SIPHARNETFIYAT      FLOAT,
    SIPHARTERMINTAR     DATETIME,
    SIPHARREZERVFLAG    INT,
    SIPHARKARSILAFLAG   INT,
    SIPHARTAKIPNO       VARCHAR(100),
    SIPHARTESSONTAR     DATETIME,
    SIPHARKALMIKTAR     FLOAT,
    SIPHARKALMIKTAR2    FLOAT,
    SIPHARKALMIKTAR3    FLOAT,
    SIPHAROTVMATRAH     FLOAT,
    SIPHAROTVTUTAR      FLOAT,
    SIPHARBENZERKOD     VARCHAR(40)
);

CREATE TABLE SIRKETLOG (
    SIRLOGMODUL         INT,
    SIRLOGKONU          INT,
    SIRLOGKYTTIPI       INT,
    SIRLOGKYTREFNO      INT,
    SIRLOGILKKULKOD     VARCHAR(40),
    SIRLOGILKTAR        DATETIME,
    SIRLOGSONKULKOD     VARCHAR(40),
    SIRLOGSONTAR        DATETIME
);

CREATE TABLE HARREFNO (                 -- counter; needs a row (HARREFMODUL=17, HARREFKONU=1)
    HARREFDEGER         INT,
    HARREFMODUL         INT,
    HARREFKONU          INT
);

CREATE TABLE LOCKTABLE (
    LOCKMODUL           INT,
    LOCKDEGER           INT
);

-- ---- cards, addresses, identities ------------------------------------------------------
CREATE TABLE CARKART (
    CARKOD              VARCHAR(40),
    CARUNVAN            VARCHAR(100),
    CARVERDAIRE         VARCHAR(40),
    CARVERHESNO         VARCHAR(40)
);

CREATE TABLE SATKART (                  -- leads (Musteri_Adayi, module 43)
    SATKOD              VARCHAR(40),
    SATUNVAN            VARCHAR(100),
    SATOZELKARTNO       VARCHAR(40)
);

CREATE TABLE SATTEKFIS (
    SATTEKFISID         INT,
    SATTEKFISCARUNVAN   VARCHAR(100),
    SATTEKFISCARKOD     VARCHAR(40)
);

CREATE TABLE TSERVIS (
    SERID               INT,
    SERCARUNVAN         VARCHAR(100),
    SERCARKOD           VARCHAR(40)
);

CREATE TABLE STKKART (
    STKKOD              VARCHAR(40),
    STKCINSI            VARCHAR(100)
);

CREATE TABLE ADRESLER (
    ADRMODUL            INT,
    ADRKONU             INT,
    ADRTIP              INT,
    ADRITEMNO           INT,
    ADRKOD1             VARCHAR(40),
    ADRADRES1           VARCHAR(80),
    ADRADRES2           VARCHAR(80),
    ADRADRES3           VARCHAR(80),
    ADRULKE             VARCHAR(40),
    ADRIL               VARCHAR(40),
    ADRILCE             VARCHAR(40)
);

CREATE TABLE KIMLIKLER (
    KIMMODUL            INT,
    KIMKONU             INT,
    KIMITEMNO           INT,
    KIMKOD              VARCHAR(40),
    KIMMERNISNO         VARCHAR(40)
);

CREATE TABLE TBLCASABIT (               -- only when Uygulama = Casablanca (FrmAktivite.Parametreler.vb:270)
    CARI_KOD            VARCHAR(35),
    CARI_ISIM           VARCHAR(100)
);
-- Also used there: the scalar function dbo.TRK(x) (the stand-in provides it).

CREATE TABLE TOZKOD (                   -- special codes (FrmListOzkod: OZKODNO, MODUL)
    OZKODNO             INT,
    MODUL               INT,
    OZKOD               NVARCHAR(50),
    ACIKLAMA            NVARCHAR(100)
);

CREATE TABLE TEKIPTLND (                -- loss reasons of activities
    TEKIPTLNDID         INT IDENTITY(1,1) PRIMARY KEY,
    TEKIPTLNDBASLIK     NVARCHAR(100)
);

-- ---- tasks -----------------------------------------------------------------------------
CREATE TABLE TGOREV (
    ID                  INT IDENTITY(1,1) PRIMARY KEY,
    TARIH               DATETIME,
    ONCELIK             VARCHAR(20),
    ACIKLAMA            VARCHAR(300),
    BASLANGIC           DATETIME,
    BASLANGICSAAT       VARCHAR(10),
    BITIS               DATETIME,
    BITISSAAT           VARCHAR(10),
    TAMAMLANDI          BIT,
    TAMAMLAMA_MESAJI    VARCHAR(1000),
    TAMAMLAMATAR        DATETIME,
    TAMAMLAYAN          VARCHAR(40),
    TAMAMLAYANADI       VARCHAR(80),
    EKLEYEN             VARCHAR(40),
    EKLEYENADI          VARCHAR(80),
    HATIRLAT            BIT,
    HATTAR              DATETIME,
    HATSAAT             VARCHAR(10)
);

CREATE TABLE TGOREVILG (
    GOREV_ID            INT,            -- -> TGOREV.ID
    ILGILI              VARCHAR(40),
    ILGILIADI           VARCHAR(80)
);

-- ---- user entry/exit log (FrmListKullaniciGirisCikis.vb) -------------------------------
CREATE TABLE TMOBKULGCKONT (
    GCID                INT IDENTITY(1,1) PRIMARY KEY,
    GCKULKOD            VARCHAR(40),
    GCKULAD             VARCHAR(80),
    GCTAR               DATETIME,
    GCFLAG              INT             -- 1 = Giris (entry), 2 = Cikis (exit)
);
GO

-- One table under two names: FrmGorevTamam uses GOREV/GOREVILG, comments are
-- written to ETA_TFONTECH_2023..TEKAKTACIK and listed from this database.
CREATE SYNONYM GOREV FOR TGOREV;
CREATE SYNONYM GOREVILG FOR TGOREVILG;
CREATE SYNONYM TEKAKTACIK FOR ETA_TFONTECH_2023.dbo.TEKAKTACIK;
GO
