-- db1.db: the local database of the program (optUseLocalDatabase), built with
--   sqlite3 db1.db < db1.sql
--
-- The tables and columns are those the SQL in Fundraising/modDatabase*.vb and frm*.vb uses.
-- The provider gives each column the .NET type of its declared type:
--   INTEGER -> Int64 (the keys), INT -> Int32, BIT -> Boolean (any non-zero value reads True),
--   DOUBLE -> Double (money; a column declared REAL would come back as Single), TEXT -> String.
-- Dates are TEXT: the code writes them as "yyyy/MM/dd" text (modOptions.DateFormat) and compares
-- them as text; a DATE/DATETIME column would be parsed by the provider and fail on that format.
-- A flag is BIT where the code reads it as a Boolean (check boxes, "= False"), INT where it
-- compares it with 1 or copies it into SQL text (SpecialDonor, DD, Used, BatchOpen,
-- ReminderSend, OverdueSend, Renew).
-- Keys are AUTOINCREMENT so that an id is never used twice: the code finds a new row by
-- taking the last row that a query returns. "No reference" is stored as 0.

CREATE TABLE Users (
    UserID INTEGER PRIMARY KEY AUTOINCREMENT,
    Username TEXT,
    Password TEXT,
    Details TEXT,
    UserType INT,
    UserRights TEXT,
    Active BIT
);

CREATE TABLE Donors (
    DonorID INTEGER PRIMARY KEY AUTOINCREMENT,
    FirstName TEXT,
    MiddleInitial TEXT,
    LastName TEXT,
    dTitle INT,
    Sex INT,
    dType INT,
    BirthDate TEXT,
    dMaritalStatus INT,
    JobTitle TEXT,
    Company TEXT,
    SSN TEXT,
    PhoneHome TEXT,
    PhoneWork TEXT,
    PhoneMobile TEXT,
    Email TEXT,
    Address1 TEXT,
    Address2 TEXT,
    BadAddress BIT,
    City TEXT,
    State TEXT,
    Zip TEXT,
    Country TEXT,
    AddDate TEXT,
    AddUser INT,
    ModifyDate TEXT,
    ModifyUser INT,
    Misc TEXT,
    Active BIT,
    Nickname TEXT,
    SpecialDonor INT,
    nocall BIT,
    nomail BIT,
    noexchange BIT,
    deceased BIT,
    cDonorID TEXT,
    HFirstName TEXT,
    HMI TEXT,
    HLastName TEXT,
    HNickName TEXT,
    HBirthDate TEXT
);

CREATE TABLE Donors_Title (
    idTitle INTEGER PRIMARY KEY AUTOINCREMENT,
    TitleName TEXT,
    Active BIT
);

CREATE TABLE Donors_Groups (
    idGroup INTEGER PRIMARY KEY AUTOINCREMENT,
    GroupName TEXT,
    GroupDetails TEXT,
    Active BIT
);

CREATE TABLE Donors_Groups_Memberships (
    idMembership INTEGER PRIMARY KEY AUTOINCREMENT,
    DonorID INT,
    GroupID INT
);

CREATE TABLE Donors_Addresses (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    idDonor INT,
    Phone TEXT,
    Email TEXT,
    Address1 TEXT,
    Address2 TEXT,
    City TEXT,
    State TEXT,
    Zip TEXT,
    Country TEXT,
    Details TEXT
);

CREATE TABLE Donors_Communications (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    idDonor INT,
    aDate TEXT,
    aType INT,
    idCampaign INT,
    Response TEXT,
    AddUser INT,
    AddDate TEXT,
    ModifyUser INT,
    ModifyDate TEXT
);

CREATE TABLE Donors_Occasions (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    idDonor INT,
    aDate TEXT,
    OccasionTypeID INT,
    details TEXT,
    AddUser INT,
    AddDate TEXT,
    ModifyUser INT,
    ModifyDate TEXT
);

CREATE TABLE Donors_Occasions_Types (
    idOccasionType INTEGER PRIMARY KEY AUTOINCREMENT,
    name TEXT,
    frequency INT,
    Active BIT
);

CREATE TABLE Donors_Family_Relations (
    idRelation INTEGER PRIMARY KEY AUTOINCREMENT,
    idType INT,
    Member1 INT,
    Member2 INT,
    DD INT
);

CREATE TABLE Donors_Family_Relations_Types (
    idRelationType INTEGER PRIMARY KEY AUTOINCREMENT,
    name TEXT,
    Active BIT
);

