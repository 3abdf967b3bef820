-- DranoRix database (PostgreSQL 15): the tables the program's SQL reads and its procedures write.
-- Names are unquoted, so PostgreSQL keeps them in lower case and any case the program writes finds them.

-- Users and their sign-ins (read by the SQL Server and sign-in service stand-ins too).
CREATE TABLE mtuser (
    mtuser_id      serial PRIMARY KEY,
    mtusername     varchar(50) UNIQUE,
    mtpassword     varchar(50),
    fullname       varchar(100),
    mtcategory     varchar(10),
    ismanager      boolean NOT NULL DEFAULT false,
    ischartering   boolean NOT NULL DEFAULT false,
    isclient       boolean NOT NULL DEFAULT false,
    extrights      int DEFAULT 0,
    is_secenabled  int DEFAULT 0,
    default_id     int DEFAULT 0,   -- the user's default agent port (lstagentport.agentportid)
    active         boolean DEFAULT true
);

CREATE TABLE mtloginlog (
    loginid      serial PRIMARY KEY,
    mtuser_id    int,
    computername varchar,
    logversion   varchar,
    logas        varchar,
    logmode      int,
    sessionid    varchar,
    logintime    timestamp DEFAULT now(),
    logouttime   timestamp NULL,
    logtype      int NULL
);

-- CharterMan: charter vessel positions. The close date is the open date plus "Date Plus" days.
CREATE TABLE cm_vsldetails (
    ct_vslid            serial PRIMARY KEY,
    ct_doemail          date,
    ct_vsltype          varchar,
    ct_vslname          varchar,
    ct_vslcountry       varchar,
    ct_vslregion        varchar,
    ct_vslcapacity      int,
    ct_vslopenport      varchar,
    ct_vslopendate      date,
    ct_vslopendateplus  int,
    ct_vslopendateminus int,
    ct_vslclosedate     date GENERATED ALWAYS AS (ct_vslopendate + coalesce(ct_vslopendateplus, 0)) STORED,
    ct_vslremarks       varchar,
    ct_vslemail         varchar,
    ct_vslcompany       varchar,
    ct_vslcontact       varchar,
    ct_vsldeleted       boolean NOT NULL DEFAULT false,
    ct_vsllastupdate    timestamp NOT NULL DEFAULT now()
);

-- Ports: India by customs location code (INMAA1), the world by UN/LOCODE.
CREATE TABLE lstportcountry (
    id          serial PRIMARY KEY,
    portcode    varchar,
    portname    varchar,
    countrycode varchar(2),
    countryname varchar
);

-- Customers by type: IMPA importer, NOPY notified party, TSMM MLO, CNGA container agent,
-- TSMS ship line, TSMT transporter, TEOP terminal operator. The program reads them as LstCustomer
-- with the id column ctID; ctid is a system column of every PostgreSQL table, so the rows are kept
-- in the table customer and LstCustomer is a view of it.
CREATE TABLE customer (
    customerid    serial PRIMARY KEY,
    ctcode        varchar,
    ctname        varchar,
    ctcontactname varchar,
    ctphone       varchar,
    ctemailid     varchar,
    ctaddress1    varchar,
    ctaddress2    varchar,
    ctaddress3    varchar,
    ctclienttype  varchar,
    strcusttype   varchar GENERATED ALWAYS AS (CASE ctclienttype
                      WHEN 'IMPA' THEN 'Importer' WHEN 'NOPY' THEN 'Notified Party' WHEN 'TSMM' THEN 'MLO'
                      WHEN 'CNGA' THEN 'Container Agent' WHEN 'TSMS' THEN 'Ship Line'
                      WHEN 'TSMT' THEN 'Transporter' WHEN 'TEOP' THEN 'Terminal Operator' END) STORED,
    ctlastupdate  timestamp NOT NULL DEFAULT now()
);
CREATE VIEW lstcustomer AS
    SELECT customerid AS ctid, ctcode, ctname, ctcontactname, ctphone, ctemailid, ctaddress1, ctaddress2,
           ctaddress3, ctclienttype, strcusttype, ctlastupdate
    FROM customer;

CREATE TABLE vesselprofile (
    vessel_id               serial PRIMARY KEY,
    imocode                 varchar,
    vesselcallsign          varchar,
    vesselname              varchar,
    vesselflag              varchar,
    vesselyblt              varchar,
    vesselclass             varchar,
    vesseltype              varchar,
    vesselownername         varchar,
    vesselowneremailid      varchar,
    vesselmobile            varchar,
    vesseltelno             varchar,
    vesselmastername        varchar,
    vesselmasternationality varchar,
    vesselmasteremailid     varchar,
    vesselmastercontact     varchar,
    portoforigin            varchar,
    portofarrival           varchar,
    lastportcalled          varchar,
    portcalledsno12         varchar,
    portcalledsno13         varchar,
    nextportcalled          varchar,
    cargodesc               varchar,
    vesselgrt               int,
    vesselnrt               int,
    lighthousedues          int DEFAULT 0,
    vesseldwt               int,
    vesselportdraft         varchar,
    vesselhsdraft           varchar,
    vesselecap              varchar,
    vesselrfpt              varchar,
    vesselspeed             varchar,
    vessellastupdate        timestamp NOT NULL DEFAULT now()
);

-- The agent's port branches (UpdateBranchList lists them by agentid).
CREATE TABLE lstagentport (
    agentportid        int PRIMARY KEY,
    agentid            int,
    agentname          varchar,
    agentportname      varchar,
    shortagentportname varchar,
    portcode           varchar,
    sitedesc           varchar
);

