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

-- Ledgers: customers, suppliers and general ledgers (FormCustomerMaster: CustomerSave; clsGblSearch.ELMEVEX_CustomerHelp,
-- LedgerHelp, ..._Cess and the sales/purchase screens read them; the group comes from V_AccGrpMst).
create table if not exists ELMEVEX_CUSTOMER_MST (
    Customer_Id bigint primary key, Customer_Code citext, Customer_Name citext, Contact_Person citext, Type citext,
    Address1 citext, Address2 citext, Area_Code citext, City citext, Zip_Code citext, State citext, Country citext,
    Phone citext, Fax citext, EmailId citext, TIN_No citext, Exceed_Days integer, Company_Id bigint, Common integer,
    Active citext, AccountsMailId citext, PurchaseMailId citext, ZeroSales boolean not null default false,
    Group_Id bigint, OpeningBal numeric(18,4), PANNo citext, STNo citext, GSTNo citext, OpeningDate timestamp,
    AccNo citext, AccBranch citext, IFSCCode citext, MICRCode citext, SwiftCode citext, Promotional citext,
    CreditLimit numeric(18,4), IssueDate timestamp, ExpiryDate timestamp, Bank citext, OpenBalType citext,
    TaxType citext, TaxPer numeric(18,4), cusInitial citext, WalkIN citext, TaxCat citext, RegisterType citext,
    StateId bigint, CountryId bigint, StateCode citext, Holdmail_Status citext, Cold_Call_Id bigint,
    NatureOfTrans citext, TransPer numeric(18,4), indendreq citext, apprvllevel integer, IGSTApplicable citext,
    GPAY_NO citext, Distance numeric(18,4), CustomerHo_id bigint, CustomerHO citext, CustomerHo_Name citext,
    PurchaseMail_Pwd citext, Webportal citext, Credit_Limit_Flg citext, ClosingBal numeric(18,4),
    ClosingBalType citext, ClosingDate timestamp, OnAccount numeric(18,4) default 0, Prefix citext, CityId bigint,
    Created_By bigint, Created_Date timestamp, Modify_By bigint, Modify_Date timestamp, Cur_UserId bigint,
    Credit numeric(18,4) default 0, Debit numeric(18,4) default 0);
-- A new ledger is sent with an empty code; the server gives it the next number, which the form reads back
-- (RetriveCode). The form sends its title as Prefix; the helps read it as cusInitial.
create or replace function ELMEVEX_CUSTOMER_MST_Code() returns trigger language plpgsql as $$
begin
    if tg_op = 'INSERT' and coalesce(new.Customer_Code, '') = '' then
        new.Customer_Code := (select coalesce(max(Customer_Code::text::bigint), 0) + 1 from ELMEVEX_CUSTOMER_MST
                              where Customer_Code ~ '^[0-9]{1,18}$')::text;
    end if;
    new.cusInitial := coalesce(new.Prefix, new.cusInitial);
    -- A date sent empty (IssueDate of an unregistered ledger) is 1900-01-01, as SQL Server stores '' in a datetime.
    new.IssueDate := coalesce(new.IssueDate, '1900-01-01');
    new.OnAccount := coalesce(new.OnAccount, 0);
    return new;
end $$;
create or replace trigger ELMEVEX_CUSTOMER_MST_Code before insert or update on ELMEVEX_CUSTOMER_MST
    for each row execute function ELMEVEX_CUSTOMER_MST_Code();

-- Opening bills of a ledger: the form sends them as ELMEVEX_OPEN_DTL (BillNo, Billdate, Amount, Type, BranchId);
-- clsGblSearch (opening bill help) reads ELMEVEX_Customer_Open_Dtl. The rows get the ledger saved with them
-- (db/ops/CustomerSave.sql puts its id in elmevex.customer_id; 0 = the new ledger, the highest id).
create table if not exists ELMEVEX_Customer_Open_Dtl (
    OpenDtlId bigint primary key, CustomerId bigint, BillNo bigint, BillDate timestamp, Amount numeric(18,4),
    Type citext, BranchId bigint, UpdateReceivedAmt numeric(18,4) default 0, UpdatePaidAmt numeric(18,4) default 0);
