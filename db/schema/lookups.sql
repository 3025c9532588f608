-- The master tables that the F1 lookups (clsGblSearch) read, and the views their SQL names,
-- with the columns the lookups and their callers read. Plain SQLite; the server stand-in runs
-- every db/schema/*.sql at first start.

create table tblCountryMst (
    CountryId INTEGER PRIMARY KEY,
    Country TEXT NOT NULL,
    Curr TEXT,
    Symbol TEXT,
    Exchange REAL DEFAULT 0,
    IntegerPart TEXT,
    RealPart TEXT
);

create table tblSalesCountryMst (
    CountryId INTEGER PRIMARY KEY,
    CountryName TEXT NOT NULL,
    Active TEXT DEFAULT 'Y',
    CompanyId INTEGER,
    CreatedBy INTEGER,
    CreatedDate TEXT,
    ModifiedBy INTEGER,
    ModifiedDate TEXT
);

create table tblCountryAssignDtl (
    BuyerId INTEGER,
    CountryId INTEGER
);

-- tblGenMst (agents, vendors, units, banks: AccType tells which), tblCompanyMst and tblBuyerLog
-- stand in admin.sql.

-- The kinds of account of tblGenMst, by AccType.
create table MasterType (
    Type TEXT PRIMARY KEY,
    MasterType TEXT NOT NULL
);
insert into MasterType (Type, MasterType) values
    ('A', 'Agent'), ('B', 'Bank'), ('F', 'Factory'), ('O', 'Others'), ('P', 'Processor'),
    ('S', 'Supplier'), ('T', 'Trim Supplier'), ('U', 'Unit');

-- The trim categories a supplier (tblGenMst) deals in.
create table tblCategoryAssignDtl (
    GenId INTEGER,
    CatId INTEGER
);

-- The parameters under the name the parameter help gives them.
create view tblParameter AS SELECT * FROM tblParameters;

create table tblBuyerMst (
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

-- A buyer with its agent (an account of tblGenMst) and its buyer group (another buyer).
create view BuyAgent AS
SELECT B.BuyerId, B.Buyer, B.ShCode, ifnull(A.AccName, '') AS Agent, ifnull(A.ShCode, '') AS AgShort,
       B.PortFolio, B.LeadDays AS BufferDays, G.Buyer AS BuyerGrp, B.GBuyerId, B.AgentId,
       B.Addr1, B.Addr2, B.Area, B.City, B.State, B.Country
FROM tblBuyerMst B
LEFT JOIN tblGenMst A ON A.AccId = B.AgentId
LEFT JOIN tblBuyerMst G ON G.BuyerId = B.GBuyerId;

-- Buyers and agents in one list, as the help that picks either reads it.
create view BuyAgentView AS
SELECT Buyer AS Name, ShCode, 'B' AS Type, BuyerId AS Id FROM tblBuyerMst
UNION ALL
SELECT AccName, ShCode, 'A', AccId FROM tblGenMst WHERE AccType = 'A';

create table tblUOMMst (
    UOMId INTEGER PRIMARY KEY,
    UOMCode TEXT NOT NULL,
    UOMDesc TEXT
);

create table tblUOMConvertMst (
    UOMConverterId INTEGER PRIMARY KEY,
    Base_UOMId INTEGER,
    Target_UOMId INTEGER,
    ToConvertOpr TEXT,
    ToConvertValue REAL
);

create table tblSeasonMst (
    SeasonId INTEGER PRIMARY KEY,
    Season TEXT NOT NULL
);

create table tblDivMst (
    DivId INTEGER PRIMARY KEY,
    Division TEXT NOT NULL
);

create table tblGarmentMst (
    GarmentId INTEGER PRIMARY KEY,
    Garment TEXT NOT NULL,
    Type TEXT,
    Gender TEXT,
    DivId INTEGER
);

-- The garment types a garment's Type names.
create view GarmentTypeView AS
SELECT 'K' AS Type, 'Knits' AS TypeName
UNION ALL SELECT 'W', 'Woven';

-- Item types (fabric qualities, trim types): Type 'F' fabric, 'T' trim, 'Y' yarn, 'K' knit.
create table tblTypeMst (
    TypeId INTEGER PRIMARY KEY,
    ItemType TEXT NOT NULL,
    Type TEXT,
    Active TEXT DEFAULT 'Y'
);

create table tblContentMst (
    ContentId INTEGER PRIMARY KEY,
    Content TEXT NOT NULL,
    Type TEXT,
    Active TEXT DEFAULT 'Y'
);

create table tblCountMst (
    CountId INTEGER PRIMARY KEY,
    Counts TEXT NOT NULL,
    CntCns TEXT,
    Reed TEXT,
    Pick TEXT,
    Active TEXT DEFAULT 'Y'
);

create table tblColorMst (
    ColorId INTEGER PRIMARY KEY,
    ColorCode TEXT,
    ColorDesc TEXT
);

create table tblSizeMst (
    SizeId INTEGER PRIMARY KEY,
    Sizes TEXT NOT NULL,
    SizeSlno INTEGER
);

create table tblComponentMst (
    ComponentId INTEGER PRIMARY KEY,
    Component TEXT NOT NULL,
    CType TEXT
);

create table tblGarCompMst (
    GarmentId INTEGER,
    ComponentId INTEGER,
    Slno INTEGER
);

create table tblDepartmentMst (
    Dept_Id INTEGER PRIMARY KEY,
    Description TEXT NOT NULL
);

create table tblDesignationMst (
    Desg_Id INTEGER PRIMARY KEY,
    Description TEXT NOT NULL,
    ManagFlag TEXT
);

create table tblCatMst (
    CatId INTEGER PRIMARY KEY,
    CatDesc TEXT NOT NULL
);

create table tblStylishMst (
    StylishId INTEGER PRIMARY KEY,
    StylishDesc TEXT NOT NULL
);

create table tblSampleTypeMst (
    STypeId INTEGER PRIMARY KEY,
    SampleType TEXT NOT NULL
);

create table tblTrackMst (
    TrackId INTEGER PRIMARY KEY,
    TrackName TEXT NOT NULL
);

create table tblPPMst (
    PPId INTEGER PRIMARY KEY,
    PPDesc TEXT NOT NULL,
    Type TEXT,
    Slno INTEGER DEFAULT 0
);

create table tblTaxMst (
    TaxId INTEGER PRIMARY KEY,
    TaxName TEXT NOT NULL,
    TaxPer REAL DEFAULT 0,
    SubTaxName TEXT,
    SubType TEXT,
    SurPer REAL DEFAULT 0
);

create table tblProcessMst (
    ProcessId INTEGER PRIMARY KEY,
    Process TEXT NOT NULL,
    ShCode TEXT,
    GarmentType TEXT,
    Type TEXT,
    JobWork TEXT DEFAULT 'N',
    PoApp TEXT DEFAULT 'N',
    SpecName TEXT, POName TEXT, IssName TEXT, RecName TEXT, RetName TEXT, QCName TEXT,
    POAllow TEXT, IssueAllow TEXT, RecAllow TEXT
);

create table tblProdProcessMst (
    ProdProcessId INTEGER PRIMARY KEY,
    ProdName TEXT NOT NULL,
    Type TEXT,
    LeadDays INTEGER DEFAULT 0,
    ProdPurchase TEXT,
    PaidByTorsatra TEXT
);

create view ProcessHelpView AS
SELECT ProdProcessId, ProdName, Type FROM tblProdProcessMst;

create table tblMachTypeMst (
    MachTypeId INTEGER PRIMARY KEY,
    MachineType TEXT NOT NULL
);

create table tblMachineMst (
    MachineId INTEGER PRIMARY KEY,
    MachineName TEXT NOT NULL,
    MachTypeId INTEGER
);

create table tblFabricMst (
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
create view FabricMst AS
SELECT F.*, T.ItemType, T.ItemType AS FabName, C.Content, N.Counts, W.ItemType AS WeavenType
FROM tblFabricMst F
LEFT JOIN tblTypeMst T ON T.TypeId = F.TypeId
LEFT JOIN tblContentMst C ON C.ContentId = F.ContentId
LEFT JOIN tblCountMst N ON N.CountId = F.CountId
LEFT JOIN tblTypeMst W ON W.TypeId = F.WeavenId;

create table tblTrimMst (
    TrimId INTEGER PRIMARY KEY,
    ItemCode TEXT,
    UserCode TEXT,
    ItemDesc TEXT,
    ItemType TEXT,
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
create view QryTrimMst AS
SELECT M.*, T.ItemType AS Type, C.Content, K.CatDesc
FROM tblTrimMst M
LEFT JOIN tblTypeMst T ON T.TypeId = M.TypeId
LEFT JOIN tblContentMst C ON C.ContentId = M.ContentId
LEFT JOIN tblCatMst K ON K.CatId = M.CatId;

create table tblYarnMst (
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

create view YarnMst AS
SELECT Y.*, T.ItemType, C.Content, N.Counts
FROM tblYarnMst Y
LEFT JOIN tblTypeMst T ON T.TypeId = Y.TypeId
LEFT JOIN tblContentMst C ON C.ContentId = Y.ContentId
LEFT JOIN tblCountMst N ON N.CountId = Y.CountId;

create table tblYarnTypeMst (
    Yarn_Type_Id INTEGER PRIMARY KEY,
    Yarn_Type TEXT NOT NULL
);

create table tblYarnCountMst (
    Yarn_Count_Id INTEGER PRIMARY KEY,
    Yarn_Count_Description TEXT NOT NULL
);

create table Yarn_Mst (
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

create table tblTermsTemplate (
    Terms_Template_Id INTEGER PRIMARY KEY,
    Terms_TemplateName TEXT NOT NULL,
    TemplateType TEXT
);

create table tblShipmentMst (
    ShipNo INTEGER PRIMARY KEY,
    InvNo TEXT,
    InvDt TEXT,
    EntryDt TEXT,
    Remarks TEXT,
    CompanyId INTEGER,
    BuyerId INTEGER
);

-- The colours a colour template holds.
create table tblColor_Template_Detail (
    Color_Template_Id INTEGER,
    ColorId INTEGER
);

-- A buyer's and division's basic trims.
create table tblBasicTrim_Template (
    Basic_Trim_Template_Id INTEGER PRIMARY KEY,
    TemplateName TEXT NOT NULL,
    BuyerId INTEGER,
    DeptId INTEGER
);

create table tblBasicTrim_Template_Detail (
    Basic_Trim_Template_Id INTEGER,
    TrimId INTEGER
);
