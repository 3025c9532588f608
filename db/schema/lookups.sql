-- The master tables that the F1 lookups (clsGblSearch) read, and the views their SQL names,
-- with the columns the lookups and their callers read. Plain SQLite; the server stand-in runs
-- every db/schema/*.sql at first start.

CREATE TABLE IF NOT EXISTS tblCountryMst (
    CountryId INTEGER PRIMARY KEY,
    Country TEXT NOT NULL,
    Curr TEXT,
    Symbol TEXT,
    Exchange REAL DEFAULT 0,
    IntegerPart TEXT,
    RealPart TEXT
);

CREATE TABLE IF NOT EXISTS tblSalesCountryMst (
    CountryId INTEGER PRIMARY KEY,
    CountryName TEXT NOT NULL,
    Active TEXT DEFAULT 'Y',
    CompanyId INTEGER,
    CreatedBy INTEGER,
    CreatedDate TEXT,
    ModifiedBy INTEGER,
    ModifiedDate TEXT
);

CREATE TABLE IF NOT EXISTS tblCountryAssignDtl (
    BuyerId INTEGER,
    CountryId INTEGER
);

-- Agents, vendors, units, banks and the other accounts: AccType tells which.
CREATE TABLE IF NOT EXISTS tblGenMst (
    AccId INTEGER PRIMARY KEY,
    AccName TEXT NOT NULL,
    AccType TEXT,
    ShCode TEXT,
    Addr1 TEXT, Addr2 TEXT, Addr3 TEXT, Area TEXT, City TEXT, State TEXT, Country TEXT,
    Pincode TEXT, Tel TEXT, Cell TEXT, Fax TEXT, Person TEXT, MailId TEXT, WebSite TEXT,
    STaxNo TEXT, CTaxNo TEXT, IACNo TEXT, AreaCode TEXT, SBINo TEXT, RegNo TEXT, STINNo TEXT,
    SwiftCode TEXT,
    UnitPerProd REAL DEFAULT 0,
    UnitPassword TEXT
);

CREATE TABLE IF NOT EXISTS tblBuyerMst (
    BuyerId INTEGER PRIMARY KEY,
    Buyer TEXT NOT NULL,
    ShCode TEXT,
    Addr1 TEXT, Addr2 TEXT, Addr3 TEXT, Area TEXT, City TEXT, State TEXT, Country TEXT,
    Pincode TEXT, Tel TEXT, Cell TEXT, Fax TEXT, Person TEXT, MailId TEXT, WebSite TEXT,
    STaxNo TEXT, CTaxNo TEXT, IACNo TEXT, AreaCode TEXT, SBINo TEXT, RegNo TEXT,
    AgentId INTEGER DEFAULT 0,
    ImporterId INTEGER DEFAULT 0,
    GBuyerId INTEGER DEFAULT 0,
    LeadDays INTEGER DEFAULT 0,
    SameAs TEXT DEFAULT 'N',
    PortFolio TEXT DEFAULT ''
);

-- The buyers a user may work on.
CREATE TABLE IF NOT EXISTS tblBuyerLog (
    BuyerId INTEGER,
    UserId INTEGER
);

-- A buyer with its agent (an account of tblGenMst) and its buyer group (another buyer).
CREATE VIEW IF NOT EXISTS BuyAgent AS
SELECT B.BuyerId, B.Buyer, B.ShCode, ifnull(A.AccName, '') AS Agent, ifnull(A.ShCode, '') AS AgShort,
       B.PortFolio, B.LeadDays AS BufferDays, G.Buyer AS BuyerGrp, B.GBuyerId, B.AgentId,
       B.Addr1, B.Addr2, B.Area, B.City, B.State, B.Country
FROM tblBuyerMst B
LEFT JOIN tblGenMst A ON A.AccId = B.AgentId
LEFT JOIN tblBuyerMst G ON G.BuyerId = B.GBuyerId;

-- Buyers and agents in one list, as the help that picks either reads it.
CREATE VIEW IF NOT EXISTS BuyAgentView AS
SELECT Buyer AS Name, ShCode, 'B' AS Type, BuyerId AS Id FROM tblBuyerMst
UNION ALL
SELECT AccName, ShCode, 'A', AccId FROM tblGenMst WHERE AccType = 'A';

CREATE TABLE IF NOT EXISTS tblUOMMst (
    UOMId INTEGER PRIMARY KEY,
    UOMCode TEXT NOT NULL,
    UOMDesc TEXT
);

CREATE TABLE IF NOT EXISTS tblUOMConvertMst (
    UOMConverterId INTEGER PRIMARY KEY,
    Base_UOMId INTEGER,
    Target_UOMId INTEGER,
    ToConvertOpr TEXT,
    ToConvertValue REAL
);

CREATE TABLE IF NOT EXISTS tblSeasonMst (
    SeasonId INTEGER PRIMARY KEY,
    Season TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblDivMst (
    DivId INTEGER PRIMARY KEY,
    Division TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblGarmentMst (
    GarmentId INTEGER PRIMARY KEY,
    Garment TEXT NOT NULL,
    Type TEXT,
    Gender TEXT,
    DivId INTEGER
);

-- The garment types a garment's Type names.
CREATE VIEW IF NOT EXISTS GarmentTypeView AS
SELECT 'K' AS Type, 'Knits' AS TypeName
UNION ALL SELECT 'W', 'Woven';

-- Item types (fabric qualities, trim types): Type 'F' fabric, 'T' trim, 'Y' yarn, 'K' knit.
CREATE TABLE IF NOT EXISTS tblTypeMst (
    TypeId INTEGER PRIMARY KEY,
    ItemType TEXT NOT NULL,
    Type TEXT,
    Active TEXT DEFAULT 'Y'
);

CREATE TABLE IF NOT EXISTS tblContentMst (
    ContentId INTEGER PRIMARY KEY,
    Content TEXT NOT NULL,
    Type TEXT
);

CREATE TABLE IF NOT EXISTS tblCountMst (
    CountId INTEGER PRIMARY KEY,
    Counts TEXT NOT NULL,
    CntCns TEXT,
    Active TEXT DEFAULT 'Y'
);

CREATE TABLE IF NOT EXISTS tblColorMst (
    ColorId INTEGER PRIMARY KEY,
    ColorCode TEXT,
    ColorDesc TEXT
);

CREATE TABLE IF NOT EXISTS tblSizeMst (
    SizeId INTEGER PRIMARY KEY,
    Sizes TEXT NOT NULL,
    SizeSlno INTEGER
);

CREATE TABLE IF NOT EXISTS tblComponentMst (
    ComponentId INTEGER PRIMARY KEY,
    Component TEXT NOT NULL,
    CType TEXT
);

CREATE TABLE IF NOT EXISTS tblGarCompMst (
    GarmentId INTEGER,
    ComponentId INTEGER,
    Slno INTEGER
);

CREATE TABLE IF NOT EXISTS tblDepartmentMst (
    Dept_Id INTEGER PRIMARY KEY,
    Description TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblDesignationMst (
    Desg_Id INTEGER PRIMARY KEY,
    Description TEXT NOT NULL,
    ManagFlag TEXT
);

CREATE TABLE IF NOT EXISTS tblCatMst (
    CatId INTEGER PRIMARY KEY,
    CatDesc TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblStylishMst (
    StylishId INTEGER PRIMARY KEY,
    StylishDesc TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblSampleTypeMst (
    STypeId INTEGER PRIMARY KEY,
    SampleType TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblTrackMst (
    TrackId INTEGER PRIMARY KEY,
    TrackName TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblPPMst (
    PPId INTEGER PRIMARY KEY,
    PPDesc TEXT NOT NULL,
    Type TEXT
);

CREATE TABLE IF NOT EXISTS tblTaxMst (
    TaxId INTEGER PRIMARY KEY,
    TaxName TEXT NOT NULL,
    TaxPer REAL DEFAULT 0,
    SubTaxName TEXT,
    SubType TEXT,
    SurPer REAL DEFAULT 0
);

CREATE TABLE IF NOT EXISTS tblProcessMst (
    ProcessId INTEGER PRIMARY KEY,
    Process TEXT NOT NULL,
    ShCode TEXT,
    GarmentType TEXT,
    SpecName TEXT, POName TEXT, IssName TEXT, RecName TEXT, RetName TEXT, QCName TEXT,
    POAllow TEXT, IssueAllow TEXT, RecAllow TEXT
);

CREATE TABLE IF NOT EXISTS tblProdProcessMst (
    ProdProcessId INTEGER PRIMARY KEY,
    ProdName TEXT NOT NULL,
    Type TEXT,
    LeadDays INTEGER DEFAULT 0,
    ProdPurchase TEXT,
    PaidByTorsatra TEXT
);

CREATE VIEW IF NOT EXISTS ProcessHelpView AS
SELECT ProdProcessId, ProdName, Type FROM tblProdProcessMst;

CREATE TABLE IF NOT EXISTS tblMachTypeMst (
    MachTypeId INTEGER PRIMARY KEY,
    MachineType TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblMachineMst (
    MachineId INTEGER PRIMARY KEY,
    MachineName TEXT NOT NULL,
    MachTypeId INTEGER
);

CREATE TABLE IF NOT EXISTS tblFabricMst (
    FabId INTEGER PRIMARY KEY,
    ItemCode TEXT,
    UserCode TEXT,
    TypeId INTEGER,
    ContentId INTEGER,
    CountId INTEGER,
    WeavenId INTEGER,
    Color TEXT,
    Width REAL DEFAULT 0,
    WidthUnit TEXT,
    GSM REAL DEFAULT 0,
    Rate REAL DEFAULT 0,
    UOMId INTEGER,
    RateUOMId INTEGER,
    Unit TEXT,
    SecUnit TEXT,
    OpStock REAL DEFAULT 0,
    StockQty REAL DEFAULT 0,
    OpStockA REAL DEFAULT 0,
    StockQtyA REAL DEFAULT 0,
    OpStockB REAL DEFAULT 0,
    StockQtyB REAL DEFAULT 0,
    Reference TEXT,
    Active TEXT DEFAULT 'Y'
);

-- A fabric with the names of its quality, content, count and weave.
CREATE VIEW IF NOT EXISTS FabricMst AS
SELECT F.*, T.ItemType, T.ItemType AS FabName, C.Content, N.Counts, W.ItemType AS WeavenType
FROM tblFabricMst F
LEFT JOIN tblTypeMst T ON T.TypeId = F.TypeId
LEFT JOIN tblContentMst C ON C.ContentId = F.ContentId
LEFT JOIN tblCountMst N ON N.CountId = F.CountId
LEFT JOIN tblTypeMst W ON W.TypeId = F.WeavenId;

CREATE TABLE IF NOT EXISTS tblTrimMst (
    TrimId INTEGER PRIMARY KEY,
    ItemCode TEXT,
    UserCode TEXT,
    ItemDesc TEXT,
    TypeId INTEGER,
    ContentId INTEGER,
    CatId INTEGER,
    ItColor TEXT,
    ItSize TEXT,
    ItStyle TEXT,
    UOMId INTEGER,
    RateUOMId INTEGER,
    Unit TEXT,
    Rate REAL DEFAULT 0,
    Currency TEXT,
    OpStock REAL DEFAULT 0,
    StockQty REAL DEFAULT 0,
    OpStockA REAL DEFAULT 0,
    StockQtyA REAL DEFAULT 0,
    OpStockB REAL DEFAULT 0,
    StockQtyB REAL DEFAULT 0,
    StockReq TEXT,
    Active TEXT DEFAULT 'Y'
);

-- A trim with the names of its type, content and category.
CREATE VIEW IF NOT EXISTS QryTrimMst AS
SELECT M.*, T.ItemType, T.ItemType AS Type, C.Content, K.CatDesc
FROM tblTrimMst M
LEFT JOIN tblTypeMst T ON T.TypeId = M.TypeId
LEFT JOIN tblContentMst C ON C.ContentId = M.ContentId
LEFT JOIN tblCatMst K ON K.CatId = M.CatId;

CREATE TABLE IF NOT EXISTS tblYarnMst (
    YarnId INTEGER PRIMARY KEY,
    YarnName TEXT NOT NULL,
    ItemCode TEXT,
    UserCode TEXT,
    TypeId INTEGER,
    ContentId INTEGER,
    CountId INTEGER,
    Color TEXT,
    Rate REAL DEFAULT 0,
    Unit TEXT,
    SecUnit TEXT,
    OpStock REAL DEFAULT 0,
    StockQty REAL DEFAULT 0,
    Reference TEXT,
    Active TEXT DEFAULT 'Y'
);

CREATE VIEW IF NOT EXISTS YarnMst AS
SELECT Y.*, T.ItemType, C.Content, N.Counts
FROM tblYarnMst Y
LEFT JOIN tblTypeMst T ON T.TypeId = Y.TypeId
LEFT JOIN tblContentMst C ON C.ContentId = Y.ContentId
LEFT JOIN tblCountMst N ON N.CountId = Y.CountId;

CREATE TABLE IF NOT EXISTS tblYarnTypeMst (
    Yarn_Type_Id INTEGER PRIMARY KEY,
    Yarn_Type TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS tblYarnCountMst (
    Yarn_Count_Id INTEGER PRIMARY KEY,
    Yarn_Count_Description TEXT NOT NULL
);

CREATE TABLE IF NOT EXISTS Yarn_Mst (
    Yarn_Id INTEGER PRIMARY KEY,
    Yarn_Code TEXT,
    Yarn_Type_Id INTEGER,
    Composition_Id INTEGER,
    Yarn_Count_Id INTEGER,
    Stock_Qty REAL DEFAULT 0,
    Source TEXT,
    Rate REAL DEFAULT 0,
    ReorderQty REAL DEFAULT 0,
    UOM_Id INTEGER
);

CREATE TABLE IF NOT EXISTS tblTermsTemplate (
    Terms_Template_Id INTEGER PRIMARY KEY,
    Terms_TemplateName TEXT NOT NULL,
    TemplateType TEXT
);