CREATE TABLE Donors_Family_Members (
    MemberID INTEGER PRIMARY KEY AUTOINCREMENT,
    FirstName TEXT,
    MiddleInitial TEXT,
    LastName TEXT,
    dTitle INT,
    Sex INT,
    dType INT,
    BirthDate TEXT,
    dMaritalStatus INT,
    JobTitle TEXT,
    Company TEXT,
    SSN TEXT,
    PhoneHome TEXT,
    PhoneWork TEXT,
    PhoneMobile TEXT,
    Email TEXT,
    Address1 TEXT,
    Address2 TEXT,
    BadAddress BIT,
    City TEXT,
    State TEXT,
    Zip TEXT,
    Country TEXT,
    Misc TEXT,
    Nickname TEXT,
    idDonor INT,
    HFirstName TEXT,
    HMI TEXT,
    HLastName TEXT,
    HNickName TEXT,
    HBirthDate TEXT
);

CREATE TABLE Cmp (
    CmpID INTEGER PRIMARY KEY AUTOINCREMENT,
    CmpName TEXT,
    Text1 TEXT,
    Text2 TEXT,
    cCmpID TEXT,
    Active BIT
);

CREATE TABLE Currency (
    CurrencyID INTEGER PRIMARY KEY AUTOINCREMENT,
    CurrencyName TEXT,
    Active BIT
);

CREATE TABLE Payments (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    DonorID INT,
    CmpID INT,
    aDate TEXT,
    Value DOUBLE,
    CurrencyID INT,
    PledgeID INT,
    TYSend BIT,
    TYID INT,
    Status INT,
    AddDate TEXT,
    AddUser INT,
    ModifyDate TEXT,
    ModifyUser INT,
    PaymentType INT,
    PaymentDetails INT,
    AccountID INT,
    OrganizationID INT,
    BatchID INT,
    idJournal INT
);

CREATE TABLE Pledges (
    PledgeID INTEGER PRIMARY KEY AUTOINCREMENT,
    idCmp INT,
    idDonor INT,
    aDate TEXT,
    Value DOUBLE,
    idCurrency INT,
    Payments INT,
    idPayment INT,
    Status INT,
    Frequency INT,
    FrequencyCustom INT,
    ReminderSend INT,
    ReminderID INT,
    ReminderDays INT,
    OverdueSend INT,
    OverdueID INT,
    OverdueDays INT,
    Renew INT,
    OverdueReminder INT,
    idJournal INT
);

CREATE TABLE Tenders_CC (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    idDonor INT,
    name TEXT,
    no TEXT,
    expDate TEXT,
    cvv TEXT,
    cType INT,
    billingAddress TEXT,
    Active BIT
);

CREATE TABLE Tenders_Checks (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    idDonor INT,
    name TEXT,
    number TEXT,
    aDate TEXT,
    value DOUBLE,
    idCurrency INT,
    Used INT,
    billingAddress TEXT,
    Active BIT
);

CREATE TABLE Mail (
    IDMail INTEGER PRIMARY KEY AUTOINCREMENT,
    idLetter INT,
    idLetterType INT,
    aDate TEXT,
    Sent BIT,
    MailText TEXT,
    Subject TEXT,
    Email TEXT
);

CREATE TABLE Letters (
    LetterID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name TEXT,
    Type INT,
    Description TEXT,
    LetterText TEXT
);

CREATE TABLE Tickets (
    TicketID INTEGER PRIMARY KEY AUTOINCREMENT,
    Type INT,
    aDate TEXT,
    aTo INT,
    aFrom INT,
    Subject TEXT,
    Body TEXT
);

CREATE TABLE Organizations (
    OrgID INTEGER PRIMARY KEY AUTOINCREMENT,
    OrgName TEXT,
    OrgDetails TEXT,
    OrgAddress1 TEXT,
    OrgAddress2 TEXT,
    OrgCity TEXT,
    OrgState TEXT,
    OrgZip TEXT,
    OrgCountry TEXT,
    OrgPhone TEXT,
    OrgFax TEXT,
    OrgEmail TEXT,
    cOrgID TEXT,
    Active BIT
);

CREATE TABLE AccountTypes (
    AccTypeID INTEGER PRIMARY KEY AUTOINCREMENT,
    AccTypeName TEXT,
    AccTypeActive BIT
);

CREATE TABLE Accounts (
    AccID INTEGER PRIMARY KEY AUTOINCREMENT,
    AccountName TEXT,
    Description TEXT,
    AccType INT,
    AccountNumber TEXT,
    RoutingNumber TEXT,
    BankName TEXT,
    BankAddress1 TEXT,
    BankAddress2 TEXT,
    BankCSZ TEXT,
    Note TEXT,
    Active BIT
);

CREATE TABLE Batches (
    BatchID INTEGER PRIMARY KEY AUTOINCREMENT,
    BatchName TEXT,
    dCampaign INT,
    dCurrency INT,
    dPaymentType INT,
    dAccount INT,
    dOrganization INT,
    dLetterSend BIT,
    dLetterID INT,
    Active BIT,
    BatchOpen INT
);