CREATE TABLE lstpackagetype (tscode varchar PRIMARY KEY, tsname varchar);
CREATE TABLE lstunits       (tscode varchar PRIMARY KEY, tsname varchar);
CREATE TABLE lstcargodesc   (cargodesc varchar PRIMARY KEY);
CREATE TABLE lstgoodsdesc   (goodsdesc varchar PRIMARY KEY);
CREATE TABLE lstmarksnum    (marksnum varchar PRIMARY KEY);

-- The code lists of the filing (clcodetype: PKG_CODE, IMDG_CD, EQU_Type, Nat_cargo ...).
CREATE TABLE lstcodelist (
    clid         serial PRIMARY KEY,
    clcodetype   varchar,
    clcode       varchar,
    clcodename   varchar,
    clcodedesc   varchar,
    cllastupdate timestamp NOT NULL DEFAULT now()
);

-- Voyages (IGM master). The names after lastupdate are copied from the pick lists by
-- sp_savevoyagedetails, so Form 3 and the voyage list read them from this table.
CREATE TABLE igmmaster (
    igmid                   serial PRIMARY KEY,
    agentportid             int,
    jobno                   int,
    jobdate                 date,
    custcode                varchar,
    igmno                   int DEFAULT 0,
    igmdate                 date,
    imovesselcode           varchar,
    vesselcode              varchar,
    voyageno                varchar,
    vesseltype              varchar,
    shiplinecode            varchar,
    shipagentcode           varchar,
    mastername              varchar,
    portofarrival           varchar,
    portoforigin            varchar,
    lastportcalled          varchar,
    portcalledsno12         varchar,
    portcalledsno13         varchar,
    totalnolines            int,
    cargodesc               varchar,
    exparrdate              timestamp,
    lighthousedues          int,
    sbcargo                 varchar,
    shipstoredecl           varchar,
    crewlistdecl            varchar,
    passengerlist           varchar,
    creweffectdecl          varchar,
    maritimedecl            varchar,
    cargodecl               varchar,
    terminalocode           varchar,
    icegateid               varchar,
    multivoyage             int DEFAULT 0,
    igm_ready               int DEFAULT 0,
    igmisjson               int DEFAULT 0,
    igm_sent_time           timestamp,
    igm_ackrecdtime         timestamp,
    lastupdate              timestamp NOT NULL DEFAULT now(),
    shortagentportname      varchar,
    agentportname           varchar,
    agentname               varchar,
    sitedesc                varchar,
    vesselname              varchar,
    vesselflag              varchar,
    vesselmasternationality varchar,
    vesselgrt               int,
    vesselnrt               int,
    shiplinename            varchar,
    terminaloperatorname    varchar,
    strportoforigin         varchar,
    strportofarrival        varchar,
    strlastportcalled       varchar,
    strportcalledsno12      varchar,
    strportcalledsno13      varchar,
    strvesseltype           varchar GENERATED ALWAYS AS (CASE vesseltype WHEN 'C' THEN 'Cargo' WHEN 'E' THEN 'Empty' END) STORED,
    strvesseltype1          varchar GENERATED ALWAYS AS (CASE vesseltype WHEN 'C' THEN 'Cargo' WHEN 'E' THEN 'Empty' END) STORED,
    intmultivoyage          int GENERATED ALWAYS AS (multivoyage) STORED,
    intigm_ready            int GENERATED ALWAYS AS (igm_ready) STORED
);

-- Cargo (B/L) lines of an IGM; line and sub-line number identify a line within its IGM.
CREATE TABLE cargodetails (
    cargolineid     serial PRIMARY KEY,
    igmid           int,
    jobno           int,
    jobdate         date,
    custcode        varchar,
    imovesselcode   varchar,
    vesselcode      varchar,
    voyageno        varchar,
    igmno           varchar,
    igmdate         date,
    lineno          int,
    sublineno       int,
    blno            varchar,
    bldate          date,
    portload        varchar,
    portdest        varchar,
    houseblno       varchar,
    housebldate     date,
    importercode    int,
    importername    varchar,
    impaddress1     varchar,
    impaddress2     varchar,
    impaddress3     varchar,
    nopycode        int,
    nameofparty     varchar,
    partyaddress1   varchar,
    partyaddress2   varchar,
    partyaddress3   varchar,
    natureofcargo   varchar,
    itemtype        varchar,
    cargomove       varchar,
    portdischarge   varchar,
    numberpack      int,
    typepack        varchar,
    grossweight     numeric(16,3),
    unitofweight    varchar,
    grossvolume     numeric(16,3),
    unitvolume      varchar,
    marksnum        varchar,
    goodsdesc       varchar,
    unocode         varchar,
    imocode         varchar,
    transitbondno   varchar,
    carriercode     varchar,
    mt              varchar,
    mlocode         varchar,
    igmclimporter   int,
    igmclconsignee  int,
    lastupdate      timestamp NOT NULL DEFAULT now(),
    strportload     varchar,   -- port names, copied from lstportcountry by sp_savecargodetails
    strportdest     varchar,
    importeraddress varchar GENERATED ALWAYS AS (trim(coalesce(impaddress1, '') || ' ' || coalesce(impaddress2, '') || ' ' || coalesce(impaddress3, ''))) STORED,
    partyaddress    varchar GENERATED ALWAYS AS (trim(coalesce(partyaddress1, '') || ' ' || coalesce(partyaddress2, '') || ' ' || coalesce(partyaddress3, ''))) STORED
);
