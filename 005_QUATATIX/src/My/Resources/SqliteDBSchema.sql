CREATE TABLE SysConfig (
    id INTEGER PRIMARY KEY,
    IntVal INTEGER,
    StrVal TEXT,
    DateVal TEXT
);

CREATE TABLE GlobalConfig (
    frmUID TEXT PRIMARY KEY,
    XmlData TEXT
);

CREATE TABLE company (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    address TEXT,
    contact TEXT,
    email TEXT,
    website TEXT,
    taxRegNum TEXT,
    currencySymbol TEXT,
    CurrentDate TEXT,
    currencyFormalName TEXT,
    currencyDecimalPortion TEXT,
    cntID INTEGER,
    Culture TEXT,
    DateFormat TEXT,
    ActiveFyID INTEGER
);

CREATE TABLE country (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    currency TEXT DEFAULT '',
    fractionalUnit TEXT DEFAULT '',
    Culture TEXT DEFAULT '',
    FyStartMonth INTEGER DEFAULT 1
);

CREATE TABLE state (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    cnt_id INTEGER,
    title TEXT
);

CREATE TABLE city (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    State_ID INTEGER,
    title TEXT
);

CREATE TABLE CustomerType (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT
);

CREATE TABLE FinancialYear (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    FyStartDate TEXT,
    FyEndDate TEXT,
    Status INTEGER,
    BookName TEXT
);

CREATE TABLE User (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    email TEXT,
    mobile TEXT,
    pwd TEXT,
    isAdmin INTEGER
);

CREATE TABLE printsetup (
    id INTEGER PRIMARY KEY,
    LogoPath TEXT,
    PrintMsrFormAfterSave INTEGER
);

CREATE TABLE mastersetup (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    MasterCode INTEGER,
    Title TEXT,
    Prefix TEXT,
    Sufix TEXT,
    StartNum INTEGER,
    FiledWidth INTEGER,
    isActive INTEGER,
    PrvKey INTEGER
);

CREATE TABLE SystemReport (
    PKID INTEGER PRIMARY KEY AUTOINCREMENT,
    ReportName TEXT,
    Remark TEXT,
    ReportType INTEGER,
    isActive INTEGER,
    ReportPath TEXT
);

CREATE TABLE acctypes (
    id INTEGER PRIMARY KEY,
    title TEXT,
    BalType INTEGER,
    GroupNature INTEGER,
    ReqConDetails INTEGER,
    ReqTaxDetails INTEGER,
    ReqBankDetails INTEGER,
    ReqCustomDetails INTEGER
);

CREATE TABLE VoucherType (
    id INTEGER PRIMARY KEY,
    title TEXT,
    ParentType INTEGER,
    IsReadOnly INTEGER
);

CREATE TABLE TaxClass (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    isDefault INTEGER
);

CREATE TABLE unit (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT
);

CREATE TABLE locations (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT
);

CREATE TABLE process (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    rate NUMERIC,
    durationDays INTEGER,
    remark TEXT
);

CREATE TABLE ItemCats (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    PrimeryCatId INTEGER,
    isDefault INTEGER
);

CREATE TABLE msrfrms (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    remark TEXT
);

CREATE TABLE msrfrmques (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    msrfrmid INTEGER REFERENCES msrfrms (id) ON DELETE CASCADE,
    title TEXT,
    defaultopts TEXT,
    remark TEXT,
    sr INTEGER DEFAULT 0
);

