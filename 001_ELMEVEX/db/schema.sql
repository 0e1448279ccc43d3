-- Tables of the start path (splash, login, main window, log-off), spelled as the client spells
-- them; unquoted, so PostgreSQL folds them to lower case. Text is citext (compares like SQL
-- Server's case-insensitive collation). Loaded on every setup.sh run: each statement is idempotent.
create extension if not exists citext;

-- Companies (LoginRet; company and branch helps).
create table if not exists ELMEVEX_COMPANY_MST (
    Company_Id bigint primary key,
    Company_Code citext,
    Company_Name citext,
    Contact_Person citext,
    Address1 citext,
    Address2 citext,
    City citext,
    Zip_Code citext,
    State citext,
    StateCode citext,
    Country citext,
    EmailId citext,
    SMTPServer citext,
    SMTPPort integer,
    SSLRequired citext,
    TNGST citext,
    Bank_Id bigint,
    Banner citext,
    Active citext,
    Default_Company citext
);

-- Banks: LoginRet reads the name of the company's bank.
create table if not exists ELMEVEX_BANK_MST (
    Bank_Id bigint primary key,
    Bank_Name citext
);

-- Company branches (LoginRet; clsGblSearch.ELMEVEX_CompanyBranchTypeHelp).
create table if not exists ELMEVEX_COMPANY_BRANCH (
    Branch_Id bigint primary key,
    Branch_Name citext,
    Head_Office citext,
    Company_Id bigint,
    Contact_Person citext,
    Address1 citext,
    Address2 citext,
    Area_Code citext,
    City citext,
    Zip_Code citext,
    State citext,
    Country citext,
    Phone citext,
    Fax citext,
    EmailId citext,
    VAT_No citext,
    Active citext,
    banner citext,
    website citext,
    prefix citext,
    remark citext,
    mobileno citext,
    rfax citext,
    issuedate timestamp,
    expirydate timestamp,
    StateCode citext,
    StateId bigint
);

-- Users (LoginRet, modCommon.RetUser, GetAdminUser, the user helps). Password holds the text
-- encoded by userpasswlogin.SimpleEnryptandDecrypt.
create table if not exists ELMEVEX_User_Mst (
    User_Id bigint primary key,
    User_Code citext,
    User_Name citext,
    Password citext,
    Department citext,
    Designation citext,
    EmailId citext,
    PhoneNo citext,
    MobileNo citext,
    User_Active citext,
    Special_User citext,
    SalesMan citext,
    Customer_Log citext,
    Branch_Log citext,
    AdminUser citext,
    Auth_User citext,
    Trans_Alert_Reqd citext,
    SalesInvAlert citext,
    PaymentFollowUpAlert citext,
    Credit_Access citext,
    Credit_Password citext,
    Created_By bigint,
    Modify_By bigint
);

-- Log-off: Update tblUserMst Set Logged = 0 Where UserID = ...
create table if not exists tblUserMst (
    UserID bigint primary key,
    UserCode citext,
    UserName citext,
    Dept citext,
    Logged integer default 0
);

-- Login history (LoginHistory save; LogId is the id the host hands out).
create table if not exists TblLoginOut (
    LogId bigint primary key,
    CompanyId bigint,
    BranchId bigint,
    UserId bigint,
    LoginTime timestamp,
    LogOutTime timestamp
);

-- Menu rights (sGetUserRights; column order is read by position). No key: the rights screen may
-- send one menu name more than once.
create table if not exists tblUserRights (
    UserId bigint,
    MenuName citext,
    Enable citext,
    Visible citext,
    New citext,
    Edit citext,
    Del citext,
    Search citext,
    Cancel citext,
    SlNo integer,
    Print citext,
    Save citext,
    Product citext,
    DisplayName citext,
    ModifyId bigint
);

-- Shortcuts (sGetUserShortcuts, FrmDisplayShortcuts).
create table if not exists tblUserShortcuts (
    UserId bigint,
    MenuName citext,
    Enable citext,
    Visible citext,
    New citext,
    Edit citext,
    Del citext,
    Search citext,
    Cancel citext,
    SlNo integer,
    Print citext,
    Save citext,
    Product citext,
    DisplayName citext,
    Parent citext,
    ModifyId bigint
);

-- Parameters per company and branch; Branch_ID 0 is the company row that gblParameterValue
-- falls back to. FinYear is the first year of the fiscal year (2026 = 2026-2027).
create table if not exists ELMEVEX_PARAMETERS_MST (
    Company_Id bigint not null,
    Branch_ID bigint not null,
    FinYear integer,
    helptype citext,
    IncPDC citext,
    With_Inventory citext,
    ProductCodeRequired citext,
    ChkOnlinePo citext,
    CRMReqd citext,
    BranchAddressRequiredforPrint citext,
    ALERTCRM citext,
    alertPDC citext,
    WithODC citext,
    ThreedigitsReqinSales citext,
    SingleProductHlp citext,
    Signature_Required citext,
    SalesBillBasedStockUpdate citext,
    Report_Right_Header citext,
    Report_Left_Header citext,
    Report_Center_Header citext,
    PrintFormat citext,
    Prefix citext,
    PI_No_Required citext,
    OtherDescRequiredForPrint citext,
    NegativeDelaydaysreq citext,
    IsStockApplicable citext,
    Invoice_Signature_Required citext,
    Invoice_No_Of_Copies integer,
    InvoiceNewFormat_Required citext,
    Exceed_Days integer,
    Etype citext,
    DirectPrintSales citext,
    Dateandtimereq_Print citext,
    DCPendingForPIRequired citext,
    Contact_Not_Req_SI citext,
    Chkimgseal citext,
    ChkCompanylogo citext,
    BannerImg citext,
    BankQrReq citext,
    AddressReq citext,
    primary key (Company_Id, Branch_ID)
);

-- User parameters (modCommon.RetUserParameter reads them whole).
create table if not exists ELMEVEX_USER_PARAMETERS_MST (
    Company_Id bigint,
    Branch_ID bigint,
    User_Id bigint
);

-- Date of the last HSN import (MdiMain.GetHSNUpdatedDate).
create table if not exists HSN_validate (
    Id bigint primary key,
    createdDate timestamp
);

-- Values answered by GET_DecimalParameters, one row per Str it is asked for: 'Decimal' = digits
-- amounts are rounded to, 'Update' = 1 to save without asking (Update_Visible), else 0.
create table if not exists ELMEVEX_DECIMAL_PARAMETERS (
    Str citext primary key,
    Value integer not null
);

-- Units of measure (FormUOMMaster through UOMSave; clsGblSearch.ELMEVEX_UOMHelp; the product and
-- transaction screens join it by UOM_Id for UOM_Description).
create table if not exists ELMEVEX_UOM_MST (
    UOM_Id bigint primary key,
    UOM_Code bigint,
    UOM_Description citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp,
    formalName citext,
    UQC citext,
    Active citext
);

-- A new unit is sent with UOM_Code 0 (the form shows the code only after saving, via RetriveCode):
-- the server numbers it with its UOM_Id.
create or replace function ELMEVEX_UOM_MST_Code() returns trigger language plpgsql as $$
begin
    if coalesce(new.UOM_Code, 0) = 0 then new.UOM_Code := new.UOM_Id; end if;
    return new;
end $$;
drop trigger if exists ELMEVEX_UOM_MST_Code on ELMEVEX_UOM_MST;
create trigger ELMEVEX_UOM_MST_Code before insert on ELMEVEX_UOM_MST
    for each row execute function ELMEVEX_UOM_MST_Code();

-- A new record is sent with its code 0 (the forms read the code back after saving): the server gives it the next
-- code of the column that the trigger names.
create or replace function next_code() returns trigger language plpgsql as $$
declare Code text := lower(TG_ARGV[0]); Next numeric;
begin
    if coalesce((to_jsonb(new) ->> Code)::numeric, 0) = 0 then
        execute format('select coalesce(max(%I), 0) + 1 from %I', Code, TG_TABLE_NAME) into Next;
        new := jsonb_populate_record(new, jsonb_build_object(Code, Next));
    end if;
    return new;
end $$;

-- Departments (FormDepartmentMaster: DepartmentSave; clsGblSearch.ELMEVEX_DEPARTMENTHelp; RetriveCode).
create table if not exists ELMEVEX_Department_MST (
    DEPARTMENT_Id bigint primary key,
    DEPARTMENT_Code bigint,
    DEPARTMENT_Description citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp
);

-- Designations (FormDesignationMaster: DesignationSave; clsGblSearch.ELMEVEX_DesignationHelp; its code lookup).
create table if not exists ELMEVEX_Designation_MST (
    Designation_Id bigint primary key,
    Designation_Code bigint,
    Designation_Description citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp
);

create or replace trigger ELMEVEX_Department_MST_Code before insert on ELMEVEX_Department_MST
    for each row execute function next_code('DEPARTMENT_Code');

create or replace trigger ELMEVEX_Designation_MST_Code before insert on ELMEVEX_Designation_MST
    for each row execute function next_code('Designation_Code');

-- Currencies (FormCurrencyMaster: CurrencySave; ELMEVEX_CurrencyHelp; the bills' currency lookups).
-- Active is a number: the client compares it both as Active=1 and as Active='1'.
create table if not exists CurrencyMaster (
    CurrencyId bigint primary key,
    CurrencyCode citext,
    Currency citext,
    Symbol citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp,
    Active integer,
    BaseCurrency citext,
    CURRENCY_DECIMAL citext,
    EXCHANGE_RATE numeric(19,6)
);

-- Cities (City Master, FormcityMaster: CityMasterSave stores them; clsGblSearch.ELMEVEX_City_Help reads them;
-- the customer master reads City_Id as its CityId).
create table if not exists ELMEVEX_CITY_MST (
    City_Id bigint primary key,
    City_Code bigint,
    City_Name citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp,
    Active citext,
    IsSecondary citext
);

-- Banks (FormBankMaster: BankSave; clsGblSearch.ELMEVEX_BankHelp; RetriveCode reads Bank_Code).
alter table ELMEVEX_BANK_MST add column if not exists Bank_Code bigint;
alter table ELMEVEX_BANK_MST add column if not exists Opening_Balance numeric(18,4);
alter table ELMEVEX_BANK_MST add column if not exists Address1 citext;
alter table ELMEVEX_BANK_MST add column if not exists Address2 citext;
alter table ELMEVEX_BANK_MST add column if not exists City citext;
alter table ELMEVEX_BANK_MST add column if not exists Zip_Code citext;
alter table ELMEVEX_BANK_MST add column if not exists State citext;
alter table ELMEVEX_BANK_MST add column if not exists Country citext;
alter table ELMEVEX_BANK_MST add column if not exists Phone citext;
alter table ELMEVEX_BANK_MST add column if not exists Fax citext;
alter table ELMEVEX_BANK_MST add column if not exists EmailId citext;
alter table ELMEVEX_BANK_MST add column if not exists Created_By bigint;
alter table ELMEVEX_BANK_MST add column if not exists Created_Date timestamp;
alter table ELMEVEX_BANK_MST add column if not exists Modify_By bigint;
alter table ELMEVEX_BANK_MST add column if not exists Modify_Date timestamp;
create or replace trigger ELMEVEX_BANK_MST_Code before insert on ELMEVEX_BANK_MST
    for each row execute function next_code('Bank_Code');

-- Mail templates (FormTemplateMaster: TemplateSave; clsGblSearch.ELMEVEX_TemplateHelp).
create table if not exists TblTemplateMst (
    TemplateId bigint primary key,
    CompanyId bigint,
    TemplateName citext,
    Content citext,
    ZeroSales integer,
    Createdby bigint,
    CreatedDate timestamp,
    Modifyby bigint,
    ModifyDate timestamp
);

-- Drivers (FormDriverMaster: DriverSave; clsGblSearch.ELMEVEX_DriverHelp; RetriveCode).
create table if not exists ELMEVEX_Driver_Mst (
    Driver_ID bigint primary key,
    Driver_code bigint,
    Driver_Name citext,
    Driver_Contact_Number citext,
    Active citext
);
create or replace trigger ELMEVEX_Driver_Mst_Code before insert on ELMEVEX_Driver_Mst
    for each row execute function next_code('Driver_code');

-- Suppliers (FormSupplierMaster: SupplierSave; clsGblSearch.ELMEVEX_SupplierHelp; RetriveCode).
create table if not exists ELMEVEX_SUPPLIER_MST (
    Supplier_Id bigint primary key,
    Supplier_Name citext,
    Supplier_Code bigint,
    Contact_Person citext,
    Address1 citext,
    Address2 citext,
    Area_Code citext,
    City citext,
    Zip_Code citext,
    State citext,
    Country citext,
    Phone citext,
    Fax citext,
    EmailId citext,
    TIN_No citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp,
    Active citext,
    Company_Id bigint
);

create or replace trigger ELMEVEX_SUPPLIER_MST_Code before insert on ELMEVEX_SUPPLIER_MST
    for each row execute function next_code('Supplier_Code');

-- Brand master (FormBrandMaster, BrandSave; read by clsGblSearch.ELMEVEX_BrandHelp and the product helps).
create table if not exists ELMEVEX_Brand_MST (
    Brand_Id bigint primary key,
    Brand citext,
    Active citext
);

-- Product categories (FormCategoryMaster: ProductCategorySave, RetriveCode; clsGblSearch.ELMEVEX_ProductCategoryHelp;
-- the product screens join it by Category_Id for Category_Description).
create table if not exists ELMEVEX_PRODUCT_CATEGORY_MST (
    Category_Id bigint primary key,
    Category_Code bigint,
    Category_Description citext,
    CHSNCode citext,
    Active citext,
    Tax_Id bigint default 0,
    VAT_Percentage numeric(18,4) default 0,
    ApplicableForAll citext default 'N',
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp
);

create or replace trigger ELMEVEX_PRODUCT_CATEGORY_MST_Code before insert on ELMEVEX_PRODUCT_CATEGORY_MST
    for each row execute function next_code('Category_Code');

-- Warehouses (FormWarehouseMaster: WarehouseSave; clsGblSearch.ELMEVEX_WarehouseHelp joins ELMEVEX_COMPANY_MST).
create table if not exists ELMEVEX_COMPANY_WAREHOUSE (
    Warehouse_Id bigint primary key,
    Warehouse_Name citext,
    Head_Office citext,
    Company_Id bigint,
    Contact_Person citext,
    Address1 citext,
    Address2 citext,
    Area_Code citext,
    City citext,
    Zip_Code citext,
    State citext,
    Country citext,
    Phone citext,
    Fax citext,
    EmailId citext,
    VAT_No citext,
    Active citext,
    banner citext,
    website citext,
    prefix citext,
    remark citext,
    mobileno citext,
    rfax citext,
    issuedate timestamp,
    expirydate timestamp,
    Defult citext,
    StateCode citext,
    StateId bigint,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp
);

-- Taxes (FormTaxMaster: TaxSave; clsGblSearch.ELMEVEX_TaxHelp; the GST report and sales/purchase screens read
-- Tax_Percentage by Active, Fiscal_Year, Tax_Type and LedgerId).
create table if not exists ELMEVEX_TAX_MST (
    Tax_Id bigint primary key,
    Tax_Code citext,
    Tax_Description citext,
    Tax_Percentage numeric(18,4),
    Tax_Type citext,
    LedgerId bigint,
    Fiscal_Year citext,
    Comp_Id bigint,
    Active citext,
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp
);

-- Transporters (FormTransporterMaster: TransporterSave; clsGblSearch.ELMEVEX_TransporterType; dispatch help joins Trans_Id).
create table if not exists ELMEVEX_Transporter_Mst (
    Trans_Id bigint primary key,
    Trans_code bigint,
    Transport_Name citext,
    GSTIN citext,
    Vehicle_Number citext
);
create or replace trigger ELMEVEX_Transporter_Mst_Code before insert on ELMEVEX_Transporter_Mst
    for each row execute function next_code('Trans_code');

-- Accounts groups (FormGroupMaster: AccGroupSave into ELMEVEX_ACCGROUP_MST; read through V_AccGrpMst by
-- clsGblSearch.ELMEVEX_AccGroupHelp, the customer/ledger helps and FormSalesBill).
create table if not exists ELMEVEX_ACCGROUP_MST (
    Group_Id bigint primary key,
    GroupName citext,
    Under_Group_Id bigint default 0,
    Nature_Of_Group citext default '',
    Group_Behave citext default '',
    Nett_Debit citext default '',
    Used_Calculation citext default '',
    Method_Allocate citext default '',
    Active citext,
    Type citext default '',
    DefaultGrp citext default 'N'
);
create or replace view V_AccGrpMst as
select G.Group_Id, G.GroupName, G.Under_Group_Id, coalesce(U.GroupName, '')::citext as Under_GrpName,
       G.Nature_Of_Group, G.Group_Behave, G.Nett_Debit, G.Used_Calculation, G.Method_Allocate, G.Active, G.Type,
       coalesce(UU.GroupName, '')::citext as UU_GrpName, G.DefaultGrp
from ELMEVEX_ACCGROUP_MST G
left join ELMEVEX_ACCGROUP_MST U on U.Group_Id = G.Under_Group_Id
left join ELMEVEX_ACCGROUP_MST UU on UU.Group_Id = U.Under_Group_Id;