CREATE TABLE Journal_PageTypes (
    PageTypeID INTEGER PRIMARY KEY AUTOINCREMENT,
    PageTypeName TEXT,
    DefaultPrice DOUBLE,
    cPageTypeID TEXT,
    PageTypeActive BIT
);

CREATE TABLE Journal (
    JournalID INTEGER PRIMARY KEY AUTOINCREMENT,
    idCampaign INT,
    JournalTypeID INT,
    idCurrency INT,
    PageValue DOUBLE,
    JournalDate TEXT,
    PageText INT,
    Active BIT,
    JournalDetails TEXT
);

CREATE TABLE Journal_Donors (
    JDID INTEGER PRIMARY KEY AUTOINCREMENT,
    idDonor INT,
    idJournal INT,
    Amount DOUBLE,
    idPledge INT
);

CREATE TABLE Journal_Honorees (
    idHonoree INTEGER PRIMARY KEY AUTOINCREMENT,
    FirstName TEXT,
    LastName TEXT,
    idJournal INT
);

-- The rows the code expects.

-- The first administrator (UserType 3 = administrator, as SetUserType/GetUserType give it).
-- Password and UserRights are EasyEncrypt (modCrypts.vb) of the administrator's password and of
-- the rights string SetUserRights builds with all 16 rights set, both keyed by the user name,
-- as IsValid and GetUserRightsArray read them.
INSERT INTO Users (UserID, Username, Password, Details, UserType, UserRights, Active) VALUES
    (1, 'admin', 't3jrnKVt3E+hBO5VENFjzg==', 'Administrator', 3,
     'o+jW/GcN946bIyi8EHbTQo33sTDjk3lHQJx8heFhSeEDhtQYG8EELiz23DNTwkV7ciC871uyS+/SBPK6hoVrPy3ZOdWmkxfQrTuRkKX22OSqXNhs2fa9ltsyV8Ef/Yog',
     1);

-- Title 0 is the default title (frmDonorTitle); 0-4 are the titles GetDonorTitle names.
INSERT INTO Donors_Title (idTitle, TitleName, Active) VALUES (0, '-', 1);
INSERT INTO Donors_Title (idTitle, TitleName, Active) VALUES (1, 'Mr.', 1);
INSERT INTO Donors_Title (idTitle, TitleName, Active) VALUES (2, 'Mrs.', 1);
INSERT INTO Donors_Title (idTitle, TitleName, Active) VALUES (3, 'Ms.', 1);
INSERT INTO Donors_Title (idTitle, TitleName, Active) VALUES (4, 'Miss', 1);

-- Occasion type 1 is the birthday that InsertDonor and InsertFamilyMember record (yearly = 3).
INSERT INTO Donors_Occasions_Types (idOccasionType, name, frequency, Active) VALUES (1, 'Birthday', 3, 1);

-- The family relation dialogs select the first relation type when they open.
INSERT INTO Donors_Family_Relations_Types (idRelationType, name, Active) VALUES (1, 'Relative', 1);

-- The defaults with id 1 that the screens refuse to delete.
INSERT INTO Cmp (CmpID, CmpName, Text1, Text2, cCmpID, Active) VALUES (1, 'Default Campaign', '', '', '', 1);
INSERT INTO Currency (CurrencyID, CurrencyName, Active) VALUES (1, 'USD', 1);
INSERT INTO Organizations (OrgID, OrgName, OrgDetails, OrgAddress1, OrgAddress2, OrgCity, OrgState, OrgZip, OrgCountry, OrgPhone, OrgFax, OrgEmail, cOrgID, Active)
    VALUES (1, 'Default Organization', '', '', '', '', '', '', '', '', '', '', '', 1);
INSERT INTO AccountTypes (AccTypeID, AccTypeName, AccTypeActive) VALUES (1, 'General', 1);
INSERT INTO Accounts (AccID, AccountName, Description, AccType, AccountNumber, RoutingNumber, BankName, BankAddress1, BankAddress2, BankCSZ, Note, Active)
    VALUES (1, 'Default Account', '', 1, '', '', '', '', '', '', '', 1);
INSERT INTO Batches (BatchID, BatchName, dCampaign, dCurrency, dPaymentType, dAccount, dOrganization, dLetterSend, dLetterID, Active, BatchOpen)
    VALUES (1, 'Default Batch', 0, 0, 3, 0, 0, 0, 0, 1, 0);
INSERT INTO Journal_PageTypes (PageTypeID, PageTypeName, DefaultPrice, cPageTypeID, PageTypeActive) VALUES (1, 'Full Page', 0, '', 1);