CREATE TABLE account (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    code TEXT UNIQUE,
    acctype INTEGER,
    catid INTEGER,
    gender INTEGER,
    honorific INTEGER,
    maritalstatus INTEGER,
    title TEXT NOT NULL,
    address TEXT,
    contact TEXT,
    mobile TEXT,
    email TEXT,
    dob TEXT,
    remark TEXT,
    imageid TEXT,
    CountryId INTEGER,
    StateId INTEGER,
    CityId INTEGER,
    StatusTag INTEGER NOT NULL,
    Company TEXT,
    custom1 TEXT,
    custom2 TEXT,
    custom3 TEXT,
    custom4 TEXT,
    custom5 TEXT,
    AllowedDiscount NUMERIC,
    CreditLimit NUMERIC,
    CreditDays INTEGER,
    MngBB INTEGER,
    preferred_PL_ID INTEGER,
    TaxRate NUMERIC,
    TaxClassID INTEGER,
    isDefault INTEGER,
    GroupNature INTEGER,
    ReadOnly INTEGER,
    EnableCheckPrinting INTEGER,
    BankName TEXT,
    BankAccountNumber TEXT,
    BankCode TEXT,
    PartyTaxRegNum TEXT,
    CreatedBy INTEGER,
    CreationDate TEXT,
    EditedBy INTEGER,
    EditedDate TEXT
);

CREATE TABLE item (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    title TEXT,
    CatID INTEGER,
    code TEXT NOT NULL UNIQUE,
    isService INTEGER,
    price NUMERIC,
    taxId INTEGER,
    remark TEXT,
    msrFrmId INTEGER,
    unitid INTEGER,
    discRate NUMERIC,
    DefaultExpenseAcc INTEGER,
    DefaultRevenueAcc INTEGER,
    PrdDuration INTEGER,
    prdCapPD INTEGER
);

CREATE TABLE itemProcess (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    itemid INTEGER REFERENCES item (PkID) ON DELETE CASCADE,
    ProcessId INTEGER,
    rate NUMERIC,
    duration INTEGER,
    sr INTEGER
);

CREATE TABLE Voucher (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    FyID INTEGER,
    VcType INTEGER,
    BookId INTEGER,
    SerialNumber INTEGER,
    VCNumber TEXT,
    VcDate TEXT,
    UserId INTEGER,
    SubTotal NUMERIC,
    TaxAmount NUMERIC,
    roundedOff NUMERIC,
    gtotal NUMERIC,
    remark TEXT,
    isCancelled INTEGER,
    JobStatus INTEGER,
    Priority INTEGER,
    Address TEXT,
    contact TEXT,
    DeliveryDate TEXT,
    TrialDate TEXT,
    DeliveredDate TEXT,
    isDelivered INTEGER,
    A_AccID INTEGER,
    B_AccID INTEGER,
    C_AccID INTEGER,
    D_AccID INTEGER,
    E_AccID INTEGER,
    PR_Period INTEGER,
    PR_ST_Date TEXT,
    PR_TO_Date TEXT
);

CREATE TABLE VoucherItem (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    FyId INTEGER,
    VcType INTEGER,
    VoucherId INTEGER REFERENCES Voucher (PkID) ON DELETE CASCADE,
    VoucherDate TEXT,
    ItemId INTEGER,
    UnitId INTEGER,
    price NUMERIC,
    isService INTEGER,
    taxId INTEGER,
    taxrate NUMERIC,
    TaxAmount NUMERIC,
    discRate NUMERIC,
    discAmunt NUMERIC,
    SubAmount NUMERIC,
    LineTotal NUMERIC,
    qnt NUMERIC,
    IQnt NUMERIC,
    OQnt NUMERIC,
    LineSr INTEGER,
    remark TEXT,
    isCompleted INTEGER,
    msrFrmID INTEGER,
    isDelivered INTEGER,
    DeliveredDate TEXT,
    DefaultRevenueAcc INTEGER,
    DefaultExpenseAcc INTEGER,
    TrialDate TEXT,
    TrialDone INTEGER,
    MsrBookID INTEGER,
    DeliveryDate TEXT,
    isUrgent INTEGER,
    DelDuration INTEGER
);

