-- Schema of Store.mdb. The Jet stand-in runs it when it creates a new Store.mdb.
-- Column order matters: the program inserts without column lists and reads rows by position.
-- Dates are text in dd-MM-yyyy, compared through cdate().

CREATE TABLE PurchaseMaster (
    PurchaseId long,
    Purchase_Date text(255),
    Buyer text(255),
    Address memo,
    Vehicle text(255),
    Remark memo,
    RefNo text(255),
    OtherChargeAmt double,
    NetAmount double,
    ChallanDetails text(255),
    ChallanDate text(255),
    PO_Date text(255),
    PO_NO long,
    OtherChargeAmt2 double,
    OtherCharge3 text(255),
    OtherChargeAmt3 double,
    Lock text(255),
    PreparedBy text(255),
    PreparedDate text(255),
    OtherCharge text(255),
    Ledger text(255)
);

CREATE TABLE PurchaseItem (
    PurchaseId long,
    Commodity text(255),
    Unit text(255),
    GRNno long,
    Qty double,
    Rate double,
    Amount double,
    GSTRate double,
    LessRate double,
    GSTAmt double,
    LessAmt double,
    NetAmt double,
    Location text(255),
    SGSTRate double,
    SGSTAmt double,
    Comments text(255),
    iGSTRate double,
    iGSTAmt double
);

CREATE TABLE PurchaseMasterRetu (
    PurchaseId long,
    Purchase_Date text(255),
    Buyer text(255),
    Address memo,
    Vehicle text(255),
    Remark memo,
    RefNo text(255),
    OtherChargeAmt double,
    NetAmount double,
    ChallanDetails text(255),
    ChallanDate text(255),
    PO_Date text(255),
    PO_NO long,
    OtherChargeAmt2 double,
    OtherCharge3 text(255),
    OtherChargeAmt3 double,
    Lock text(255),
    PreparedBy text(255),
    PreparedDate text(255),
    OtherCharge text(255),
    Ledger text(255)
);

CREATE TABLE PurchaseItemRetu (
    PurchaseId long,
    Commodity text(255),
    Unit text(255),
    GRNno long,
    Qty double,
    Rate double,
    Amount double,
    GSTRate double,
    LessRate double,
    GSTAmt double,
    LessAmt double,
    NetAmt double,
    Location text(255),
    SGSTRate double,
    SGSTAmt double,
    Comments text(255),
    iGSTRate double,
    iGSTAmt double
);

CREATE TABLE PurchasePrint (
    PurchaseId long,
    Purchase_Date text(255),
    Buyer text(255),
    Address memo,
    Vehicle text(255),
    Remark memo,
    RefNo text(255),
    OtherChargeAmt double,
    NetAmount double,
    ChallanDetails text(255),
    ChallanDate text(255),
    PO_Date text(255),
    PO_NO long,
    OtherChargeAmt2 double,
    OtherCharge3 text(255),
    OtherChargeAmt3 double,
    Lock text(255),
    PreparedBy text(255),
    PreparedDate text(255),
    OtherCharge text(255),
    Ledger text(255),
    Commodity text(255),
    Unit text(255),
    GRNno long,
    Qty double,
    Rate double,
    Amount double,
    GSTRate double,
    LessRate double,
    GSTAmt double,
    LessAmt double,
    NetAmt double,
    Location text(255),
    SGSTRate double,
    SGSTAmt double,
    Comments text(255),
    iGSTRate double,
    iGSTAmt double,
    Note1 text(255)
);

CREATE TABLE PurchaseItemPost (
    PurchaseId long,
    Purchase_Date text(255),
    Buyer text(255),
    ChallanDetails text(255),
    Vehicle text(255),
    Commodity text(255),
    Unit text(255),
    Location text(255),
    Qty double
);

CREATE TABLE Material_PO_Master (
    PO_NO long,
    PO_DATE text(255),
    Vendor text(255),
    Address memo,
    DeliverySchedule text(255),
    SupplierRef text(255),
    PaymentTerms memo,
    DeliveryCharges text(255),
    Inspection text(255),
    DeliverSite text(255),
    GST text(255),
    SecurityDeposit text(255),
    GeneralTerms memo,
    AmountInWords memo,
    BankGuarantee memo,
    InitiatedBy text(255),
    RefNo text(255),
    Note1 text(255),
    Lock text(255),
    PreparedBy text(255),
    PreparedDate text(255)
);