create or replace view ELMEVEX_OPEN_DTL as select * from ELMEVEX_Customer_Open_Dtl;
create or replace function ELMEVEX_Customer_Open_Dtl_Cus() returns trigger language plpgsql as $$
begin
    if coalesce(new.CustomerId, 0) = 0 then
        new.CustomerId := coalesce(nullif(nullif(current_setting('elmevex.customer_id', true), ''), '0')::bigint,
                                   (select max(Customer_Id) from ELMEVEX_CUSTOMER_MST));
    end if;
    return new;
end $$;
create or replace trigger ELMEVEX_Customer_Open_Dtl_Cus before insert on ELMEVEX_Customer_Open_Dtl
    for each row execute function ELMEVEX_Customer_Open_Dtl_Cus();

-- States and countries (the customer master's CmbState/CmbCountry; the sales and purchase bills read StateMst).
create table if not exists StateMst (StateId bigint primary key, StateName citext, StateCode citext);
create table if not exists tblCountryMst (CountryId bigint primary key, Country citext, Curr citext, Symbol citext,
    Exchange numeric(18,4), IntegerPart citext, RealPart citext);

-- Company and company branch masters (FormCompanyMaster: CompanySave, clsGblSearch.ELMEVEX_CompanylogHelp;
-- FormCompanyBranchMaster: CompanyBranchSave, clsGblSearch.ELMEVEX_CompanyBranchTypeHelp).
-- The company help (ELMEVEX_CompanylogHelp) takes each of these with Trim, Val or "= True", which a NULL fails:
-- the columns get defaults, so the first-start company row (data.sql) is found by the help too.
alter table ELMEVEX_COMPANY_MST add column if not exists Area_Code citext, add column if not exists Phone citext,
    add column if not exists Fax citext, add column if not exists CST citext, add column if not exists TIN_No citext,
    add column if not exists WebSit citext, add column if not exists Remarks citext,
    add column if not exists mailpassword citext default '', add column if not exists CCRequired citext default 'false',
    add column if not exists CCEmailId citext default '', add column if not exists AccNo citext default '',
    add column if not exists PanNo citext default '', add column if not exists IssueDate timestamp default current_date,
    add column if not exists ExpiryDate timestamp default current_date, add column if not exists StateId bigint default 0,
    add column if not exists Prefix citext default '', add column if not exists DrugLicense citext default '',
    add column if not exists E_invoice_username citext default '', add column if not exists E_invoice_password citext default '',
    add column if not exists UdhayamRegNo citext default '', add column if not exists Suffix citext default '';

-- Products (FormProductDetails: ProductDetailsSave; FormProductDetailUpdate: ProductDetailsUpdate; read by the
-- clsGblSearch product helps through ELMEVEX_View_Product_Details_Master/_General and by the sales, purchase and
-- stock screens). Spelled as the client spells it: ELMEVEX_Product_Details_MST.
create table if not exists ELMEVEX_Product_Details_MST (
    Product_Details_Id bigint primary key,
    Product_Details_Code bigint,
    Product_Details_Description citext,
    ItemCode citext,
    Category_Id bigint,
    Brand_Id bigint default 0,
    PHSNCode citext,
    UOM_Id bigint,
    Snd_UOM bigint default 0,
    ConQty numeric(18,4) default 0,
    Tax_Id bigint default 0,
    VAT_Percentage numeric(18,4) default 0,
    CGSTPer numeric(18,4) default 0,
    SGSTPer numeric(18,4) default 0,
    Purchase_Rate numeric(18,4) default 0,
    Sec_Purchase_Rate numeric(18,4) default 0,
    Sales_Rate numeric(18,4) default 0,
    MRP_Rate numeric(18,4) default 0,
    ProcessRate numeric(18,4) default 0,
    Openning_Balance numeric(18,4) default 0,
    Purchase_Qty numeric(18,4) default 0,
    Sales_Qty numeric(18,4) default 0,
    Qty_On_Hand numeric(18,4) default 0,
    CheckBoxSerialNo citext default 'N',
    WarrantyYears integer default 0,
    WarrantyMonths integer default 0,
    CheckGNL citext default 'N',
    Servicetype citext default 'N',
    ImagePath citext,
    Photo bytea,
    Active citext default 'Y',
    Created_By bigint,
    Created_Date timestamp,
    Modify_By bigint,
    Modify_Date timestamp
);

-- A new product is sent with code 0: the server gives it the next code.
create or replace trigger ELMEVEX_Product_Details_MST_Code before insert on ELMEVEX_Product_Details_MST
    for each row execute function next_code('Product_Details_Code');

-- The product with its category, units and tax names (the product helps join the brand themselves). The helps read
-- every cell with Val/Trim, which fail on a NULL: the view gives '' or 0 for what a product or a join leaves empty.
create or replace view ELMEVEX_View_Product_Details_Master as
select P.Product_Details_Id, coalesce(P.Product_Details_Code, 0) as Product_Details_Code, P.Product_Details_Description,
       coalesce(P.ItemCode, '') as ItemCode, coalesce(P.Category_Id, 0) as Category_Id,
       coalesce(C.Category_Description, '') as Category_Description, coalesce(P.Brand_Id, 0) as Brand_Id,
       coalesce(P.PHSNCode, '') as PHSNCode, coalesce(P.UOM_Id, 0) as UOM_Id, coalesce(U.UOM_Description, '') as UOM_Description,
       coalesce(P.Snd_UOM, 0) as Snd_UOM, coalesce(S.UOM_Description, '') as SUOM_Description, coalesce(P.ConQty, 0) as ConQty,
       coalesce(P.Tax_Id, 0) as Tax_Id, coalesce(T.Tax_Description, '') as Tax_Description,
       coalesce(T.Tax_Percentage, 0) as Tax_Percentage, coalesce(P.VAT_Percentage, 0) as VAT_Percentage,
       coalesce(P.CGSTPer, 0) as CGSTPer, coalesce(P.SGSTPer, 0) as SGSTPer, coalesce(P.Purchase_Rate, 0) as Purchase_Rate,
       coalesce(P.Sec_Purchase_Rate, 0) as Sec_Purchase_Rate, coalesce(P.Sales_Rate, 0) as Sales_Rate,
       coalesce(P.MRP_Rate, 0) as MRP_Rate, coalesce(P.ProcessRate, 0) as ProcessRate,
       coalesce(P.Openning_Balance, 0) as Openning_Balance, coalesce(P.Purchase_Qty, 0) as Purchase_Qty,
       coalesce(P.Sales_Qty, 0) as Sales_Qty, coalesce(P.Qty_On_Hand, 0) as Qty_On_Hand,
       coalesce(P.CheckBoxSerialNo, 'N') as CheckBoxSerialNo, coalesce(P.WarrantyYears, 0) as WarrantyYears,
       coalesce(P.WarrantyMonths, 0) as WarrantyMonths, coalesce(P.CheckGNL, 'N') as CheckGNL,
       coalesce(P.Servicetype, 'N') as Servicetype, coalesce(P.ImagePath, '') as ImagePath, coalesce(P.Active, 'Y') as Active
from ELMEVEX_Product_Details_MST as P
left outer join ELMEVEX_PRODUCT_CATEGORY_MST as C on C.Category_Id = P.Category_Id
left outer join ELMEVEX_UOM_MST as U on U.UOM_Id = P.UOM_Id
left outer join ELMEVEX_UOM_MST as S on S.UOM_Id = P.Snd_UOM
left outer join ELMEVEX_TAX_MST as T on T.Tax_Id = P.Tax_Id;

create or replace view ELMEVEX_View_Product_Details_General as
select * from ELMEVEX_View_Product_Details_Master;

-- Sales man commission (FormSalesManComm): SalesManSaveCom stores ELMEVEX_SALES_MAN_COMMISSION, the table its
-- help (ELMEVEX_SalesManCommHelp, joined to ELMEVEX_USER_MST) reads; the monthly targets are read by the help only
-- (the screen sets none: they default to 0, as the help reads each with Val).
create table if not exists ELMEVEX_SALES_MAN_COMMISSION (
    COMMISSION_ID bigint primary key, SALES_MAN_ID bigint, YEAR citext, COMMISSION_BY citext,
    COMMISSION_PERCENTAGE numeric(18,4), COMMISSION_AMOUNT numeric(18,4),
    MONTHLY_TARGET_JAN bigint default 0, MONTHLY_TARGET_FEB bigint default 0, MONTHLY_TARGET_MAR bigint default 0, MONTHLY_TARGET_APR bigint default 0,
    MONTHLY_TARGET_MAY bigint default 0, MONTHLY_TARGET_JUN bigint default 0, MONTHLY_TARGET_JUL bigint default 0, MONTHLY_TARGET_AUG bigint default 0,
    MONTHLY_TARGET_SEP bigint default 0, MONTHLY_TARGET_OCT bigint default 0, MONTHLY_TARGET_NOV bigint default 0, MONTHLY_TARGET_DEC bigint default 0,
    QUARTERLY_TARGET_ONE bigint, QUARTERLY_TARGET_TWO bigint, QUARTERLY_TARGET_THREE bigint, QUARTERLY_TARGET_FOUR bigint,
    HALF_TARGET_ONE bigint, HALF_TARGET_TWO bigint, YEARLY_TARGET bigint);
-- Dealer commission (FormDealerCommission): DealerSaveCom stores ELMEVEX_SalesManComm_MST (its DataSet's name);
-- the help (ELMEVEX_DealerHelp) and the form's duplicate check read ELMEVEX_Dealer_COMMISSION: the same rows.
create table if not exists ELMEVEX_SalesManComm_MST (
    COMMISSION_ID bigint primary key, SALES_MAN_ID bigint, YEAR citext, COMMISSION_BY citext,
    COMMISSION_PERCENTAGE numeric(18,4), COMMISSION_AMOUNT numeric(18,4),
    QUARTERLY_TARGET_ONE bigint, QUARTERLY_TARGET_TWO bigint, QUARTERLY_TARGET_THREE bigint, QUARTERLY_TARGET_FOUR bigint,
    HALF_TARGET_ONE bigint, HALF_TARGET_TWO bigint, YEARLY_TARGET bigint);
create or replace view ELMEVEX_Dealer_COMMISSION as select * from ELMEVEX_SalesManComm_MST;

-- Invoice ageing slabs (FormInvoiceAgeingSlab): per company and slab type (Customer / Supplier), the day ranges
-- the ageing reports group invoices by. Saved by AgingSlabSave, removed per type by AgeingSlabDelete.
create table if not exists ELMEVEX_AgeingSlab_MST (
    Slab_Id bigint primary key,
    Slab_Type citext,
    Slab_No integer,
    From_Days integer,
    To_Days integer,
    Company_Id bigint
);

-- MOQ (FormMOQ, MOQSave; read by clsGblSearch.ELMEVEX_MOQHelp and FormMOQ's search): the minimum order
-- quantity of a product (with its category) in a branch, one row each.
create table if not exists ELMEVEX_MOQ_Header_MST (
    MOQ_Id bigint primary key,
    Branch_Id bigint,
    Category bigint,
    Product bigint,
    MOQ double precision
);

-- Bundle Master (FormBundleMst, BundleMstSave / BundleMstDelete; read by clsGblSearch.ELMEVEX_BundleHelp):
-- a named set of products with their quantities and rates, the total, a discount and the net amount.
create table if not exists Tbl_Bundle_Hdr (
    Bundle_Id bigint primary key,
    Bundle_No bigint,
    Bundle_Date timestamp,
    BundleName citext,
    Remarks citext,
    Total_Amount numeric(18,4),
    Discount_Amount numeric(18,4),
    Net_Amount numeric(18,4),
    AmountinAED numeric(18,4),
    Branch_Id bigint
);
create table if not exists Tbl_Bundle_Dtl (
    Bundle_Dtl_Id bigint primary key,
    Bundle_Id bigint,
    Product_Details_Id bigint,
    Qty numeric(18,4),
    Rate numeric(18,4),
    Amount numeric(18,4)
);

-- A new bundle is sent with number 0: the server gives it the next number.
create or replace trigger Tbl_Bundle_Hdr_No before insert on Tbl_Bundle_Hdr
    for each row execute function next_code('Bundle_No');

-- Customer Branch (FormBranchMaster: BranchSave; clsGblSearch.ELMEVEX_BranchHelp, ELMEVEX_deliveryathelp and the
-- quotation / sales order / delivery challan / sales bill / dispatch screens read it) and Event Master
-- (FormSalesEventTitleMaster: EventSave; clsGblSearch.TrackMaster "Event Code" / "Event Name", TrackHelpMulti).
create table if not exists ELMEVEX_BRANCH_MST (
    Branch_Id bigint primary key, Customer_Id bigint, Branch_Code bigint, Branch_Name citext, Contact_Person citext,
    Address1 citext, Address2 citext, City citext, Phone citext, StateCode citext, Distance numeric(18,4));
create table if not exists tblTrackMst (TrackId bigint primary key, Track_Code citext, TrackName citext);