CREATE TABLE VoucherItemProcess (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    VoucherID INTEGER,
    VoucherLineID INTEGER REFERENCES VoucherItem (PkID) ON DELETE CASCADE,
    ItemID INTEGER,
    ProcessId INTEGER,
    workerId INTEGER,
    CustomerID INTEGER,
    Qty INTEGER,
    Rate NUMERIC,
    wages NUMERIC,
    status INTEGER,
    remark TEXT,
    AssignDate TEXT,
    WorkerDelDate TEXT,
    CompletedDate TEXT,
    LocId INTEGER,
    PayrollID INTEGER,
    WrkCat INTEGER,
    duration INTEGER,
    rating INTEGER,
    Sr INTEGER,
    isPaid INTEGER
);

CREATE TABLE VoucherItemMsr (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    VoucherID INTEGER,
    VoucherLineId INTEGER REFERENCES VoucherItem (PkID) ON DELETE CASCADE,
    quesid INTEGER,
    answervalue TEXT
);

CREATE TABLE VoucherItemAttachment (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    atype INTEGER,
    VoucherLineId INTEGER REFERENCES VoucherItem (PkID) ON DELETE CASCADE,
    path TEXT,
    cat_file_id INTEGER,
    VoucherID INTEGER,
    print_in_report INTEGER,
    remark TEXT
);

CREATE TABLE VoucherPosting (
    PkID INTEGER PRIMARY KEY AUTOINCREMENT,
    FyID INTEGER,
    PostType INTEGER,
    VcType INTEGER,
    VcDate TEXT,
    VcId INTEGER REFERENCES Voucher (PkID) ON DELETE CASCADE,
    VcLineID INTEGER,
    sr INTEGER,
    AccId INTEGER,
    amount NUMERIC,
    Dr NUMERIC,
    Cr NUMERIC,
    RefAccID INTEGER,
    CustomString1 TEXT,
    CustomString2 TEXT,
    isChild INTEGER
);

CREATE INDEX ix_msrfrmques_msrfrmid ON msrfrmques (msrfrmid);
CREATE INDEX ix_itemProcess_itemid ON itemProcess (itemid);
CREATE INDEX ix_VoucherItem_VoucherId ON VoucherItem (VoucherId);
CREATE INDEX ix_VoucherItemProcess_VoucherLineID ON VoucherItemProcess (VoucherLineID);
CREATE INDEX ix_VoucherItemMsr_VoucherLineId ON VoucherItemMsr (VoucherLineId);
CREATE INDEX ix_VoucherItemAttachment_VoucherLineId ON VoucherItemAttachment (VoucherLineId);
CREATE INDEX ix_VoucherPosting_VcId ON VoucherPosting (VcId);
CREATE INDEX ix_VoucherPosting_AccId ON VoucherPosting (AccId);

CREATE VIEW RunningProcess AS
SELECT vip.VoucherLineID AS VoucherLineID, vip.id AS CurrentPID, vip.ProcessId AS ProcessId,
    process.title AS CurrentProcess, vip.workerId AS workerId, wkr.title AS CurrentWorker,
    vip.AssignDate AS AssignDate, vip.WorkerDelDate AS WorkerDelDate, vip.CompletedDate AS CompletedDate,
    vip.duration AS duration, vip.wages AS wages, vip.Rate AS rate
FROM VoucherItemProcess AS vip
LEFT JOIN process ON vip.ProcessId = process.PkID
LEFT JOIN account AS wkr ON vip.workerId = wkr.PkID
WHERE vip.id = (SELECT cur.id FROM VoucherItemProcess AS cur
    WHERE cur.VoucherLineID = vip.VoucherLineID AND cur.status = 1
    ORDER BY cur.Sr, cur.id LIMIT 1);

CREATE VIEW PreviousVisits AS
SELECT Voucher.A_AccID AS A_AccId, MAX(Voucher.VcDate) AS PrvVisitDate
FROM Voucher
WHERE Voucher.VcType = 1 AND Voucher.A_AccID IS NOT NULL
GROUP BY Voucher.A_AccID;

CREATE VIEW PreviousMsr AS
SELECT Voucher.A_AccID AS A_AccId, VoucherItem.ItemId AS ItemId,
    VoucherItem.VoucherDate AS LastVisitDate, VoucherItem.PkID AS VoucherLineID