CREATE TABLE Material_PO_MasterOLD (
    PO_NO long,
    PO_DATE text(255),
    Vendor text(255),
    Address memo,
    DeliverySchedule text(255),
    SupplierRef text(255),
    PaymentTerms memo,
    DeliveryCharges text(255),
    Inspection text(255),
    DeliverSite text(255),
    GST text(255),
    SecurityDeposit text(255),
    GeneralTerms memo,
    AmountInWords memo,
    BankGuarantee memo,
    InitiatedBy text(255),
    RefNo text(255),
    Note1 text(255),
    Lock text(255),
    PreparedBy text(255),
    PreparedDate text(255)
);

CREATE TABLE Material_PO_Item (
    PO_NO long,
    Commodity text(255),
    Unit text(255),
    Qty double,
    Rate double,
    Amount double,
    Location text(255),
    Remark text(255),
    CGSTRate double,
    SGSTRate double,
    IGSTRate double,
    CGSTAmt double,
    SGSTAmt double,
    IGSTAmt double
);

CREATE TABLE Issue_Master (
    Issue_Id long,
    Issue_Date text(255),
    IssueToProject text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE Issue_Item (
    Issue_Id long,
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE Issue_Print (
    Issue_Id long,
    Issue_Date text(255),
    IssueToProject text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255),
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE Issue_MasterOLD (
    Issue_Id long,
    Issue_Date text(255),
    IssueToProject text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE Issue_MasterReturn (
    Issue_Id long,
    Issue_Date text(255),
    IssueToProject text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE Issue_ItemReturn (
    Issue_Id long,
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE Issue_MasterRetu (
    Return_Id long,
    Return_Date text(255),
    Issue_Id long,
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE Issue_ItemRetu (
    Return_Id long,
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE Issue_PrintRetu (
    Return_Id long,
    Return_Date text(255),
    Issue_Id long,
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255),
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE Issue_MasterDamage (
    Damage_Id long,
    Damage_Date text(255),
    IssueToProject text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE Issue_ItemDamage (
    Damage_Id long,
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE Issue_PrintDamage (
    Damage_Id long,
    Damage_Date text(255),
    IssueToProject text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255),
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    Location text(255),
    GRNno long
);

CREATE TABLE SiteToSiteMaster (
    ID long,
    TransferDate text(255),
    FromLocation text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE SiteToSite (
    ID long,
    TransferDate text(255),
    FromLocation text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255)
);

CREATE TABLE SiteToSiteItem (
    ID long,
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    ToLocation text(255),
    GRNno long
);

CREATE TABLE SiteToSitePrint (
    ID long,
    TransferDate text(255),
    FromLocation text(255),
    RefNo text(255),
    Vehicle text(255),
    Remark memo,
    Note1 text(255),
    Lock text(255),
    IssuedBy text(255),
    PreparedDate text(255),
    ApprovedBy text(255),
    ApprovedDate text(255),
    Commodity text(255),
    Unit text(255),
    Qty double,
    ItemRem text(255),
    ToLocation text(255),
    GRNno long
);

CREATE TABLE Issue_ItemTemp (
    GRNno long,
    Commodity text(255),
    Unit text(255),
    Location text(255),
    PurchaseQty double,
    IssueReturn double,
    Transfer_In double,
    IssueQty double,
    PurchaseReturn double,
    Transfer_Out double,
    DamageQty double,
    BalanceQty double,
    NewIssueQty double,
    Remark text(255)
);

CREATE TABLE Issue_ItemTempDamage (
    GRNno long,
    Commodity text(255),
    Unit text(255),
    Location text(255),
    PurchaseQty double,
    IssueReturn double,
    Transfer_In double,
    IssueQty double,
    PurchaseReturn double,
    Transfer_Out double,
    DamageQty double,
    BalanceQty double,
    NewIssueQty double,
    Remark text(255)
);

CREATE TABLE Issue_ItemTempTransfer (
    GRNno long,
    Commodity text(255),
    Unit text(255),
    Location text(255),
    PurchaseQty double,
    IssueReturn double,
    Transfer_In double,
    IssueQty double,
    PurchaseReturn double,
    Transfer_Out double,
    DamageQty double,
    BalanceQty double,
    NewIssueQty double,
    Remark text(255)
);

CREATE TABLE ShortageMaster (
    Id long,
    tDate text(255),
    FromSite text(255)
);

CREATE TABLE ShortageItem (
    Id long,
    Commodity text(255),
    Qty double
);

CREATE TABLE CommoLocation (
    Location text(255),
    Commodity text(255),
    OpeningQty double,
    OpeningDate text(255),
    Unit text(255),
    Rate double,
    CGSTRate double,
    SGSTRate double,
    IGSTRate double
);

CREATE TABLE CommoNot (
    Commodity text(255),
    OpeningRate double
);

CREATE TABLE PurchaseTemp (
    SDate text(255),
    Rece_No text(255),
    Rece_Desc text(255),
    Rece_RefNo text(255),
    Unit text(255),
    Rece_Qty double,
    Rece_Total double DEFAULT 0,
    Iss_No text(255),
    Issue_Desc text(255),
    Issue_RefNo text(255),
    Issue_Qty double,
    Issue_Total double DEFAULT 0,
    Balance double DEFAULT 0,
    Issue_Flat text(255),
    Issue_Floor text(255),
    Note1 text(255),
    Note2 text(255),
    SLNO counter
);

CREATE TABLE RateAmtTemp (
    iName text(255),
    Title text(255),
    Note3 text(255),
    Charge text(255),
    Remark text(255),
    LoadingRate text(255),
    Qty double,
    Rate double,
    Amount double,
    Note1 text(255),
    Note2 text(255),
    ToDate text(255),
    FromDate text(255)
);

CREATE TABLE RateAmtTempNew (
    Commodity text(255),
    Location text(255),
    OpeBag double,
    OpeQty double,
    OpeRat double,
    OpeAmt double,
    PurBag double,
    PurQty double,
    PurRat double,
    PurAmt double,
    IssBag double,
    IssQty double,
    IssRat double,
    IssAmt double,
    CloBag double,
    CloQty double,
    CloRat double,
    CloAmt double,
    Note1 text(255),
    ToDate text(255),
    FromDate text(255),
    Remark text(255),
    Note2 text(255),
    Note3 text(255),
    Note4 text(255)
);

CREATE TABLE IssueSiteTemp (
    Commodity text(255),
    Period text(255),
    TotalAmt double,
    Unit text(255),
    BLOCK_1 double,
    BLOCK_2 double,
    BLOCK_3 double,
    BLOCK_4 double,
    BLOCK_5 double,
    BLOCK_6 double,
    Rate double,
    GSTRate double
);

CREATE TABLE stock (
    Item_Name text(255),
    Note1 text(255),
    Qty double,
    Rate double,
    Amount double
);

CREATE TABLE Ledger (
    LedgerId long,
    Lname text(255)
);

CREATE TABLE Voucher (
    vNo long,
    vDate text(255)
);

CREATE TABLE logScript (
    logID double,
    UserName text(255),
    AccessDate text(255),
    AccessTime text(255),
    Location text(255),
    ButtonName text(255),
    AffectedId text(255),
    AffectedIdNo text(255)
);

CREATE TABLE logPaddyMaster (
    logID double,
    Note1 text(255)
);

CREATE TABLE logPaddyItem (
    logID double,
    Note1 text(255)
);

CREATE TABLE Settings (
    SettingId long,
    CashPurLimit double,
    LastPurRepoPeriod text(255),
    Email text(255),
    LastIssRepoPeriod text(255),
    LastDamRepoPeriod text(255)
);

INSERT INTO Settings VALUES(1,5000,'','','','');

CREATE TABLE Users (
    UserId text(255),
    Password text(255),
    UserName text(255),
    UserType text(255)
);

INSERT INTO Users VALUES('admin','admin','Administrator','Admin');