FROM VoucherItem
JOIN Voucher ON VoucherItem.VoucherId = Voucher.PkID
WHERE VoucherItem.PkID = (SELECT vi.PkID FROM VoucherItem AS vi
    JOIN Voucher AS v ON vi.VoucherId = v.PkID
    WHERE v.A_AccID = Voucher.A_AccID AND vi.ItemId = VoucherItem.ItemId
    AND EXISTS (SELECT 1 FROM VoucherItemMsr AS m WHERE m.VoucherLineId = vi.PkID)
    ORDER BY vi.VoucherDate DESC, vi.PkID DESC LIMIT 1);

INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (999, 15004, NULL, NULL);
INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (1000, 7, NULL, NULL);
INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (1001, 3, NULL, NULL);
INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (1002, 2, NULL, NULL);
INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (1003, 1, NULL, NULL);
INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (1004, 0, NULL, NULL);
INSERT INTO SysConfig (id, IntVal, StrVal, DateVal) VALUES (1005, 0, NULL, NULL);

INSERT INTO User (id, title, email, mobile, pwd, isAdmin) VALUES (1, 'Administrator', '', '', '', 0);

INSERT INTO printsetup (id, LogoPath, PrintMsrFormAfterSave) VALUES (1, NULL, 0);

INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (1, 2001, 'Worker', 'W', '', 1, 4, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (2, 2002, 'Customer', 'C', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (3, 2003, 'Invoice', 'INV', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (4, 2004, 'Receipt', 'RCP', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (5, 2005, 'Payment', 'PMT', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (6, 2006, 'Payroll', 'PR', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (7, 2007, 'Journal', 'JV', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (8, 2008, 'Stock transfer', 'ST', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (9, 2009, 'Sales order', 'SO', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (10, 2010, 'Purchase order', 'PO', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (11, 2011, 'Sales quote', 'SQ', '', 1, 5, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (12, 2012, 'Inventory', 'ITM', '', 1, 4, 1, 0);
INSERT INTO mastersetup (PkID, MasterCode, Title, Prefix, Sufix, StartNum, FiledWidth, isActive, PrvKey) VALUES (13, 2013, 'Service', 'SRV', '', 1, 4, 1, 0);

INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (1, 'Asset', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (2, 'Liability', 2, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (3, 'Revenue', 2, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (4, 'Expense', 1, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (5, 'Fixed Assets', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (6, 'Investments', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (7, 'Current Assets', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (8, 'Loans (Liability)', 2, 2, 1, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (9, 'Current Liabilities', 2, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (10, 'Sales Accounts', 2, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (11, 'Direct Income', 2, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (12, 'Indirect Income', 2, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (13, 'Purchase Accounts', 1, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (14, 'Direct Expenses', 1, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (15, 'Indirect Expenses', 1, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (16, 'Debtors', 1, 2, 1, 1, 2, 1);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (17, 'Creditors', 2, 2, 1, 1, 2, 1);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (18, 'Bank Loans', 2, 2, 1, 2, 1, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (19, 'Bank Accounts', 1, 2, 1, 2, 1, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (20, 'Cash in Hand', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (21, 'Secured Loans', 2, 2, 1, 2, 1, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (22, 'Unsecured Loans', 2, 2, 1, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (23, 'Taxes and Duties', 2, 2, 2, 1, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (24, 'Stock in Hand', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (25, 'Employees', 2, 2, 1, 2, 1, 1);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (26, 'Workers', 2, 2, 1, 2, 1, 1);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (27, 'Nominal Account (P&L)', 1, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (28, 'Nominal Account (BS)', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (29, 'Rounded off', 1, 1, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (30, 'Suspense Account', 1, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (31, 'Capital Accounts', 2, 2, 2, 2, 2, 2);
INSERT INTO acctypes (id, title, BalType, GroupNature, ReqConDetails, ReqTaxDetails, ReqBankDetails, ReqCustomDetails) VALUES (32, 'Services Account', 2, 1, 2, 2, 2, 2);

INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (1, 'Sales', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (2, 'Receipt', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (3, 'Purchase', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (4, 'Payment', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (5, 'Contra', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (6, 'Journal', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (7, 'Sales Order', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (8, 'Purchase Order', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (9, 'Sales Return', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (10, 'Purchase Return', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (11, 'Stock Transfer', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (12, 'Opening Balance', 0, 1);
INSERT INTO VoucherType (id, title, ParentType, IsReadOnly) VALUES (13, 'Payroll', 0, 1);

INSERT INTO TaxClass (id, title, isDefault) VALUES (1, 'Tax exempted', 1);
INSERT INTO TaxClass (id, title, isDefault) VALUES (2, 'Taxable', 2);

INSERT INTO unit (id, title) VALUES (1, 'Nos');
INSERT INTO unit (id, title) VALUES (2, 'Pcs');
INSERT INTO unit (id, title) VALUES (3, 'Set');
INSERT INTO unit (id, title) VALUES (4, 'Pair');
INSERT INTO unit (id, title) VALUES (5, 'Mtr');

INSERT INTO locations (id, title) VALUES (1, 'Shop');
INSERT INTO locations (id, title) VALUES (2, 'Workshop');

INSERT INTO ItemCats (id, title, PrimeryCatId, isDefault) VALUES (1, 'General', 0, 1);

INSERT INTO process (PkID, title, rate, durationDays, remark) VALUES (1, 'Cutting', 100, 1, '');
INSERT INTO process (PkID, title, rate, durationDays, remark) VALUES (2, 'Stitching', 200, 4, '');
INSERT INTO process (PkID, title, rate, durationDays, remark) VALUES (3, 'Finishing', 20, 1, '');

INSERT INTO msrfrms (id, title, remark) VALUES (1, 'Gents', 'Shirt, trouser and suit');
INSERT INTO msrfrms (id, title, remark) VALUES (2, 'Ladies', 'Skirt suit');

INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Length', '', '', 1);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Chest', '', '', 2);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Waist', '', '', 3);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Seat', '', '', 4);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Shoulder', '', '', 5);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Sleeve', '', '', 6);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Neck', '', '', 7);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (1, 'Trouser length', '', '', 8);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Length', '', '', 1);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Bust', '', '', 2);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Waist', '', '', 3);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Hip', '', '', 4);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Shoulder', '', '', 5);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Sleeve', '', '', 6);
INSERT INTO msrfrmques (msrfrmid, title, defaultopts, remark, sr) VALUES (2, 'Skirt length', '', '', 7);

INSERT INTO country (id, title, currency, fractionalUnit, Culture, FyStartMonth) VALUES (1, 'India', 'Rupee', 'Paisa', 'en-IN', 4);
INSERT INTO country (id, title, currency, fractionalUnit, Culture, FyStartMonth) VALUES (2, 'United Kingdom', 'Pound', 'Penny', 'en-GB', 4);
INSERT INTO country (id, title, currency, fractionalUnit, Culture, FyStartMonth) VALUES (3, 'United States', 'Dollar', 'Cent', 'en-US', 1);
INSERT INTO country (id, title, currency, fractionalUnit, Culture, FyStartMonth) VALUES (4, 'Canada', 'Dollar', 'Cent', 'en-CA', 1);
INSERT INTO country (id, title, currency, fractionalUnit, Culture, FyStartMonth) VALUES (5, 'Australia', 'Dollar', 'Cent', 'en-AU', 7);

INSERT INTO state (id, cnt_id, title) VALUES (1, 1, 'Maharashtra');

INSERT INTO city (id, State_ID, title) VALUES (1, 1, 'Mumbai');

INSERT INTO CustomerType (PkID, title) VALUES (1, 'General');
INSERT INTO CustomerType (PkID, title) VALUES (2, 'Regular');
INSERT INTO CustomerType (PkID, title) VALUES (3, 'VIP')
