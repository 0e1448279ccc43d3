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

-- The HSN codes imported from the HSN service (FormImport, through ImportHSNDetails), each with the service's
-- createdDate; MdiMain.GetHSNUpdatedDate asks the service for rows newer than the last one's.
create table if not exists HSN_validate (
    Id bigint primary key,
    createdDate timestamp
);
alter table HSN_validate add column if not exists HSNCode citext, add column if not exists Description citext;

-- The HSN service stand-in's own list (stubs/WovenService/PortalHsn.vb answers getHSNVAL and GetHSNdata from it).
create table if not exists HSN_Service_List (
    HSNCode citext primary key,
    Description citext,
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
-- code of the column that the trigger names; where the trigger names a second column (the company), the next code
-- among the rows of the same value.
create or replace function next_code() returns trigger language plpgsql as $$
declare Code text := lower(TG_ARGV[0]); Per text := lower(TG_ARGV[1]); Next numeric;
begin
    if coalesce((to_jsonb(new) ->> Code)::numeric, 0) = 0 then
        if Per is null then
            execute format('select coalesce(max(%I), 0) + 1 from %I', Code, TG_TABLE_NAME) into Next;
        else
            execute format('select coalesce(max(%I), 0) + 1 from %I where %I is not distinct from $1', Code, TG_TABLE_NAME, Per)
                into Next using (to_jsonb(new) ->> Per)::bigint;
        end if;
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
-- The company helps (ELMEVEX_CompanylogHelp, ELMEVEX_CompanyHelp) take each of these with Trim, Val or "= True", which a NULL fails:
-- the columns get defaults, so the first-start company row (data.sql) is found by the help too.
alter table ELMEVEX_COMPANY_MST add column if not exists Area_Code citext default '', add column if not exists Phone citext default '',
    add column if not exists Fax citext default '', add column if not exists CST citext default '', add column if not exists TIN_No citext default '',
    add column if not exists WebSit citext default '', add column if not exists Remarks citext default '',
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
-- The item reports (FormItemDetails: the picked items' categories, Category_Id and Category_Description) read the same rows.
create or replace view ELMEVEX_View_Product_Details_Quotation as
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
    AmountinAED numeric(18,4) default 0,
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

-- Sales invoices (FormSalesBill: SalesBillSave stores the DataSet's tables ELMEVEX_Sales_Bill_Header,
-- ELMEVEX_Sales_Bill_Detail, ELMEVEX_Sales_Bill_OtherCharges and TblSerialNoHdr; SalesBillDelete removes a bill).
-- clsGblSearch.ELMEVEX_SalesBillHelp (the screen's Search, GSTR, returns, bill print), ..HeaderHelp, the credit
-- check (FormSalesBill.DueAmtCalc) and the accounts/GST/report screens read the header columns below.
create table if not exists ELMEVEX_Sales_Bill_Header (
    Sales_Bill_Id bigint primary key, Sales_Bill_No bigint, Prefix citext, Sales_Bill_Date timestamp, Type citext,
    Fiscal_Year citext, Company_Id bigint, CBranch_Id bigint, Customer_Id bigint, Branch_Id bigint, Department citext,
    Order_Reference_No citext, Order_Reference_Date timestamp, Order_Id bigint, SalesInvoice citext, InvoiceType citext,
    Total_Amount numeric(18,4), Discount_Amount numeric(18,4), VAT_Amount numeric(18,4), SGSTAmt numeric(18,4),
    IGSTAmt numeric(18,4), CST_Amount numeric(18,4), SalesExciseAmt numeric(18,4), Net_Amount numeric(18,4),
    Remarks citext, Consignee_Id bigint, CurrencyId bigint, EXCHANGE_RATE numeric(19,6), SalesManId bigint,
    Commission numeric(18,4), Warehouse_Id bigint, Bank_Id bigint, paymentTerms citext, DiscId bigint,
    BillDisc numeric(18,4), Address1 citext, Address2 citext, PoBox citext, City citext, Country citext, Phone citext,
    Email citext, WalkIN citext, RoundOffId bigint, RoundOff citext, RoundOffAmt numeric(18,4), Round_off_status citext,
    PayMode citext, Paydetails citext, SCPerson citext, SCContactNo citext, OrderedBy citext, DispatchedBy citext,
    APPROVED citext, ApprovedDate timestamp, ApprovedBy bigint, AccLedgerId bigint, IGSTApplicable citext,
    StateId bigint, StateCode citext, ContainerNo citext, SealNo citext, Weight citext, CountryOfOrigin citext,
    Distance numeric(18,4), Cancellation citext default 'N',
    Created_By bigint, Created_On timestamp, Modified_By bigint, Modified_On timestamp,
    -- filled by receipts, credit notes and other screens; read by the helps and the credit check
    Update_Received_Amount numeric(18,4) not null default 0, Update_Credit_Note_Amount numeric(18,4) not null default 0,
    CommAmt numeric(18,4) default 0, S_NatureofTrans citext default '', S_Trans_Per numeric(18,4) default 0,
    SBHDepart citext default '', Dispatch citext default '', UpdatedInTally citext default 'N');

-- One row per line; the first column is the line's own id (the save sends the bill id in Sales_Bill_Id).
create table if not exists ELMEVEX_Sales_Bill_Detail (
    Sales_Bill_Detail_Id bigint primary key, Sales_Bill_Id bigint, Product_Details_Id bigint, Category_Id bigint,
    UOM_Id bigint, Pri_UomId bigint, Act_UOM bigint, Quantity numeric(18,4), Rate numeric(18,4), Pri_Qty numeric(18,4),
    Pri_Rate numeric(18,4), Act_Qty numeric(18,4), Act_Rate numeric(18,4), NetRate numeric(18,4),
    Purchase_Rate numeric(18,4), Act_PurchaseRate numeric(18,4), MRP_Rate numeric(18,4), Sales_Rate numeric(18,4),
    CST_Percentage numeric(18,4), GSTPer numeric(18,4), VAT_Percentage numeric(18,4), TaxId bigint,
    SGSTPer numeric(18,4), SGSTId bigint, IGSTPer numeric(18,4), IGSTId bigint, Discount_Percentage numeric(18,4),
    SalesDiscAmt numeric(18,4), SalesExciseId bigint, SalesExcisePer numeric(18,4), ConQty numeric(18,4),
    Amount numeric(18,4), ProcRate numeric(18,4), ProcRateinAED numeric(18,4), OtherDesc citext,
    Delivery_Chellan_Id bigint, Delivery_Chellan_Detail_Id bigint, Order_Id bigint, Order_Dtl_ID bigint,
    SO_Dtl_Id bigint, PIId bigint, PI_Detail_Id bigint,
    -- returns and credit notes raise these (Retrive_Edit then locks the bill)
    Sec_SoldQty numeric(18,4) not null default 0, Pri_ReturnedRate numeric(18,4) not null default 0);

create table if not exists ELMEVEX_Sales_Bill_OtherCharges (
    OtherCharges_Id bigint primary key, Sales_Bill_Id bigint, LedgerId bigint, Amount numeric(18,4));

-- Serial numbers of the lines (serialdt, USP_Sales_Bill_Retrive_Edit's third table).
create table if not exists TblSerialNoHdr (
    SerialId bigint primary key, ProductId bigint, SerialNo citext, BranchId bigint, Type citext,
    SerialDate timestamp, ExpiryDate timestamp, Sales_Bill_Id bigint);

-- E-invoice / e-way answers of a bill (the sales bill helps join it by SalesBillId).
create table if not exists TBL_SALES_E_Invoice_E_WAY (
    SalesBillId bigint primary key);
-- An e-way bill's validity is kept as yyyymmdd, whichever path wrote it: the e-invoice's answer gives
-- it as 'yyyy-mm-dd hh:mi:ss' (SalesEwayGenerateReport), the e-way paths as yyyymmdd, and the Part-B help keeps bills
-- with convert(varchar(10),EwbValidTill,112) >= today (FormUdateBEwayBillDetails), which on text is its first 10 characters.
create or replace function eway_bill_valid_till() returns trigger language plpgsql as $$
begin
    if new.EwbValidTill ~ '^[0-9]{4}-[0-9]{2}-[0-9]{2}' then new.EwbValidTill := replace(left(new.EwbValidTill, 10), '-', ''); end if;
    return new;
end $$;
create or replace trigger TBL_SALES_E_Invoice_E_WAY_Till before insert or update on TBL_SALES_E_Invoice_E_WAY
    for each row execute function eway_bill_valid_till();

-- Users' customer log (the sales bill helps join it by Customer_Id).
create table if not exists tbl_CustomerLog_dtl (Customer_Id bigint, userID bigint);

-- Advances and on-account credits the credit check (DueAmtCalc) sums per ledger.
create table if not exists ELMEVEX_Payment_Receipt_Detail (LedgerId bigint, BillType citext, Bill_Amount_Paid numeric(18,4));
create table if not exists tbl_Item_return_customer_BillRef (LedgerId bigint, BillType citext, Amount numeric(18,4));
-- Credit note bill references: the rows of FormMaterialReturnfromcustomer's GrdBillRef (Bill Ref: a sales bill,
-- Other: an opening bill, On account), saved with the note through ItemReturnFromCust (db/ops/ItemReturnFromCust.sql
-- drops a note's old ones when it is edited or deleted) and shown again with it; the sales invoice's credit check sums
-- the customer's "On account" amounts.
alter table tbl_Item_return_customer_BillRef add column if not exists Return_id bigint;
alter table tbl_Item_return_customer_BillRef add column if not exists BillId bigint;
alter table tbl_Item_return_customer_BillRef add column if not exists BillNo citext;
alter table tbl_Item_return_customer_BillRef add column if not exists BillAmount numeric(18,4);
alter table tbl_Item_return_customer_BillRef add column if not exists SettledAmount numeric(18,4);
create index if not exists tbl_Item_return_customer_BillRef_Return_id on tbl_Item_return_customer_BillRef (Return_id);
-- Transactions open in another login (Duplicate_Validation).
create table if not exists TblTransHistory (Transid bigint, TransNo citext, createdBy citext, companyid bigint, TranScreen citext);

-- A new bill (OpType New) takes the next number of its type, fiscal year and company when the number it was
-- sent is already taken, as Get_LastBillNo reads the last one back (max(Sales_Bill_No) of that type, year and company).
create or replace function ELMEVEX_Sales_Bill_Header_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.Sales_Bill_No, 0) = 0 or exists (select 1 from ELMEVEX_Sales_Bill_Header where Type is not distinct from new.Type
            and Fiscal_Year is not distinct from new.Fiscal_Year and Company_Id = new.Company_Id and Sales_Bill_No = new.Sales_Bill_No) then
        new.Sales_Bill_No := (select coalesce(max(Sales_Bill_No), 0) + 1 from ELMEVEX_Sales_Bill_Header where Type is not distinct from new.Type
            and Fiscal_Year is not distinct from new.Fiscal_Year and Company_Id = new.Company_Id);
    end if;
    return new;
end $$;
create or replace trigger ELMEVEX_Sales_Bill_Header_No before insert on ELMEVEX_Sales_Bill_Header
    for each row execute function ELMEVEX_Sales_Bill_Header_No();

-- Stock (ELMEVEX_Inventory): each line of a bill that is not made from a delivery challan, itself or through
-- a proforma's line (the challan moved the goods), sends its primary quantity out of the bill's warehouse (TransType 3), where the company's
-- SalesBillBasedStockUpdate is 'Y'. An edited or deleted bill's moves are removed first (SalesBillSave / SalesBillDelete).
create or replace function ELMEVEX_Sales_Bill_Detail_Stock() returns trigger language plpgsql as $$
begin
    insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Outward, Rate)
    select 3, H.Sales_Bill_Id, new.Sales_Bill_Detail_Id, H.Sales_Bill_Date, H.Company_Id, H.CBranch_Id, coalesce(H.Warehouse_Id, 0),
           new.Product_Details_Id, coalesce(new.Pri_Qty, 0), coalesce(new.Pri_Rate, 0)
    from ELMEVEX_Sales_Bill_Header as H
    where H.Sales_Bill_Id = new.Sales_Bill_Id and coalesce(new.Delivery_Chellan_Id, 0) = 0 and coalesce(new.Pri_Qty, 0) > 0
      and not exists (select 1 from ELMEVEX_ProformaInvoice_Detail as PD
                      where PD.Quotation_Detail_Id = new.PI_Detail_Id and coalesce(PD.Delivery_Chellan_Id, 0) <> 0)
      and (select upper(SalesBillBasedStockUpdate) from ELMEVEX_PARAMETERS_MST as P
           where P.Company_Id = H.Company_Id and P.Branch_ID in (H.CBranch_Id, 0) order by P.Branch_ID desc limit 1) = 'Y';
    return null;
end $$;
create or replace trigger ELMEVEX_Sales_Bill_Detail_Stock after insert on ELMEVEX_Sales_Bill_Detail
    for each row execute function ELMEVEX_Sales_Bill_Detail_Stock();

-- Quotations (FormQuotation: QuotationSave stores the header, its lines and other charges; QuotationDelete;
-- clsGblSearch.ELMEVEX_QuotationHelp and the proforma / sales order / sales bill / approval helps read them).
create table if not exists ELMEVEX_Quotation_Header (
    Quotation_Id bigint primary key,
    Quotation_No bigint,
    Quotation_Date timestamp,
    Company_Id bigint,
    Customer_Id bigint,
    Branch_Id bigint,
    RefNo citext,
    Remarks citext,
    Payment citext,
    Delivery citext,
    Tax citext,
    Created_by bigint,
    Created_on timestamp,
    Modified_by bigint,
    Modified_on timestamp,
    TotalAmount numeric(18,4) default 0,
    VatAmount numeric(18,4) default 0,
    NetAmount numeric(18,4) default 0,
    SalesMan_Id bigint default 0,
    EXCHANGE_RATE numeric(19,6) default 0,
    Approve citext default 'N',
    ApproveDate timestamp,
    Approve_By bigint default 0,
    Bank_Id bigint default 0,
    CurrencyId bigint,
    OtherChargers numeric(18,4) default 0,
    OtherChargersAED numeric(18,4) default 0,
    Discount_Amount numeric(18,4) default 0,
    ExciseAmt numeric(18,4) default 0,
    QuoType citext default 'Local',
    BillDisc numeric(18,4) default 0,
    StateId bigint default 0,
    PlaceofSupply citext,
    StateCode citext,
    SGSTAmt numeric(18,4) default 0,
    IGSTAmt numeric(18,4) default 0,
    CusBranchId bigint default 0,
    department citext,
    CRMquoId bigint default 0,
    RoundOff citext,
    RoundOffAmt numeric(18,4) default 0,
    ContactPerson citext,
    ContactNo citext,
    ComContactPerson citext,
    ComContactNo citext,
    IGSTApplicable citext default 'N'
);

create table if not exists ELMEVEX_Quotation_Detail (
    Quotation_Detail_Id bigint primary key,
    Quotation_Id bigint,
    Product_Details_Id bigint,
    UOM_Id bigint,
    UOMtype citext,
    Quantity numeric(18,4) default 0,
    Rate numeric(18,4) default 0,
    RateinAED numeric(18,4) default 0,
    OtherDesc citext,
    DisPer numeric(18,4) default 0,
    DisAmt numeric(18,4) default 0,
    ExciseId bigint default 0,
    ExcisePer numeric(18,4) default 0,
    GSTPer numeric(18,4) default 0,
    TaxId bigint default 0,
    Vat_Percentage numeric(18,4) default 0,
    SGSTId bigint default 0,
    SGSTPer numeric(18,4) default 0,
    IGSTId bigint default 0,
    IGSTPer numeric(18,4) default 0,
    Amount numeric(18,4) default 0,
    MRP_Rate numeric(18,4) default 0
);

create table if not exists ELMEVEX_Quotation_OtherCharges (
    Quotation_OtherCharges_Id bigint primary key,
    Quotation_Id bigint,
    LedgerId bigint,
    Amount numeric(18,4) default 0
);

-- A new quotation is sent with Quotation_No 0 (the form shows the number after saving, GetInvoiceno):
-- the server gives it the next number of its company. A number typed by hand is kept.
create or replace function ELMEVEX_Quotation_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.Quotation_No, 0) = 0 then
        new.Quotation_No := (select coalesce(max(Quotation_No), 0) + 1 from ELMEVEX_Quotation_Header where Company_Id = new.Company_Id);
    end if;
    return new;
end $$;
create or replace trigger ELMEVEX_Quotation_No before insert on ELMEVEX_Quotation_Header
    for each row execute function ELMEVEX_Quotation_No();

-- Read by the quotation help (clsGblSearch.ELMEVEX_QuotationHelp joins them), not written by the quotation screen.
create table if not exists tbl_customerlog_dtl (
    Customer_Id bigint,
    UserId bigint
);
create table if not exists ELMEVEX_CRM_QUOTATION_HEADER (
    QUOTATION_ID bigint primary key,
    QUOTATION_NO bigint,
    QUOTATION_DATE timestamp,
    QUOTATION_STATUS citext,
    ENQUIRY_ID bigint,
    Customer_Id bigint,
    CUSTOMER_NAME citext,
    Company_Id bigint,
    Branch_Id bigint,
    Contact_Person citext,
    Address1 citext,
    Address2 citext,
    Pincode citext,
    City citext,
    State_Id bigint
);

-- The products as the transaction screens read them (ELMEVEX_View_Product_Details_ForAllTrans and
-- ..._ForAllTransNonStock): the first is defined with the stock below, with the same first columns as the quotation needs.

-- Read by the quotation print: the company's terms and conditions (USP_Quotation_TermsConDetails_RdlcPrint; the
-- terms screen stores them), the branch's greeting line (getkindatt), the company's logo and seal (CompanyLogoRetrieve).
create table if not exists ELMEVEX_TermsAndCondition_Header_MST (
    TermsAndCondition_Id bigint primary key,
    Company_Id bigint,
    Inv_Type citext,
    Created_by bigint,
    Created_Date timestamp,
    Modify_by bigint,
    Modify_Date timestamp
);
create table if not exists ELMEVEX_TermsAndCondition_Detail_MST (
    TermsAndCondition_Id bigint,
    Slno integer,
    TermsAndConditions citext
);
alter table ELMEVEX_COMPANY_BRANCH add column if not exists Greeting citext;
alter table ELMEVEX_COMPANY_MST add column if not exists Company_logo bytea;
alter table ELMEVEX_COMPANY_MST add column if not exists imgseal bytea;

-- Proforma invoices (FormProformaInvoice: ProformaInvoiceSave stores the header, its lines and other charges;
-- ProformaDelete; clsGblSearch.ELMEVEX_PIHelp / PIheaderHelp / the PI product helps and USP_ProfomaInvoice_Print read them).
create table if not exists ELMEVEX_ProformaInvoice_Header (
    Quotation_Id bigint primary key,
    Quotation_No bigint,
    Quotation_Date timestamp,
    Company_Id bigint,
    Customer_Id bigint,
    Branch_Id bigint,
    RefNo citext,
    Remarks citext,
    Payment citext,
    Delivery citext,
    Tax citext,
    Created_by bigint,
    Created_on timestamp,
    Modified_by bigint,
    Modified_on timestamp,
    TotalAmount numeric(18,4) default 0,
    VatAmount numeric(18,4) default 0,
    NetAmount numeric(18,4) default 0,
    SalesMan_Id bigint default 0,
    EXCHANGE_RATE numeric(19,6) default 0,
    Approve citext default 'N',
    ApproveDate timestamp,
    Approve_By bigint default 0,
    Bank_Id bigint default 0,
    CurrencyId bigint,
    OtherChargers numeric(18,4) default 0,
    OtherChargersAED numeric(18,4) default 0,
    DiscAmt numeric(18,4) default 0,
    DutyAmt numeric(18,4) default 0,
    -- The helps read the discount and duty (excise) totals under these names.
    Discount_Amount numeric(18,4) generated always as (DiscAmt) stored,
    ExciseAmt numeric(18,4) generated always as (DutyAmt) stored,
    QuoType citext default 'Local',
    LpoNo citext,
    LpoDate timestamp,
    BillDisc numeric(18,4) default 0,
    DiscId bigint default 0,
    StateId bigint default 0,
    PlaceofSupply citext,
    StateCode citext,
    SGSTAmt numeric(18,4) default 0,
    IGSTAmt numeric(18,4) default 0,
    PIcusbranchid bigint default 0,
    department citext,
    Fiscal_Year citext,
    RoundOff citext,
    RoundOffAmt numeric(18,4) default 0,
    Paymode citext,
    Paydetails citext,
    Warehouse_id bigint default 0,
    ProfomaInvoice citext,
    IGSTApplicable citext default 'N',
    Round_off_status citext default 'N'
);

create table if not exists ELMEVEX_ProformaInvoice_Detail (
    Quotation_Detail_Id bigint primary key,
    Quotation_Id bigint,
    Product_Details_Id bigint,
    UOM_Id bigint,
    UOMtype citext,
    Quantity numeric(18,4) default 0,
    Rate numeric(18,4) default 0,
    RateinAED numeric(18,4) default 0,
    OtherDesc citext,
    DisPer numeric(18,4) default 0,
    DisAmt numeric(18,4) default 0,
    Duty_Id bigint default 0,
    DutyPer numeric(18,4) default 0,
    -- The PI product helps read the duty ledger and rate under these names.
    ExciseId bigint generated always as (Duty_Id) stored,
    ExcisePer numeric(18,4) generated always as (DutyPer) stored,
    GSTPer numeric(18,4) default 0,
    TaxId bigint default 0,
    Vat_Percentage numeric(18,4) default 0,
    SGSTId bigint default 0,
    SGSTPer numeric(18,4) default 0,
    IGSTId bigint default 0,
    IGSTPer numeric(18,4) default 0,
    Amount numeric(18,4) default 0,
    Delivery_Chellan_Detail_Id bigint default 0,
    Delivery_Chellan_Id bigint default 0,
    RefDC_No citext,
    MRP_Rate numeric(18,4) default 0
);

create table if not exists ELMEVEX_ProformaInvoice_OtherCharges (
    OtherCharges_Id bigint primary key,
    Sales_Bill_Id bigint,
    LedgerId bigint,
    Amount numeric(18,4) default 0
);

-- A new invoice is sent with Quotation_No 0 unless the number is typed (Prof_InvNo_Manual_Required):
-- the server gives it the next number of its company. A number typed by hand is kept.
create or replace function ELMEVEX_ProformaInvoice_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.Quotation_No, 0) = 0 then
        new.Quotation_No := (select coalesce(max(Quotation_No), 0) + 1 from ELMEVEX_ProformaInvoice_Header where Company_Id = new.Company_Id);
    end if;
    return new;
end $$;
create or replace trigger ELMEVEX_ProformaInvoice_No before insert on ELMEVEX_ProformaInvoice_Header
    for each row execute function ELMEVEX_ProformaInvoice_No();

-- The other charges of a new invoice are sent with Sales_Bill_Id 0 (the form links them by the header id, which
-- the server gives in the same save): they take the header id stored last in this save (the header table is
-- locked for its id until the save ends).
create or replace function ELMEVEX_ProformaInvoice_OtherCharges_Id() returns trigger language plpgsql as $$
begin
    if coalesce(new.Sales_Bill_Id, 0) = 0 then
        new.Sales_Bill_Id := (select max(Quotation_Id) from ELMEVEX_ProformaInvoice_Header);
    end if;
    return new;
end $$;
create or replace trigger ELMEVEX_ProformaInvoice_OtherCharges_Id before insert on ELMEVEX_ProformaInvoice_OtherCharges
    for each row execute function ELMEVEX_ProformaInvoice_OtherCharges_Id();

-- Sales orders (FormPurchaseOrder1: SalesOrderSave stores ELMEVEX_SalesOrder_Hdr and its lines ELMEVEX_SalesOrder_Dtl;
-- SalesOrderDelete; FormSalesOrderCancellation: SalesOrderCancellation closes one). Read by clsGblSearch's order helps
-- (ELMEVEX_Order_NoHelp, .._New, ELMEVEX_DC_Order_NoHelp[_Multi], ELMEVEX_SalesOrder_Product_Help), the approval screen,
-- the sales bill (order lines), the dashboard and the order print. No column here may share its name with a column of
-- the tables those helps join without an alias (customer, branch, currency: Active, EXCHANGE_RATE, Branch_Name ...).
create table if not exists ELMEVEX_SalesOrder_Hdr (
    Order_Id bigint primary key, Order_No bigint, prefix_order_no citext, Order_Date timestamp, Type citext default 'R',
    Company_Id bigint, CBranch_Id bigint, Customer_Id bigint, Branch_Id bigint default 0, depart_id bigint default 0,
    depart_name citext default '', Cust_PO_Ref citext default '', Cust_PO_Ref_dt timestamp, PORefId bigint default 0,
    Delivery_Date timestamp, Dealivery_At citext default '', Remarks citext default '', SalesMan_Id bigint default 0,
    CurrencyId bigint, Total_Amount numeric(18,4) default 0, Discount_Amount numeric(18,4) default 0,
    BillDisc numeric(18,4) default 0, DutyAmt numeric(18,4) default 0, VAT_Amount numeric(18,4) default 0,
    SGSTAmt numeric(18,4) default 0, IGSTAmt numeric(18,4) default 0, CST_Amount numeric(18,4) default 0,
    RoundOff citext default '+', RoundOffAmt numeric(18,4) default 0, Round_off_status citext default 'N',
    Net_Amount numeric(18,4) default 0, So_TransType citext default 'Local', SoInvoiceType citext default '',
    PIRef_No citext default '', PIRef_Date timestamp, LPO_Id bigint default 0, StateId bigint default 0,
    StateCode citext default '', IGSTApplicable citext default 'N', Approve citext default 'N', ApproveDate timestamp,
    ApproveBy bigint default 0, SOCancellation citext default 'N', ClosedDate timestamp, ClosedBy bigint default 0,
    Created_By bigint, Created_On timestamp, Modified_By bigint, Modified_On timestamp);

-- One row per line; the first column is the line's own id (the save sends the order's id in Order_Id).
create table if not exists ELMEVEX_SalesOrder_Dtl (
    Order_Dtl_ID bigint primary key, Order_Id bigint, Product_Id bigint, Category_Id bigint default 0, UOM_Id bigint,
    Act_UOM bigint, Pri_UOM bigint, Sec_UOM bigint, Order_Qty numeric(18,4) default 0, Rate numeric(18,4) default 0,
    Act_Qty numeric(18,4) default 0, Act_Rate numeric(18,4) default 0, Pri_Qty numeric(18,4) default 0,
    Pri_Rate numeric(18,4) default 0, Sec_Qty numeric(18,4) default 0, Sec_Rate numeric(18,4) default 0,
    ConQty numeric(18,4) default 0, MRP_Rate numeric(18,4) default 0, OtherDesc citext default '',
    Discount numeric(18,4) default 0, DisAmt numeric(18,4) default 0, ExciseId bigint default 0,
    ExcisePer numeric(18,4) default 0, CST_Percentage numeric(18,4) default 0, GSTPer numeric(18,4) default 0,
    TaxId bigint default 0, VAT_Percentage numeric(18,4) default 0, SGSTId bigint default 0,
    SGSTPer numeric(18,4) default 0, IGSTId bigint default 0, IGSTPer numeric(18,4) default 0,
    Amount numeric(18,4) default 0, Quotation_Id bigint default 0, QuotationDtlId bigint default 0,
    -- raised by the delivery challans and sales bills made from the order
    Update_DC_Qty numeric(18,4) not null default 0, Update_Inv_Qty numeric(18,4) not null default 0);

-- A new order (number 0) takes the next number of its company; its shown number is that number unless one is sent.
create or replace function ELMEVEX_SalesOrder_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.Order_No, 0) = 0 then
        new.Order_No := (select coalesce(max(Order_No), 0) + 1 from ELMEVEX_SalesOrder_Hdr where Company_Id = new.Company_Id);
    end if;
    if coalesce(new.prefix_order_no, '') = '' then new.prefix_order_no := new.Order_No::text; end if;
    return new;
end $$;
create or replace trigger ELMEVEX_SalesOrder_No before insert on ELMEVEX_SalesOrder_Hdr
    for each row execute function ELMEVEX_SalesOrder_No();

-- Sales invoices uploaded in the customer portal (FromSalesUploadPortal saves through SalesUpdateInPortal; the screen's
-- list leaves them out, clsGblSearch.ELMEVEX_SalesBillWebportalHelp lists them). One row per bill.
-- The flags the other after-sale screens set live on ELMEVEX_Sales_Bill_Header: Cancellation
-- (FormSalesBillCancellation), APPROVED/ApprovedDate/ApprovedBy (FormSalesApproval), UpdatedInTally (FromSalesTallyInUpdate).
create table if not exists ELMEVEX_SALES_PORTAL_UPLOAD (Sales_Bill_Id bigint primary key, Customer_Id bigint);

-- Payment follow-up (FormPaymentFollowUp: SalesFollowUpSave stores the DataSet's table ELMEVEX_Sales_FollowUp):
-- one note per call on an unpaid sales invoice of a customer, with the date of the next call; the screen lists
-- the customer's notes again. Invoices: ELMEVEX_Sales_Bill_Header.
create table if not exists ELMEVEX_Sales_FollowUp (
    FollowUp_Id bigint primary key, Sales_Bill_Id bigint, Customer_Id bigint, Company_Id bigint,
    FollowUp_Date timestamp, Next_FollowUp_Date timestamp, Remarks citext, Created_By bigint);

-- Stock: how much of a product a company holds, per branch and warehouse.
-- The stock is the opening stock (ELMEVEX_Branch_Wise_Opening_Balance) plus the stock moves of the documents
-- (ELMEVEX_Inventory: Inward / Outward), summed per product, company, branch and warehouse (ELMEVEX_Stock_Warehouse);
-- the product helps (ELMEVEX_View_Product_Details_ForAllTrans/_Stock, ELMEVEX_View_Product_Details), the product
-- master's Qty_On_Hand and the stock report (USP_Stock_Details_For_AllItemsMaster_Report: INO, OP) read it.

-- Opening stock per company, branch and warehouse (OpeningBalanceBranchWise: BranchWiswOpeningBalanceSave stores one
-- row per product; clsGblSearch.ELMEVEX_BranchOpeninigbalanceHelp lists the company/branch/warehouse openings).
create table if not exists ELMEVEX_Branch_Wise_Opening_Balance (
    OpeningBal_Id bigint primary key, Company_id bigint, Branch_id bigint, WareHouseId bigint, Opening_date timestamp,
    Product_Details_Id bigint, UOM_Id bigint default 0, Quantity numeric(18,4) default 0, Rate numeric(18,4) default 0,
    Amount numeric(18,4) default 0, Created_By bigint, Created_Date timestamp, Modify_By bigint, Modify_Date timestamp);

-- Stock moves of the documents: one row per document line that brings goods in (Inward) or sends them out (Outward),
-- in the product's primary unit. TransType is the code of Stock_Constants (1 GRN, 2 DC, 3 sales bill, 6 material
-- return, 7 DC return, 8 branch transfer, 9 transfer receipt, 10 return from customer, 11 purchase bill); TransId the
-- document's header id (a save that replaces a document deletes its rows by TransType and TransId first).
create table if not exists ELMEVEX_Inventory (
    Inventory_Id bigint generated by default as identity primary key, TransType integer not null, TransId bigint not null default 0,
    TransDetailId bigint default 0, TransDate timestamp default current_date, CompanyId bigint not null, BranchId bigint default 0,
    WarehouseId bigint default 0, Product_Details_Id bigint not null, Inward numeric(18,4) not null default 0,
    Outward numeric(18,4) not null default 0, Rate numeric(18,4) default 0);
create index if not exists ELMEVEX_Inventory_Trans on ELMEVEX_Inventory (TransType, TransId);
create index if not exists ELMEVEX_Inventory_Product on ELMEVEX_Inventory (Product_Details_Id);

-- The stock per product, company, branch and warehouse. Stock kept with no warehouse (0) counts in the company's first
-- warehouse, so the warehouses of a company add up to its stock.
create or replace view ELMEVEX_Stock_Warehouse as
select S.Product_Details_Id, S.CompanyId, S.BranchId,
       coalesce(nullif(S.WarehouseId, 0), (select min(W.Warehouse_Id) from ELMEVEX_COMPANY_WAREHOUSE as W where W.Company_Id = S.CompanyId), 0) as WarehouseId,
       sum(S.OpeningBal) as OpeningBal, sum(S.Inward) as Inward, sum(S.Outward) as Outward,
       sum(S.OpeningBal + S.Inward - S.Outward) as Stock
from (select Product_Details_Id, Company_id as CompanyId, coalesce(Branch_id, 0) as BranchId, coalesce(WareHouseId, 0) as WarehouseId,
             coalesce(Quantity, 0) as OpeningBal, 0::numeric as Inward, 0::numeric as Outward
      from ELMEVEX_Branch_Wise_Opening_Balance
      union all
      select Product_Details_Id, CompanyId, coalesce(BranchId, 0), coalesce(WarehouseId, 0), 0, Inward, Outward
      from ELMEVEX_Inventory) as S
group by 1, 2, 3, 4;

-- The product master's Qty_On_Hand (the product screen and the master helps) is the product's stock in all companies.
create or replace function ELMEVEX_Stock_Product() returns trigger language plpgsql as $$
begin
    update ELMEVEX_Product_Details_MST as P
       set Qty_On_Hand = coalesce((select sum(Stock) from ELMEVEX_Stock_Warehouse as S where S.Product_Details_Id = P.Product_Details_Id), 0)
     where P.Product_Details_Id in (case when tg_op <> 'DELETE' then new.Product_Details_Id end, case when tg_op <> 'INSERT' then old.Product_Details_Id end);
    return null;
end $$;
create or replace trigger ELMEVEX_Inventory_Product after insert or update or delete on ELMEVEX_Inventory
    for each row execute function ELMEVEX_Stock_Product();
create or replace trigger ELMEVEX_Branch_Wise_Opening_Balance_Product after insert or update or delete on ELMEVEX_Branch_Wise_Opening_Balance
    for each row execute function ELMEVEX_Stock_Product();

-- The products as the transaction helps read them: the same rows and columns as before (each product in each
-- warehouse of each company, or warehouse 0 where a company has none), Stock now the stock of that warehouse.
create or replace view ELMEVEX_View_Product_Details_ForAllTrans as
select V.*, coalesce(B.Brand, '') as Brand, C.Company_Id as CompanyId, coalesce(S.Stock, 0) as Stock,
       coalesce(W.Warehouse_Name, '')::citext as Warehouse_Name, coalesce(W.Warehouse_Id, 0) as Warehouse_Id
from ELMEVEX_View_Product_Details_Master as V
left outer join ELMEVEX_Brand_MST as B on B.Brand_Id = V.Brand_Id
cross join ELMEVEX_Company_MST as C
left outer join ELMEVEX_COMPANY_WAREHOUSE as W on W.Company_Id = C.Company_Id
left outer join (select Product_Details_Id, CompanyId, WarehouseId, sum(Stock) as Stock from ELMEVEX_Stock_Warehouse
                 group by Product_Details_Id, CompanyId, WarehouseId) as S
    on S.Product_Details_Id = V.Product_Details_Id and S.CompanyId = C.Company_Id and S.WarehouseId = coalesce(W.Warehouse_Id, 0);
-- The stock product helps (ELMEVEX_ProductDetailsHelp_Stock..., serial and DC helps) read the same rows.
create or replace view ELMEVEX_View_Product_Details_Stock as select * from ELMEVEX_View_Product_Details_ForAllTrans;
create or replace view ELMEVEX_View_Product_Details as select * from ELMEVEX_View_Product_Details_ForAllTrans;

-- Serial numbers (OpeningSerialNo: OpeningSlNoSAVE / OpeningSlNoDELETE store TblSerialNoHdr rows of Type 'OP' with the
-- company and warehouse; clsGblSearch.ELMEVEX_SerialNo_Help / ELMEVEX_serial_multi join TblSerialNoDtl by SerialId).
-- TblSerialNoHdr is the sales bill's table; a serial that is not a bill's (Sales_Bill_Id empty) is in stock:
-- it gets its TblSerialNoDtl row (product, branch, type) with it, and loses it when a bill sells it or it is deleted.
alter table TblSerialNoHdr add column if not exists CompanyId bigint default 0, add column if not exists WareHouseId bigint default 0;
create table if not exists TblSerialNoDtl (SerialId bigint primary key, ProductId bigint, BranchId bigint, Type citext);
create or replace function TblSerialNoHdr_Dtl() returns trigger language plpgsql as $$
begin
    if tg_op <> 'INSERT' then delete from TblSerialNoDtl where SerialId = old.SerialId; end if;
    if tg_op <> 'DELETE' and coalesce(new.Sales_Bill_Id, 0) = 0 then
        insert into TblSerialNoDtl (SerialId, ProductId, BranchId, Type) values (new.SerialId, new.ProductId, new.BranchId, new.Type);
    end if;
    return null;
end $$;
create or replace trigger TblSerialNoHdr_Dtl after insert or update or delete on TblSerialNoHdr
    for each row execute function TblSerialNoHdr_Dtl();

-- Purchase orders (FormPurchaseOrder: POSave, PODelete, clsGblSearch.ELMEVEX_POHelp; FormPurchaseOrderApproval:
-- USP_POApproval; read by the purchase invoice and item receipt helps, clsGblSearch.42/43/48/49/51, and FrmDashboard).
-- Columns as the Save sends them; the help reads Reamrks4 and Delivery_date, kept equal to Remarks4 and DeliveryDate.
create table if not exists ELMEVEX_PO_Header (
    PO_Id bigint primary key,
    PO_No bigint,
    PO_Date timestamp,
    Company_Id bigint,
    Supplier_Id bigint,
    Remarks citext default '',
    Total_Amount numeric(18,4) default 0,
    Discount_Amount numeric(18,4) default 0,
    VAT_Amount numeric(18,4) default 0,
    CST_Amount numeric(18,4) default 0,
    Net_Amount numeric(18,4) default 0,
    Branch_Id bigint,
    Created_by bigint,
    Created_on timestamp,
    Modified_by bigint,
    Modified_on timestamp,
    CurrencyId bigint,
    AmountinAED numeric(18,4) default 0,
    Remarks2 citext default '',
    Remarks3 citext default '',
    PaymentTerms citext default '',
    Remarks4 citext default '',
    DeliveryDate timestamp,
    ShipTo bigint default 0,
    POType citext default 'Local',
    ExciseAmt numeric(18,4) default 0,
    StateId bigint default 0,
    PlaceofSupply citext default '',
    StateCode citext default '',
    SGSTAmt numeric(18,4) default 0,
    IGSTAmt numeric(18,4) default 0,
    RoundOff citext default '',
    RoundOffAmt numeric(18,4) default 0,
    Round_off_status citext default 'N',
    APPROVED citext default 'N',
    ApprovedDate timestamp,
    ApprovedBy bigint default 0,
    Fiscal_Year citext default '',
    Reamrks4 citext generated always as (Remarks4) stored,
    Delivery_date timestamp generated always as (DeliveryDate) stored
);
create table if not exists ELMEVEX_PO_Detail (
    PO_Detail_Id bigint primary key,
    PO_Id bigint,
    Product_Details_Id bigint,
    UOM_Id bigint,
    Order_Quantity numeric(18,4) default 0,
    Rate numeric(18,4) default 0,
    CST_Percentage numeric(18,4) default 0,
    TaxId bigint default 0,
    VAT_Percentage numeric(18,4) default 0,
    Discount_Percentage numeric(18,4) default 0,
    RateinAED numeric(18,4) default 0,
    UOMtype citext default '',
    DiscAmt numeric(18,4) default 0,
    ExcisePer numeric(18,4) default 0,
    ExciseId bigint default 0,
    OtherDesc citext default '',
    GSTPer numeric(18,4) default 0,
    SGSTId bigint default 0,
    SGSTPer numeric(18,4) default 0,
    IGSTId bigint default 0,
    IGSTPer numeric(18,4) default 0,
    -- what the item receipts took of the line (clsGblSearch.51: open lines; FormPurchaseReceipt)
    Update_Receipt_Quantity numeric(18,4) default 0
);

-- A new order is sent with PO_No 0 (unless the number is entered by hand): the next number of its company.
create or replace function ELMEVEX_PO_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.PO_No, 0) = 0 then
        new.PO_No := (select coalesce(max(PO_No), 0) + 1 from ELMEVEX_PO_Header where Company_Id = new.Company_Id);
    end if;
    return new;
end $$;
create or replace trigger ELMEVEX_PO_No before insert on ELMEVEX_PO_Header
    for each row execute function ELMEVEX_PO_No();

-- Purchase invoice "Against PO" (FormPurchaseBillNew.GridHelp column 2: the PO help and USP_PO_Retrive_PB offer a PO line
-- while IRBilledQty = 0 and Order_Quantity > BilledQty; Retrive_New brings Order_Quantity - BilledQty of it, in the
-- order's unit). What the bills took of a PO line: BilledQty, the actual quantity of each bill line made against the PO
-- (its PO_Detail_Id, no item receipt); IRBilledQty, that of each bill line made from an item receipt of the PO line
-- (PO_Receipt_Detail_Id; its PO line from the receipt line where the bill line lacks it). A line removed (an edited
-- bill's old lines, a deleted bill: db/ops/PurchaseBillSave, PurchaseBillDelete) takes its quantity back. The stock of
-- a bill against a PO comes in with the bill (Elmevex_PurchaseBill_Dtl_Stock), of one made from a receipt with the receipt.
-- The trigger purchase_bill_po_billed_qty follows the table (after Elmevex_PurchaseBill_Dtl_Stock).
alter table ELMEVEX_PO_Detail add column if not exists BilledQty numeric(18,4) default 0;
alter table ELMEVEX_PO_Detail add column if not exists IRBilledQty numeric(18,4) default 0;
create or replace function purchase_bill_po_billed_qty() returns trigger language plpgsql as $$
declare L record; Way integer := 1;
begin
    if tg_op = 'DELETE' then L := old; Way := -1; else L := new; end if;
    update ELMEVEX_PO_Detail set BilledQty = coalesce(BilledQty, 0) + Way * coalesce(L.Act_Qty, 0)
     where coalesce(L.PO_Receipt_Detail_Id, 0) = 0 and PO_Detail_Id = L.PO_Detail_Id;
    update ELMEVEX_PO_Detail set IRBilledQty = coalesce(IRBilledQty, 0) + Way * coalesce(L.Act_Qty, 0)
     where coalesce(L.PO_Receipt_Detail_Id, 0) <> 0 and PO_Detail_Id = coalesce(nullif(L.PO_Detail_Id, 0),
           (select PO_Detail_Id from ELMEVEX_PURCHASE_RECEIPT_DETAIL where PO_Receipt_Detail_Id = L.PO_Receipt_Detail_Id));
    return null;
end $$;

-- Purchase invoice (FormPurchaseBillNew): the header and lines that PurchaseBillSave stores, the
-- purchase bill helps (clsGblSearch ELMEVEX_PurchaseBillNewHelp ...), the previous-rate panels and the
-- payment/ledger helps and reports read. Both spellings the readers use are kept (NetAmt and Net_Amount,
-- VatAmt and VAT_Amount, CURRENCY_ID and CurrencyId ...): the form saves both.
create table if not exists Elmevex_PurchaseBill_Hdr (
  PurId bigint primary key,
  PurNo citext, PurDate timestamp, PurInvNo citext, PurInvDate timestamp,
  Supplier_Id bigint, Company_Id bigint, Branch_Id bigint, Warehouse_Id bigint, FinYear citext,
  Remarks citext, BillType citext, PBType citext, PayMode citext,
  CURRENCY_ID bigint, CurrencyId bigint, EXCHANGE_RATE numeric(18,4),
  Total_Amount numeric(18,4), Discount_Amount numeric(18,4), VAT_Amount numeric(18,4), CST_Amount numeric(18,4),
  Net_Amount numeric(18,4), ExciseAmt numeric(18,4), SGSTAmt numeric(18,4), IGSTAmt numeric(18,4),
  VatAmt numeric(18,4), CstAmt numeric(18,4), DiscAmt numeric(18,4), NetAmt numeric(18,4),
  Othercharge numeric(18,4), Total_FreightCharges numeric(18,4), LandingCost numeric(18,4),
  DiscId bigint, BillDisc numeric(18,4),
  Total_Amount_AED numeric(18,4), Discount_Amount_AED numeric(18,4), VAT_Amount_AED numeric(18,4), Net_Amount_AED numeric(18,4),
  StateId bigint, PlaceofSupply citext, StateCode citext, RegisterType citext,
  RoundOffId bigint, RoundOff citext, RoundOffAmt numeric(18,4), Round_off_status citext,
  Update_Bill_Amount numeric(18,4) default 0, Update_Debit_Note_Amount numeric(18,4) default 0,
  Update_Paid_Amt numeric(18,4) default 0, Updated_In_Tally citext default 'N',
  User_Id bigint, Created_Date timestamp default now());

create table if not exists Elmevex_PurchaseBill_Dtl (
  PurDtlId bigint primary key,
  PurId bigint, Sl_No integer,
  PO_Id bigint, PO_Detail_Id bigint, PO_Receipt_Id bigint, PO_Receipt_Detail_Id bigint,
  Category_Id bigint, Product_Details_Id bigint, OtherDesc citext,
  Act_UOM bigint, UOM_Id bigint, Snd_UOM bigint, ConQty numeric(18,4),
  Act_Qty numeric(18,4), Quantity numeric(18,4), Snd_Qty numeric(18,4), Order_Quantity numeric(18,4),
  MRP_Rate numeric(18,4), Act_Rate numeric(18,4), Purchase_Rate numeric(18,4), Snd_Rate numeric(18,4), RateinAED numeric(18,4),
  Act_SalesRate numeric(18,4), PriSalesRate numeric(18,4), SecSalesRate numeric(18,4),
  CST_Percentage numeric(18,4), Discount_Percentage numeric(18,4), Discount_Amount numeric(18,4),
  ExciseId bigint, ExcisePer numeric(18,4), GSTPer numeric(18,4),
  TaxId bigint, VAT_Percentage numeric(18,4), SGSTId bigint, SGSTPer numeric(18,4), IGSTId bigint, IGSTPer numeric(18,4),
  FreightCharges numeric(18,4), Amount numeric(18,4), Warranty integer, Warehouse_Id bigint);
create index if not exists Elmevex_PurchaseBill_Dtl_PurId on Elmevex_PurchaseBill_Dtl (PurId);

-- Other charges of a bill (GrdOtherCharges: ledger, amount), read by USP_PurBill_OtherCharges_RdlcPrint.
create table if not exists Elmevex_PurchaseBill_OtherCharges (
  PurOthId bigint primary key, PurId bigint, LedgerId bigint, Amount numeric(18,4));

-- A new bill without a typed number (PINo_Manual_Required not "Y") takes the next number of its company.
create or replace function Elmevex_PurchaseBill_Hdr_No() returns trigger language plpgsql as $$
begin
    if coalesce(trim(new.PurNo), '') = '' then
        new.PurNo := (select coalesce(max(PurNo::numeric), 0) + 1 from Elmevex_PurchaseBill_Hdr
                       where Company_Id = new.Company_Id and PurNo ~ '^[0-9]+$')::bigint::text;
    end if;
    return new;
end $$;
create or replace trigger Elmevex_PurchaseBill_Hdr_No before insert on Elmevex_PurchaseBill_Hdr
    for each row execute function Elmevex_PurchaseBill_Hdr_No();

-- What the payments paid on a bill (Update_Paid_Amt, written by BillPaymentSave) is read as Update_Bill_Amount by the
-- payment request, the dashboard and the reports: the two stay one value.
create or replace function Elmevex_PurchaseBill_Hdr_Paid() returns trigger language plpgsql as $$
begin
    new.Update_Bill_Amount := new.Update_Paid_Amt;
    return new;
end $$;
create or replace trigger Elmevex_PurchaseBill_Hdr_Paid before insert or update on Elmevex_PurchaseBill_Hdr
    for each row execute function Elmevex_PurchaseBill_Hdr_Paid();

-- Stock (ELMEVEX_Inventory, TransType 11 purchase bill): a line that brings the goods itself (not billed
-- from an item receipt, which wrote them already) comes in, in the primary unit, into the bill's warehouse; its
-- move goes with the line (an edited bill's lines are replaced, a deleted bill's removed).
create or replace function Elmevex_PurchaseBill_Dtl_Stock() returns trigger language plpgsql as $$
begin
    if tg_op <> 'INSERT' then
        delete from ELMEVEX_Inventory where TransType = 11 and TransId = old.PurId and TransDetailId = old.PurDtlId;
    end if;
    if tg_op <> 'DELETE' and coalesce(new.PO_Receipt_Id, 0) = 0 then
        insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Inward, Rate)
        select 11, new.PurId, new.PurDtlId, H.PurDate, H.Company_Id, coalesce(H.Branch_Id, 0), coalesce(new.Warehouse_Id, H.Warehouse_Id, 0),
               new.Product_Details_Id, coalesce(nullif(new.Quantity, 0), new.Act_Qty, 0), coalesce(new.Purchase_Rate, new.Act_Rate, 0)
          from Elmevex_PurchaseBill_Hdr as H where H.PurId = new.PurId;
    end if;
    return null;
end $$;
create or replace trigger Elmevex_PurchaseBill_Dtl_Stock after insert or update or delete on Elmevex_PurchaseBill_Dtl
    for each row execute function Elmevex_PurchaseBill_Dtl_Stock();
-- What a bill line took of its PO line (purchase_bill_po_billed_qty, with ELMEVEX_PO_Detail's BilledQty and IRBilledQty above).
create or replace trigger purchase_bill_po_billed_qty after insert or delete on Elmevex_PurchaseBill_Dtl
    for each row execute function purchase_bill_po_billed_qty();

-- Item Receipt (FormPurchaseReceipt: POReceiptSave, ELMEVEX_POReceiptHelp, USP_PURCHASE_RECEIPT_RETRIVE_EDIT),
-- Item Transfer To Warehouse (FormMaterialTransfer: BranchTransferSave, ELMEVEX_BranchTransferHelp) and
-- Item Transfer Receipt (FormMaterialTransferReceipt: MaterialTransferReceiptSave, ELMEVEX_MaterialTransferHelp,
-- ELMEVEX_MatTransRecSearchHelp). Spelled as the client spells them.

-- Item receipt (goods received note): header read by the receipt helps (clsGblSearch 46-49) and the purchase bill.
create table if not exists ELMEVEX_PURCHASE_RECEIPT_HEADER (
    PO_Receipt_Id bigint primary key,
    PO_Receipt_No bigint,
    PO_Receipt_Date timestamp,
    DC_No citext,
    DC_Date timestamp,
    Supplier_Id bigint,
    GRNType citext,
    POType citext,
    Remarks citext,
    Total_Amount numeric(18,4) default 0,
    Discount_Amount numeric(18,4) default 0,
    ExciseAmt numeric(18,4) default 0,
    VAT_Amount numeric(18,4) default 0,
    SGSTAmt numeric(18,4) default 0,
    IGSTAmt numeric(18,4) default 0,
    CST_Amount numeric(18,4) default 0,
    LandingCost numeric(18,4) default 0,
    RoundOff citext,
    RoundOffAmt numeric(18,4) default 0,
    Round_off_status citext,
    Net_Amount numeric(18,4) default 0,
    CURRENCY_ID bigint,
    EXCHANGE_RATE numeric(18,4) default 1,
    Total_Amount_AED numeric(18,4) default 0,
    Discount_Amount_AED numeric(18,4) default 0,
    VAT_Amount_AED numeric(18,4) default 0,
    Net_Amount_AED numeric(18,4) default 0,
    StateId bigint,
    StateCode citext,
    Warehouse_Id bigint,
    Branch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    Update_Bill_Amount numeric(18,4) default 0,
    Update_Debit_Note_Amount numeric(18,4) default 0,
    PurBill_Raised citext default 'N',
    Created_By bigint,
    Created_On timestamp
);
create table if not exists ELMEVEX_PURCHASE_RECEIPT_DETAIL (
    PO_Receipt_Detail_Id bigint primary key,
    PO_Receipt_Id bigint,
    PO_Id bigint default 0,
    PO_Detail_Id bigint default 0,
    Category_Id bigint,
    Product_Details_Id bigint,
    OtherDesc citext,
    UOM_Id bigint,
    Snd_UomId bigint default 0,
    Act_UOM bigint,
    ConQty numeric(18,4) default 0,
    Order_Quantity numeric(18,4) default 0,
    Act_Qty numeric(18,4) default 0,
    Received_Quantity numeric(18,4) default 0,
    Snd_RQty numeric(18,4) default 0,
    Act_Rate numeric(18,4) default 0,
    Purchase_Rate numeric(18,4) default 0,
    Snd_Rate numeric(18,4) default 0,
    RateinAED numeric(18,4) default 0,
    Act_SalesRate numeric(18,4) default 0,
    PriSalesRate numeric(18,4) default 0,
    SecSalesRate numeric(18,4) default 0,
    Discount_Percentage numeric(18,4) default 0,
    DiscAmt numeric(18,4) default 0,
    CST_Percentage numeric(18,4) default 0,
    ExciseId bigint default 0,
    ExcisePer numeric(18,4) default 0,
    GSTPer numeric(18,4) default 0,
    TaxId bigint default 0,
    VAT_Percentage numeric(18,4) default 0,
    SGSTId bigint default 0,
    SGSTPer numeric(18,4) default 0,
    IGSTId bigint default 0,
    IGSTPer numeric(18,4) default 0,
    Amount numeric(18,4) default 0,
    Return_Qty numeric(18,4) default 0,
    SecReturn_Qty numeric(18,4) default 0,
    UpdateRetQty numeric(18,4) default 0,
    IRUpdatedQty numeric(18,4) default 0,
    Billed citext default 'N'
);

-- Item transfer to warehouse: WareHouse_Id is the warehouse the goods leave, ToBranch_Id the warehouse they go to
-- (the helps join both to ELMEVEX_COMPANY_WAREHOUSE); ReceiptQty counts what transfer receipts took in.
create table if not exists ELMEVEX_BrachReturn_Header (
    Return_Id bigint primary key,
    Mtr_No bigint,
    Mtr_Date timestamp,
    WareHouse_Id bigint,
    ToBranch_Id bigint,
    Remarks citext,
    Branch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    Created_By bigint,
    Created_On timestamp
);
create table if not exists ELMEVEX_BrachReturn_Detail (
    Return_Dtl_Id bigint primary key,
    Return_Id bigint,
    Category_Id bigint,
    Product_Id bigint,
    UOM_Id bigint,
    Act_UOM bigint,
    ConQty numeric(18,4) default 0,
    Act_StockQty numeric(18,4) default 0,
    ActTransQty numeric(18,4) default 0,
    Transfer_Qty numeric(18,4) default 0,
    ReceiptQty numeric(18,4) default 0,
    Remarks citext
);

-- Item transfer receipt: MTR_No is the Return_Id of the transfer received, FromBranch_Id the warehouse it left,
-- WareHouse_Id the warehouse that takes it in.
create table if not exists ELMEVEX_MaterialTransfer_Header (
    Mt_Return_Id bigint primary key,
    Tr_No bigint,
    Tr_Date timestamp,
    MTR_No bigint,
    FromBranch_Id bigint,
    WareHouse_Id bigint,
    Remarks citext,
    Branch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    Created_By bigint,
    Created_On timestamp
);
create table if not exists ELMEVEX_MaterialTransfer_Detail (
    Mt_Dtl_Id bigint primary key,
    Mt_Return_Id bigint,
    Return_Dtl_Id bigint,
    Category_Id bigint,
    Product_Id bigint,
    UOM_Id bigint,
    Act_UOM bigint,
    Transfer_Qty numeric(18,4) default 0,
    Receive_Qty numeric(18,4) default 0,
    Remarks citext
);

-- A new document (number 0) takes the next number of its company.
create or replace trigger goods_movement_no before insert on ELMEVEX_PURCHASE_RECEIPT_HEADER for each row execute function next_code('PO_Receipt_No', 'Company_Id');
create or replace trigger goods_movement_no before insert on ELMEVEX_BrachReturn_Header for each row execute function next_code('Mtr_No', 'Company_Id');
create or replace trigger goods_movement_no before insert on ELMEVEX_MaterialTransfer_Header for each row execute function next_code('Tr_No', 'Company_Id');

-- Stock moves (see Stock above): each stored line writes its move into ELMEVEX_Inventory in the product's
-- primary unit (1 item receipt: Inward into the receipt's warehouse, and a PO line's Update_Receipt_Quantity
-- (ELMEVEX_PO_Detail) grows by what was received against it; 8 transfer: Outward from the source warehouse;
-- 9 transfer receipt: Inward into the receiving warehouse, and the transfer line's ReceiptQty grows); a line removed
-- (an edited or deleted document, db/ops hooks) takes its move with it.
create or replace function goods_movement_stock() returns trigger language plpgsql as $$
begin
    if tg_op = 'DELETE' then
        if tg_table_name = 'elmevex_purchase_receipt_detail' then
            delete from ELMEVEX_Inventory where TransType = 1 and TransId = old.PO_Receipt_Id and TransDetailId = old.PO_Receipt_Detail_Id;
            update ELMEVEX_PO_Detail set Update_Receipt_Quantity = coalesce(Update_Receipt_Quantity, 0) - coalesce(old.Received_Quantity, 0) where PO_Detail_Id = old.PO_Detail_Id;
        elsif tg_table_name = 'elmevex_brachreturn_detail' then
            delete from ELMEVEX_Inventory where TransType = 8 and TransId = old.Return_Id and TransDetailId = old.Return_Dtl_Id;
        else
            delete from ELMEVEX_Inventory where TransType = 9 and TransId = old.Mt_Return_Id and TransDetailId = old.Mt_Dtl_Id;
            update ELMEVEX_BrachReturn_Detail set ReceiptQty = coalesce(ReceiptQty, 0) - coalesce(old.Receive_Qty, 0) where Return_Dtl_Id = old.Return_Dtl_Id;
        end if;
        return old;
    end if;
    if tg_table_name = 'elmevex_purchase_receipt_detail' then
        insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Inward, Rate)
        select 1, H.PO_Receipt_Id, new.PO_Receipt_Detail_Id, H.PO_Receipt_Date, H.Company_Id, H.Branch_Id, coalesce(H.Warehouse_Id, 0),
               new.Product_Details_Id, abs(coalesce(new.Received_Quantity, 0)), coalesce(new.Purchase_Rate, 0)
        from ELMEVEX_PURCHASE_RECEIPT_HEADER as H where H.PO_Receipt_Id = new.PO_Receipt_Id;
        update ELMEVEX_PO_Detail set Update_Receipt_Quantity = coalesce(Update_Receipt_Quantity, 0) + coalesce(new.Received_Quantity, 0) where PO_Detail_Id = new.PO_Detail_Id;
    elsif tg_table_name = 'elmevex_brachreturn_detail' then
        insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Outward)
        select 8, H.Return_Id, new.Return_Dtl_Id, H.Mtr_Date, H.Company_Id, H.Branch_Id, coalesce(H.WareHouse_Id, 0),
               new.Product_Id, abs(coalesce(new.Transfer_Qty, 0))
        from ELMEVEX_BrachReturn_Header as H where H.Return_Id = new.Return_Id;
    else
        insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Inward)
        select 9, H.Mt_Return_Id, new.Mt_Dtl_Id, H.Tr_Date, H.Company_Id, H.Branch_Id, coalesce(H.WareHouse_Id, 0),
               new.Product_Id, abs(coalesce(new.Receive_Qty, 0))
        from ELMEVEX_MaterialTransfer_Header as H where H.Mt_Return_Id = new.Mt_Return_Id;
        update ELMEVEX_BrachReturn_Detail set ReceiptQty = coalesce(ReceiptQty, 0) + coalesce(new.Receive_Qty, 0) where Return_Dtl_Id = new.Return_Dtl_Id;
    end if;
    return new;
end $$;
create or replace trigger goods_movement_stock after insert or delete on ELMEVEX_PURCHASE_RECEIPT_DETAIL for each row execute function goods_movement_stock();
create or replace trigger goods_movement_stock after insert or delete on ELMEVEX_BrachReturn_Detail for each row execute function goods_movement_stock();
create or replace trigger goods_movement_stock after insert or delete on ELMEVEX_MaterialTransfer_Detail for each row execute function goods_movement_stock();

-- Purchase invoice "Receipt Against PO" (FormPurchaseBillNew: the receipt help offers a receipt while one of
-- its lines has Act_Qty > BilledQty; USP_PURCHASE_RECEIPT_RETRIVE_EDIT_PB offers Act_Qty - IRUpdatedQty of a line). A
-- bill line taken from a receipt line (PO_Receipt_Detail_Id) raises what was billed of it, in the actual unit: BilledQty
-- and IRUpdatedQty (which the item receipt screen reads as "Purchase Bill Raised": no more edit or delete); a removed
-- bill line (an edited or deleted bill) takes it back. Its goods came with the receipt: no stock move (see
-- Elmevex_PurchaseBill_Dtl_Stock).
alter table ELMEVEX_PURCHASE_RECEIPT_DETAIL add column if not exists BilledQty numeric(18,4) default 0;
create or replace function purchase_bill_item_receipt_billed() returns trigger language plpgsql as $$
begin
    if tg_op <> 'INSERT' then
        update ELMEVEX_PURCHASE_RECEIPT_DETAIL set BilledQty = coalesce(BilledQty, 0) - coalesce(old.Act_Qty, 0),
               IRUpdatedQty = coalesce(IRUpdatedQty, 0) - coalesce(old.Act_Qty, 0)
         where PO_Receipt_Detail_Id = old.PO_Receipt_Detail_Id;
    end if;
    if tg_op <> 'DELETE' then
        update ELMEVEX_PURCHASE_RECEIPT_DETAIL set BilledQty = coalesce(BilledQty, 0) + coalesce(new.Act_Qty, 0),
               IRUpdatedQty = coalesce(IRUpdatedQty, 0) + coalesce(new.Act_Qty, 0)
         where PO_Receipt_Detail_Id = new.PO_Receipt_Detail_Id;
    end if;
    return null;
end $$;
create or replace trigger purchase_bill_item_receipt_billed after insert or update or delete on Elmevex_PurchaseBill_Dtl
    for each row execute function purchase_bill_item_receipt_billed();

-- Delivery Challan (FormDeliveryChellan: DeliveryChellanSave, DeliveryChellanDelete, ELMEVEX_DeliveryChellanHelp,
-- print USP_Delivery_Challan_Details_Report) and its cancel screen (FormDeliveryChellanCancellation:
-- DeliveryChellanCancellation). Also read by the sales bill's "invoice from DC" help
-- (ELMEVEX_SalesBillMultipleDeliveryChellanHelp: DeliveryType, Cancellation, Quantity > SaleQty, PF_Inv_Raised, RoundOff),
-- the DC return, dispatch and report helps. Spelled as the client spells them. No detail column may share its name with
-- an unaliased column of the tables those helps join (product view: Category_Id; customer: Type, IGSTApplicable).
create table if not exists ELMEVEX_Delivery_Chellan_Header (
    Delivery_Chellan_Id bigint primary key,
    Prefix citext,
    Delivery_Chellan_No bigint,
    Delivery_Chellan_Date timestamp,
    Type citext default 'R',
    Customer_Id bigint,
    Branch_Id bigint default 0,
    CBranch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    department citext default '',
    Consignee_Id bigint default 0,
    CURRENCY_ID bigint,
    EXCHANGE_RATE numeric(18,4) default 1,
    Warehouse_Id bigint default 0,
    DeliveryNote citext default 'General',
    DeliveryType citext default 'L',
    Order_Id bigint default 0,
    Order_Ref_Num citext default '',
    Order_Ref_date timestamp,
    Add1 citext default '',
    Add2 citext default '',
    DC_PO_NO citext default '',
    DC_PO_Date timestamp,
    Remarks citext default '',
    Total_Amount numeric(18,4) default 0,
    RoundOff citext default '+',
    RoundOffAmt numeric(18,4) default 0,
    Round_off_status citext default 'N',
    CPerson citext default '',
    CContactNo citext default '',
    OrderedBy citext default '',
    DispatchedBy citext default '',
    Get_Product_From_Pi citext default 'N',
    Get_Product_From_Quotation citext default 'N',
    Cancellation citext default 'N',
    Dispatch citext default 'N',
    E_WaybillStatus citext default 'N',
    EwayBillDate timestamp,
    EwayCancelStatus citext,
    Created_By bigint,
    Created_On timestamp
);
-- One row per line; Quantity is in the product's primary unit (the stock move), Act_Qty in the unit entered.
-- SaleQty / ReturnQty / Invoice_Raised / PF_Inv_Raised are raised by the sales bills, DC returns and proformas made from it.
create table if not exists ELMEVEX_Delivery_Chellan_Detail (
    Delivery_Chellan_Detail_Id bigint primary key,
    Delivery_Chellan_Id bigint,
    Order_Id bigint default 0,
    Order_Dtl_ID bigint default 0,
    Product_Details_Id bigint,
    OtherDesc citext default '',
    UOM_Id bigint,
    Act_UOM bigint,
    Sec_UOM bigint default 0,
    ConQty numeric(18,4) default 0,
    Quantity numeric(18,4) default 0,
    Act_Qty numeric(18,4) default 0,
    Sec_Qty numeric(18,4) default 0,
    Rate numeric(18,4) default 0,
    Act_Rate numeric(18,4) default 0,
    Sec_Rate numeric(18,4) default 0,
    MRP_Rate numeric(18,4) default 0,
    Discount numeric(18,4) default 0,
    Amount numeric(18,4) default 0,
    SaleQty numeric(18,4) default 0,
    ReturnQty numeric(18,4) default 0,
    Invoice_Raised citext default 'N',
    PF_Inv_Raised citext default 'N'
);
-- The consignee ("delivery to") the DC help joins; the delivery challan screens do not write it.
create table if not exists TblConsigneeMaster (
    Consignee_Id bigint primary key,
    Consignee_Code citext,
    Consignee_Name citext
);
-- The columns of a consignee that ELMEVEX_ConsigneeHelp lists (the sales invoice's delivery-to help: its customer's
-- consignees) and FormConsigneeMaster saves.
alter table TblConsigneeMaster add column if not exists Customer_Id bigint, add column if not exists Contact_Person citext,
    add column if not exists Address1 citext, add column if not exists Address2 citext, add column if not exists Area_Code citext,
    add column if not exists City citext, add column if not exists Zip_Code citext, add column if not exists State citext,
    add column if not exists Country citext, add column if not exists Phone citext, add column if not exists Fax citext,
    add column if not exists EmailId citext, add column if not exists TIN_No citext, add column if not exists Company_Id bigint,
    add column if not exists Active citext;

-- A new challan (number 0) takes the next number of its company and type; Prefix shows that number.
create or replace function delivery_challan_next_no() returns trigger language plpgsql as $$
begin
    if coalesce(new.Delivery_Chellan_No, 0) = 0 then
        new.Delivery_Chellan_No := (select coalesce(max(Delivery_Chellan_No), 0) + 1 from ELMEVEX_Delivery_Chellan_Header
                                     where Company_Id is not distinct from new.Company_Id and Type is not distinct from new.Type);
    end if;
    if coalesce(new.Prefix, '') = '' then new.Prefix := new.Delivery_Chellan_No::text; end if;
    return new;
end $$;
drop trigger if exists delivery_challan_no on ELMEVEX_Delivery_Chellan_Header;
create trigger delivery_challan_no before insert on ELMEVEX_Delivery_Chellan_Header for each row execute function delivery_challan_next_no();

-- Stock (see Stock above): each stored line takes its goods out of the challan's warehouse (code 2, Outward, in
-- the primary unit) and counts as delivered on its sales order line; a line removed (edit, delete) takes both back.
-- A cancelled challan's moves are removed by DeliveryChellanCancellation.
create or replace function delivery_challan_stock() returns trigger language plpgsql as $$
begin
    if tg_op = 'DELETE' then
        delete from ELMEVEX_Inventory where TransType = 2 and TransId = old.Delivery_Chellan_Id and TransDetailId = old.Delivery_Chellan_Detail_Id;
        update ELMEVEX_SalesOrder_Dtl set Update_DC_Qty = Update_DC_Qty - coalesce(old.Quantity, 0) where Order_Dtl_ID = old.Order_Dtl_ID;
        return old;
    end if;
    insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Outward, Rate)
    select 2, H.Delivery_Chellan_Id, new.Delivery_Chellan_Detail_Id, H.Delivery_Chellan_Date, H.Company_Id, H.CBranch_Id, coalesce(H.Warehouse_Id, 0),
           new.Product_Details_Id, abs(coalesce(new.Quantity, 0)), coalesce(new.Rate, 0)
    from ELMEVEX_Delivery_Chellan_Header as H where H.Delivery_Chellan_Id = new.Delivery_Chellan_Id and H.Cancellation = 'N';
    update ELMEVEX_SalesOrder_Dtl set Update_DC_Qty = Update_DC_Qty + coalesce(new.Quantity, 0) where Order_Dtl_ID = new.Order_Dtl_ID;
    return new;
end $$;
drop trigger if exists delivery_challan_stock on ELMEVEX_Delivery_Chellan_Detail;
create trigger delivery_challan_stock after insert or delete on ELMEVEX_Delivery_Chellan_Detail for each row execute function delivery_challan_stock();

-- The delivery challan's sales order help (ELMEVEX_DC_Order_NoHelp_Multi, FormDeliveryChellan.OrderNo_Help_Grid) filters
-- the orders by PH.Closed, PH.APPROVED, PriOrder_Quantity > Update_DC_Qty and update_sales_bill_qty = 0: the names it
-- reads for the sales order's closing flag, approval, the line's primary quantity and what sales bills took (kept by sales_bill_order_qty).
alter table ELMEVEX_SalesOrder_Hdr add column if not exists Closed citext generated always as (coalesce(SOCancellation, 'N')) stored;
alter table ELMEVEX_SalesOrder_Hdr add column if not exists APPROVED citext generated always as (coalesce(Approve, 'N')) stored;
alter table ELMEVEX_SalesOrder_Dtl add column if not exists PriOrder_Quantity numeric(18,4)
    generated always as (case when coalesce(Pri_Qty, 0) <> 0 then Pri_Qty else coalesce(Order_Qty, 0) end) stored;
alter table ELMEVEX_SalesOrder_Dtl add column if not exists update_sales_bill_qty numeric(18,4) generated always as (Update_Inv_Qty) stored;

-- What sales bills took of an order line (Update_Inv_Qty): each line of a bill that is not cancelled made from the order
-- line (FormSalesBill "From Sales Order" saves its id in Order_Dtl_ID and SO_Dtl_Id, as Usp_SOOrderStatusReport counts
-- them) adds its primary quantity; a deleted line (SalesBillDelete, an edit's old lines) takes it back, as
-- SalesBillCancellation does for a cancelled bill.
create or replace function sales_bill_order_qty() returns trigger language plpgsql as $$
begin
    if tg_op = 'DELETE' then
        update ELMEVEX_SalesOrder_Dtl set Update_Inv_Qty = Update_Inv_Qty - coalesce(old.Pri_Qty, 0)
        where Order_Dtl_ID in (old.Order_Dtl_ID, old.SO_Dtl_Id)
          and not exists (select 1 from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = old.Sales_Bill_Id and Cancellation = 'Y');
        return old;
    end if;
    update ELMEVEX_SalesOrder_Dtl set Update_Inv_Qty = Update_Inv_Qty + coalesce(new.Pri_Qty, 0)
    where Order_Dtl_ID in (new.Order_Dtl_ID, new.SO_Dtl_Id)
      and not exists (select 1 from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = new.Sales_Bill_Id and Cancellation = 'Y');
    return new;
end $$;
drop trigger if exists sales_bill_order_qty on ELMEVEX_Sales_Bill_Detail;
create trigger sales_bill_order_qty after insert or delete on ELMEVEX_Sales_Bill_Detail for each row execute function sales_bill_order_qty();

-- Bills and proformas made from delivery challans (invoice type "From Delivery Challan": the challan helps and
-- USP_MultipleDeliveryChellan_Retrive_DC). What sales bills took of a challan line (SaleQty, in the primary unit): each line
-- of a bill that is not cancelled made from it (its Delivery_Chellan_Detail_Id) adds its primary quantity, a deleted line
-- (SalesBillDelete, an edit's old lines) or a cancelled bill (SalesBillCancellation) takes it back; Invoice_Raised is 'Y'
-- while it is billed in full. The bill's help offers a line while Quantity > SaleQty; the proforma's reads SI_Raised (a sales
-- bill took of it). The goods moved with the challan: ELMEVEX_Sales_Bill_Detail_Stock moves none for such lines.
-- PF_Inv_Raised: a proforma line keeps the challan line (ProformaInvoiceSave; its edit and ProformaDelete drop lines).
alter table ELMEVEX_Delivery_Chellan_Detail add column if not exists SI_Raised citext
    generated always as ((case when coalesce(SaleQty, 0) > 0 then 'Y' else 'N' end)::citext) stored;
create or replace function sales_bill_challan_qty() returns trigger language plpgsql as $$
declare L record; Way integer := 1;
begin
    if tg_op = 'DELETE' then L := old; Way := -1; else L := new; end if;
    update ELMEVEX_Delivery_Chellan_Detail set SaleQty = coalesce(SaleQty, 0) + Way * coalesce(L.Pri_Qty, 0),
           Invoice_Raised = case when coalesce(SaleQty, 0) + Way * coalesce(L.Pri_Qty, 0) >= Quantity then 'Y' else 'N' end
    where Delivery_Chellan_Detail_Id = L.Delivery_Chellan_Detail_Id
      and not exists (select 1 from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id = L.Sales_Bill_Id and Cancellation = 'Y');
    return null;
end $$;
drop trigger if exists sales_bill_challan_qty on ELMEVEX_Sales_Bill_Detail;
create trigger sales_bill_challan_qty after insert or delete on ELMEVEX_Sales_Bill_Detail for each row execute function sales_bill_challan_qty();
create or replace function sales_bill_cancel_challan_qty() returns trigger language plpgsql as $$
declare Way integer := case when new.Cancellation = 'Y' then -1 else 1 end;
begin
    update ELMEVEX_Delivery_Chellan_Detail as DD set SaleQty = coalesce(DD.SaleQty, 0) + Way * B.Qty,
           Invoice_Raised = case when coalesce(DD.SaleQty, 0) + Way * B.Qty >= DD.Quantity then 'Y' else 'N' end
      from (select Delivery_Chellan_Detail_Id, sum(coalesce(Pri_Qty, 0)) as Qty from ELMEVEX_Sales_Bill_Detail
             where Sales_Bill_Id = new.Sales_Bill_Id group by Delivery_Chellan_Detail_Id) as B
     where DD.Delivery_Chellan_Detail_Id = B.Delivery_Chellan_Detail_Id;
    return new;
end $$;
drop trigger if exists sales_bill_cancel_challan_qty on ELMEVEX_Sales_Bill_Header;
create trigger sales_bill_cancel_challan_qty after update of Cancellation on ELMEVEX_Sales_Bill_Header for each row
    when ((coalesce(old.Cancellation, 'N') = 'Y') <> (coalesce(new.Cancellation, 'N') = 'Y')) execute function sales_bill_cancel_challan_qty();
create or replace function proforma_challan_raised() returns trigger language plpgsql as $$
declare Dtl bigint := case when tg_op = 'DELETE' then old.Delivery_Chellan_Detail_Id else new.Delivery_Chellan_Detail_Id end;
begin
    update ELMEVEX_Delivery_Chellan_Detail
       set PF_Inv_Raised = case when exists (select 1 from ELMEVEX_ProformaInvoice_Detail where Delivery_Chellan_Detail_Id = Dtl) then 'Y' else 'N' end
     where Delivery_Chellan_Detail_Id = Dtl;
    return null;
end $$;
drop trigger if exists proforma_challan_raised on ELMEVEX_ProformaInvoice_Detail;
create trigger proforma_challan_raised after insert or delete on ELMEVEX_ProformaInvoice_Detail for each row execute function proforma_challan_raised();

-- Delivery Note Return Receipt (FormDeliveryReturnReceipt: DCReturnSave, DCReturnDelete,
-- ELMEVEX_DCReturnDisplayHelp / ELMEVEX_DCReturnDisplaySearchHelp), Dispatch Advice (FormDispatchAdvice: DispatchSave,
-- ELMEVEX_DISPATCH_Help) and Delivery Notification (FormDeliveryNotification: Delivary_Notify_Save, ELMEVEX_Delivery_Help).
-- Delivery challan tables: see Delivery Challan above; stock rows follow Stock above.

-- Delivery note return: the header read by ELMEVEX_DCReturnDisplaySearchHelp, the lines taken back.
create table if not exists ELMEVEX_DCReturn_Header (
    DCReturn_Id bigint primary key,
    DRR_No bigint,
    DRR_Date timestamp,
    DC_ID bigint,
    Customer_Id bigint,
    WareHouse_Id bigint,
    Remarks citext,
    Branch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    Created_By bigint,
    Created_On timestamp
);
create table if not exists ELMEVEX_DCReturn_Detail (
    DCReturn_Dtl_Id bigint primary key,
    DCReturn_Id bigint,
    Delivery_Chellan_Detail_Id bigint,
    Category_Id bigint,
    Product_Details_Id bigint,
    UOM_Id bigint,
    DC_Qty numeric(18,4) default 0,
    Billed_Qty numeric(18,4) default 0,
    Receive_Qty numeric(18,4) default 0,
    Remarks citext
);

-- Dispatch advice: a driver's trip (header) taking delivery notes (lines; Type 'DC'). DC_NFY_ID is the delivery
-- notification that closed the line (0 = still on the way).
create table if not exists ELMEVEX_DISPATCH_ADC_HDR (
    Dispatch_Id bigint primary key,
    Dispatch_No bigint,
    Dis_Date timestamp,
    UserID bigint,
    Driver_Contact_No citext default '',
    Transport_Id bigint default 0,
    Total_Qty numeric(18,4) default 0,
    Remarks citext default '',
    DispathType citext default 'DC',
    Branch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    Created_By bigint,
    Created_On timestamp
);
create table if not exists ELMEVEX_DISPATCH_ADC_DTL (
    Dispatch_Dtl_Id bigint primary key,
    Dispatch_Id bigint,
    DC_Id bigint,
    Type citext default 'DC',
    DC_No bigint,
    Customer_ID bigint,
    Total_Qty numeric(18,4) default 0,
    DC_NFY_ID bigint not null default 0
);

-- Delivery notification: the dispatch lines reported delivered.
create table if not exists ELMEVEX_DELIVERY_NFY_HEADER (
    Dc_Nfy_Id bigint primary key,
    Dc_Nfy_No bigint,
    Dc_Nfy_Date timestamp,
    TOT_QTY numeric(18,4) default 0,
    Remarks citext default '',
    Branch_Id bigint,
    Company_Id bigint,
    Fiscal_Year citext,
    Created_By bigint,
    Created_On timestamp
);
create table if not exists ELMEVEX_DELIVERY_NFY_DETAIL (
    Dc_Nfy_Dtl_Id bigint primary key,
    Dc_Nfy_Id bigint,
    Dispatch_Dtl_Id bigint,
    Dispatch_Id bigint,
    DC_Id bigint,
    Customer_Id bigint,
    Qty numeric(18,4) default 0
);

-- A new document (number 0) takes the next number of its company.
create or replace trigger dispatch_document_no before insert on ELMEVEX_DCReturn_Header for each row execute function next_code('DRR_No', 'Company_Id');
create or replace trigger dispatch_document_no before insert on ELMEVEX_DISPATCH_ADC_HDR for each row execute function next_code('Dispatch_No', 'Company_Id');
create or replace trigger dispatch_document_no before insert on ELMEVEX_DELIVERY_NFY_HEADER for each row execute function next_code('Dc_Nfy_No', 'Company_Id');

-- A stored return line brings its goods back (7 DC return: Inward into the note's warehouse; the note's quantities,
-- and so the return's, are in the product's primary unit) and counts as returned on the note's line (ReturnQty); a removed line takes both back.
create or replace function delivery_challan_return_stock() returns trigger language plpgsql as $$
begin
    if tg_op = 'DELETE' then
        delete from ELMEVEX_Inventory where TransType = 7 and TransId = old.DCReturn_Id and TransDetailId = old.DCReturn_Dtl_Id;
        update ELMEVEX_Delivery_Chellan_Detail set ReturnQty = coalesce(ReturnQty, 0) - coalesce(old.Receive_Qty, 0)
         where Delivery_Chellan_Detail_Id = old.Delivery_Chellan_Detail_Id;
        return old;
    end if;
    insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Inward)
    select 7, H.DCReturn_Id, new.DCReturn_Dtl_Id, H.DRR_Date, H.Company_Id, H.Branch_Id, coalesce(H.WareHouse_Id, 0), new.Product_Details_Id,
           abs(coalesce(new.Receive_Qty, 0))
    from ELMEVEX_DCReturn_Header as H where H.DCReturn_Id = new.DCReturn_Id;
    update ELMEVEX_Delivery_Chellan_Detail set ReturnQty = coalesce(ReturnQty, 0) + coalesce(new.Receive_Qty, 0)
     where Delivery_Chellan_Detail_Id = new.Delivery_Chellan_Detail_Id;
    return new;
end $$;
create or replace trigger delivery_challan_return_stock after insert or delete on ELMEVEX_DCReturn_Detail for each row execute function delivery_challan_return_stock();

-- A dispatched note is no longer offered for dispatch (Dispatch 'Y'); a notified dispatch line carries its
-- notification's id (DC_NFY_ID), so the dispatch helps leave it out.
create or replace function dispatch_notify_mark() returns trigger language plpgsql as $$
begin
    if tg_table_name = 'elmevex_dispatch_adc_dtl' then
        update ELMEVEX_Delivery_Chellan_Header set Dispatch = case when tg_op = 'DELETE' then 'N' else 'Y' end
         where Delivery_Chellan_Id = case when tg_op = 'DELETE' then old.DC_Id else new.DC_Id end;
    else
        update ELMEVEX_DISPATCH_ADC_DTL set DC_NFY_ID = case when tg_op = 'DELETE' then 0 else new.Dc_Nfy_Id end
         where Dispatch_Dtl_Id = case when tg_op = 'DELETE' then old.Dispatch_Dtl_Id else new.Dispatch_Dtl_Id end;
    end if;
    return null;
end $$;
create or replace trigger dispatch_notify_mark after insert or delete on ELMEVEX_DISPATCH_ADC_DTL for each row execute function dispatch_notify_mark();
create or replace trigger dispatch_notify_mark after insert or delete on ELMEVEX_DELIVERY_NFY_DETAIL for each row execute function dispatch_notify_mark();

-- Accounts postings (the view reads the sales bill and purchase bill tables above).
-- Journal voucher (FormJournal: JournalSave stores tbl_Journal_Hdr + tbl_Journal_Dtl; clsGblSearch.JournalHelp,
-- Acc_JournalHelp (receipts/payments against a JV line) and USP_JV_Register read them).
create table if not exists tbl_Journal_Hdr (
    JournalId bigint primary key, JournalNo citext, JournalDate timestamp, PostingDate timestamp, Fiscal_year citext,
    CompanyId bigint, BranchId bigint, TotalDebit numeric(18,4) default 0, TotalCredit numeric(18,4) default 0,
    Narration citext, Updated_In_Tally citext default 'N', Created_By bigint, Created_Date timestamp default now());
create table if not exists tbl_Journal_Dtl (
    JvDtlId bigint primary key, JournalId bigint, Sl_No integer, RefType citext, LedgerId bigint, AmtType citext,
    Particulars citext, DebitAmount numeric(18,4) default 0, CreditAmount numeric(18,4) default 0,
    PaidDebitAmt numeric(18,4) default 0, PaidCreditAmt numeric(18,4) default 0);
create index if not exists tbl_Journal_Dtl_JournalId on tbl_Journal_Dtl (JournalId);

-- Contra (FormContra: ContraSave stores tbl_Contra_Hdr + tbl_Contra_Dtl; clsGblSearch.ContraHelp reads the header).
-- The header's Cash/Bank (BankId) is credited with TotalAmount; each line's ledger is debited with its Amount.
create table if not exists tbl_Contra_Hdr (
    ContraId bigint primary key, ContraNo citext, ContraDate timestamp, PostingDate timestamp, BankId bigint,
    CompanyId bigint, Fiscal_year citext, PayMode citext, ChequeNo citext, ChequeDate timestamp,
    TotalAmount numeric(18,4) default 0, Narration citext, Created_By bigint, Created_Date timestamp default now());
create table if not exists tbl_Contra_Dtl (
    ContraDtlId bigint primary key, ContraId bigint, LedgerId bigint, Particulars citext, Amount numeric(18,4) default 0);
create index if not exists tbl_Contra_Dtl_ContraId on tbl_Contra_Dtl (ContraId);

-- A voucher saved without a number gets the next one of its company.
create or replace function tbl_Journal_Hdr_No() returns trigger language plpgsql as $$
begin
    if coalesce(trim(new.JournalNo), '') = '' then
        new.JournalNo := (select coalesce(max(JournalNo::text::bigint), 0) + 1 from tbl_Journal_Hdr
                          where CompanyId is not distinct from new.CompanyId and JournalNo ~ '^[0-9]{1,18}$')::text;
    end if;
    return new;
end $$;
create or replace trigger tbl_Journal_Hdr_No before insert or update on tbl_Journal_Hdr
    for each row execute function tbl_Journal_Hdr_No();
create or replace function tbl_Contra_Hdr_No() returns trigger language plpgsql as $$
begin
    if coalesce(trim(new.ContraNo), '') = '' then
        new.ContraNo := (select coalesce(max(ContraNo::text::bigint), 0) + 1 from tbl_Contra_Hdr
                         where CompanyId is not distinct from new.CompanyId and ContraNo ~ '^[0-9]{1,18}$')::text;
    end if;
    return new;
end $$;
create or replace trigger tbl_Contra_Hdr_No before insert or update on tbl_Contra_Hdr
    for each row execute function tbl_Contra_Hdr_No();

-- Postings of voucher kinds not read by View_Acc_Ledger below (receipts, payments, notes ...): one row per
-- ledger side, written by that voucher's own save (trigger or db/ops hook): delete its rows by
-- (VoucherType, VoucherId), then insert them again. Debit/Credit are >= 0; a voucher's rows must balance.
create table if not exists ELMEVEX_Acc_Posting (
    Posting_Id bigserial primary key, VoucherType citext, VoucherId bigint, VoucherNo citext, VoucherDate timestamp,
    LedgerId bigint, Debit numeric(18,4) default 0, Credit numeric(18,4) default 0, Particulars citext,
    Company_Id bigint, Branch_Id bigint);
create index if not exists ELMEVEX_Acc_Posting_V on ELMEVEX_Acc_Posting (VoucherType, VoucherId);

-- Every posting, computed from the saved documents: the books (day book, ledger, trial balance, balance sheet ...)
-- read this. VoucherType: OPN opening balance, JV journal, CON contra, SB sales bill, PB purchase bill, + the table.
-- Type/Amount: 'Dr'/'Cr' and the amount of that side (the trial balance's typed DataSet reads LedgerId, Type, Amount).
-- Branch_Id: the company branch the document belongs to (a sales bill's CBranch_Id).
create or replace view View_Acc_Ledger as
with sb as (
    select H.*, coalesce(H.Net_Amount, 0) as Net,
           (select sum(coalesce(O.Amount, 0)) from ELMEVEX_Sales_Bill_OtherCharges O where O.Sales_Bill_Id = H.Sales_Bill_Id) as OC,
           (select T.LedgerId from ELMEVEX_Sales_Bill_Detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.TaxId
             where D.Sales_Bill_Id = H.Sales_Bill_Id and coalesce(T.LedgerId, 0) <> 0 order by D.Sales_Bill_Detail_Id limit 1) as L1,
           (select T.LedgerId from ELMEVEX_Sales_Bill_Detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.SGSTId
             where D.Sales_Bill_Id = H.Sales_Bill_Id and coalesce(T.LedgerId, 0) <> 0 order by D.Sales_Bill_Detail_Id limit 1) as L2,
           (select T.LedgerId from ELMEVEX_Sales_Bill_Detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.IGSTId
             where D.Sales_Bill_Id = H.Sales_Bill_Id and coalesce(T.LedgerId, 0) <> 0 order by D.Sales_Bill_Detail_Id limit 1) as L3
    from ELMEVEX_Sales_Bill_Header H where coalesce(H.Cancellation, 'N') <> 'Y'),
sbt as (select sb.*, case when L1 is null then 0 else coalesce(VAT_Amount, 0) end as T1,
               case when L2 is null then 0 else coalesce(SGSTAmt, 0) end as T2,
               case when L3 is null then 0 else coalesce(IGSTAmt, 0) end as T3 from sb),
pb as (
    select H.*, coalesce(nullif(H.Net_Amount, 0), H.NetAmt, 0) as Net,
           coalesce(nullif(H.VAT_Amount, 0), H.VatAmt, 0) as Vat,
           (select sum(coalesce(O.Amount, 0)) from Elmevex_PurchaseBill_OtherCharges O where O.PurId = H.PurId) as OC,
           (select T.LedgerId from Elmevex_PurchaseBill_Dtl D join ELMEVEX_TAX_MST T on T.Tax_Id = D.TaxId
             where D.PurId = H.PurId and coalesce(T.LedgerId, 0) <> 0 order by D.PurDtlId limit 1) as L1,
           (select T.LedgerId from Elmevex_PurchaseBill_Dtl D join ELMEVEX_TAX_MST T on T.Tax_Id = D.SGSTId
             where D.PurId = H.PurId and coalesce(T.LedgerId, 0) <> 0 order by D.PurDtlId limit 1) as L2,
           (select T.LedgerId from Elmevex_PurchaseBill_Dtl D join ELMEVEX_TAX_MST T on T.Tax_Id = D.IGSTId
             where D.PurId = H.PurId and coalesce(T.LedgerId, 0) <> 0 order by D.PurDtlId limit 1) as L3,
           (select C.Customer_Id from ELMEVEX_CUSTOMER_MST C join ELMEVEX_ACCGROUP_MST G on G.Group_Id = C.Group_Id
             where G.GroupName = 'Purchase Accounts' and (C.Company_Id = H.Company_Id or C.Common = 1)
             order by C.Customer_Id limit 1) as PurLedger
    from Elmevex_PurchaseBill_Hdr H),
pbt as (select pb.*, case when L1 is null then 0 else Vat end as T1,
               case when L2 is null then 0 else coalesce(SGSTAmt, 0) end as T2,
               case when L3 is null then 0 else coalesce(IGSTAmt, 0) end as T3 from pb),
p (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id) as (
    select 'OPN'::citext, C.Customer_Id, ''::citext, coalesce(C.OpeningDate, '1900-01-01'), C.Customer_Id,
           case when C.OpenBalType = 'Cr' then 0 else C.OpeningBal end, case when C.OpenBalType = 'Cr' then C.OpeningBal else 0 end,
           'Opening Balance'::citext, C.Company_Id, null::bigint
      from ELMEVEX_CUSTOMER_MST C where coalesce(C.OpeningBal, 0) <> 0
    union all
    select 'JV', H.JournalId, H.JournalNo, H.JournalDate, D.LedgerId, coalesce(D.DebitAmount, 0), coalesce(D.CreditAmount, 0),
           coalesce(nullif(D.Particulars, ''), H.Narration), H.CompanyId, H.BranchId
      from tbl_Journal_Hdr H join tbl_Journal_Dtl D on D.JournalId = H.JournalId
    union all
    select 'CON', H.ContraId, H.ContraNo, H.ContraDate, H.BankId, 0, coalesce(H.TotalAmount, 0), H.Narration, H.CompanyId, null
      from tbl_Contra_Hdr H
    union all
    select 'CON', H.ContraId, H.ContraNo, H.ContraDate, D.LedgerId, coalesce(D.Amount, 0), 0,
           coalesce(nullif(D.Particulars, ''), H.Narration), H.CompanyId, null
      from tbl_Contra_Hdr H join tbl_Contra_Dtl D on D.ContraId = H.ContraId
    union all
    select 'SB', Sales_Bill_Id, coalesce(Prefix, '') || Sales_Bill_No::text, Sales_Bill_Date, Customer_Id, Net, 0, Remarks, Company_Id, CBranch_Id from sbt
    union all
    select 'SB', S.Sales_Bill_Id, coalesce(S.Prefix, '') || S.Sales_Bill_No::text, S.Sales_Bill_Date, O.LedgerId, 0, coalesce(O.Amount, 0),
           S.Remarks, S.Company_Id, S.CBranch_Id
      from sbt S join ELMEVEX_Sales_Bill_OtherCharges O on O.Sales_Bill_Id = S.Sales_Bill_Id
    union all
    select 'SB', Sales_Bill_Id, coalesce(Prefix, '') || Sales_Bill_No::text, Sales_Bill_Date, X.L, 0, X.A, Remarks, Company_Id, CBranch_Id
      from sbt, lateral (values (L1, T1), (L2, T2), (L3, T3)) X(L, A) where X.L is not null and X.A <> 0
    union all
    select 'SB', Sales_Bill_Id, coalesce(Prefix, '') || Sales_Bill_No::text, Sales_Bill_Date, coalesce(AccLedgerId, 0), 0,
           Net - coalesce(OC, 0) - T1 - T2 - T3, Remarks, Company_Id, CBranch_Id from sbt
    union all
    select 'PB', PurId, PurNo, PurDate, Supplier_Id, 0, Net, Remarks, Company_Id, Branch_Id from pbt
    union all
    select 'PB', B.PurId, B.PurNo, B.PurDate, O.LedgerId, coalesce(O.Amount, 0), 0, B.Remarks, B.Company_Id, B.Branch_Id
      from pbt B join Elmevex_PurchaseBill_OtherCharges O on O.PurId = B.PurId
    union all
    select 'PB', PurId, PurNo, PurDate, X.L, X.A, 0, Remarks, Company_Id, Branch_Id
      from pbt, lateral (values (L1, T1), (L2, T2), (L3, T3)) X(L, A) where X.L is not null and X.A <> 0
    union all
    select 'PB', PurId, PurNo, PurDate, coalesce(PurLedger, 0), Net - coalesce(OC, 0) - T1 - T2 - T3, 0, Remarks, Company_Id, Branch_Id from pbt
    union all
    select VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, coalesce(Debit, 0), coalesce(Credit, 0), Particulars, Company_Id, Branch_Id
      from ELMEVEX_Acc_Posting)
select p.*, (case when Debit >= Credit then 'Dr' else 'Cr' end)::citext as Type, abs(Debit - Credit) as Amount from p
 where Debit <> 0 or Credit <> 0;

-- Current balance of each ledger (clsGblSearch.LedgerHelp: VB.CustomerId, VB.Balance as '1234.00 Dr').
create or replace view View_Balance as
select LedgerId as CustomerId, sum(Debit) as Debit, sum(Credit) as Credit, sum(Debit) - sum(Credit) as BalanceAmt,
       (to_char(abs(sum(Debit) - sum(Credit)), 'FM9999999999990.00') || case when sum(Debit) >= sum(Credit) then ' Dr' else ' Cr' end)::citext as Balance
from View_Acc_Ledger group by LedgerId;

-- Receipts and payments: FormPaymentReceipt_Acc (PaymentReceiptSave/Delete) and FormPayment_Acc
-- (BillPaymentSave/Delete) store these; clsGblSearch.ELMEVEX_PaymentReceiptHelp / ELMEVEX_BillPaymentHelp find them again;
-- FormPaymentReport (USP_ReceiptRegister_Report / USP_PaymentRegister_Report), the dashboard and the bill helps read them.
create table if not exists ELMEVEX_PAYMENT_RECEIPT_HEADER (
    Payment_Receipt_Id bigint primary key, Payment_Receipt_No bigint, Prefix citext default '', Payment_Receipt_Date timestamp,
    Company_Id bigint, Branch_Id bigint, Fiscal_Year citext, Mode_Of_Payment citext, Payment_Receipt_Amount numeric(18,4),
    Mode_Of_Payment_No citext, Mode_Of_Payment_Date timestamp, Bank_Name citext, Deposit_Bank_Id bigint, Remarks citext,
    Type citext, AgainstBill citext, Pdc citext default 'N', PdcDate timestamp, Paymode citext,
    Updated_In_Tally citext default 'N', Created_By bigint, Created_On timestamp default now());
create or replace trigger ELMEVEX_PAYMENT_RECEIPT_HEADER_No before insert on ELMEVEX_PAYMENT_RECEIPT_HEADER
    for each row execute function next_code('Payment_Receipt_No');

-- One row per bill set against (the sales bill's Update_Received_Amount carries the sum of Bill_Amount_Paid).
create table if not exists ELMEVEX_Payment_Receipt_Detail (
    Payment_Receipt_Detail_Id bigint generated by default as identity, Payment_Receipt_Id bigint, LedgerId bigint,
    BillType citext, Bill_Amount_Paid numeric(18,4));
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Payment_Receipt_Detail_Id bigint generated by default as identity;
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Payment_Receipt_Id bigint;
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Sales_Bill_Id bigint;
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Sales_Bill_No citext;
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Sales_Bill_Date citext;
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Bill_Amount numeric(18,4);
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Already_Paid_Amount numeric(18,4);
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Pay_Now numeric(18,4);
alter table ELMEVEX_Payment_Receipt_Detail add column if not exists Balance_Amount numeric(18,4);

create table if not exists ELMEVEX_Bill_Payment_Header (
    Bill_Payment_Id bigint primary key, Bill_Payment_No bigint, Bill_Payment_Date timestamp, Supplier_Id bigint,
    Company_Id bigint, Branch_Id bigint, Fiscal_Year citext, Mode_Of_Payment citext, Bill_Payment_Amount numeric(18,4),
    Mode_Of_Payment_No citext, Mode_Of_Payment_Date timestamp, Bank_Name citext, BankId bigint, Remarks citext,
    AgainstBill citext, PaymentReq_Id bigint default 0, PDC citext default 'N', PdcDate timestamp, Paymode citext,
    Updated_In_Tally citext default 'N', Created_By bigint, Created_On timestamp default now());
create or replace trigger ELMEVEX_Bill_Payment_Header_No before insert on ELMEVEX_Bill_Payment_Header
    for each row execute function next_code('Bill_Payment_No');

-- One row per purchase bill paid (PO_Receipt_Id = Elmevex_PurchaseBill_Hdr.PurId, whose Update_Paid_Amt carries the sum of Pay_Now).
create table if not exists ELMEVEX_Bill_Payment_Detail (
    Bill_Payment_Detail_Id bigint primary key, Bill_Payment_Id bigint, PO_Receipt_Id bigint, PO_Receipt_No citext,
    PO_Rept_No citext, BillType citext, PO_Receipt_Date citext, Amount numeric(18,4), Already_Paid_Amount numeric(18,4),
    Pay_Now numeric(18,4), Balance_Amount numeric(18,4));

-- The payment help joins the payment request (left join): only the columns it reads.
create table if not exists Elmevex_PaymentReq_Header (PaymentReq_Id bigint primary key, PaymentReq_NO bigint, PaymentReq_Date timestamp);

-- Postings (ELMEVEX_Acc_Posting): a receipt debits its cash/bank ledger and credits each
-- customer ledger with what it set against; a payment debits the supplier and credits its cash/bank ledger. Rewritten
-- whenever a voucher's rows change, dropped with the voucher.
create or replace function receipt_payment_post(Kind text, Id bigint) returns void language plpgsql as $$
begin
    delete from ELMEVEX_Acc_Posting where VoucherType = Kind and VoucherId = Id;
    if Kind = 'RCT' then
        insert into ELMEVEX_Acc_Posting (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id)
        select Kind, H.Payment_Receipt_Id, H.Payment_Receipt_No::text, H.Payment_Receipt_Date, X.L, X.Dr, X.Cr, H.Remarks, H.Company_Id, H.Branch_Id
          from ELMEVEX_PAYMENT_RECEIPT_HEADER H,
               lateral (select H.Deposit_Bank_Id as L, sum(D.Bill_Amount_Paid) as Dr, 0 as Cr from ELMEVEX_Payment_Receipt_Detail D where D.Payment_Receipt_Id = H.Payment_Receipt_Id
                        union all
                        select D.LedgerId, 0, sum(D.Bill_Amount_Paid) from ELMEVEX_Payment_Receipt_Detail D where D.Payment_Receipt_Id = H.Payment_Receipt_Id group by D.LedgerId) X
         where H.Payment_Receipt_Id = Id and coalesce(X.Dr, 0) + coalesce(X.Cr, 0) <> 0;
    else
        insert into ELMEVEX_Acc_Posting (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id)
        select Kind, H.Bill_Payment_Id, H.Bill_Payment_No::text, H.Bill_Payment_Date, X.L, X.Dr, X.Cr, H.Remarks, H.Company_Id, H.Branch_Id
          from ELMEVEX_Bill_Payment_Header H,
               lateral (select H.Supplier_Id as L, sum(D.Pay_Now) as Dr, 0 as Cr from ELMEVEX_Bill_Payment_Detail D where D.Bill_Payment_Id = H.Bill_Payment_Id
                        union all
                        select H.BankId, 0, sum(D.Pay_Now) from ELMEVEX_Bill_Payment_Detail D where D.Bill_Payment_Id = H.Bill_Payment_Id) X
         where H.Bill_Payment_Id = Id and coalesce(X.Dr, 0) + coalesce(X.Cr, 0) <> 0;
    end if;
end $$;
create or replace function receipt_payment_post_row() returns trigger language plpgsql as $$
declare R record := coalesce(new, old); Id bigint;
begin
    Id := case when TG_ARGV[0] = 'RCT' then (to_jsonb(R) ->> 'payment_receipt_id')::bigint else (to_jsonb(R) ->> 'bill_payment_id')::bigint end;
    perform receipt_payment_post(TG_ARGV[0], Id);
    return null;
end $$;
create or replace trigger ELMEVEX_PAYMENT_RECEIPT_HEADER_Post after insert or update or delete on ELMEVEX_PAYMENT_RECEIPT_HEADER
    for each row execute function receipt_payment_post_row('RCT');
create or replace trigger ELMEVEX_Payment_Receipt_Detail_Post after insert or update or delete on ELMEVEX_Payment_Receipt_Detail
    for each row execute function receipt_payment_post_row('RCT');
create or replace trigger ELMEVEX_Bill_Payment_Header_Post after insert or update or delete on ELMEVEX_Bill_Payment_Header
    for each row execute function receipt_payment_post_row('PAY');
create or replace trigger ELMEVEX_Bill_Payment_Detail_Post after insert or update or delete on ELMEVEX_Bill_Payment_Detail
    for each row execute function receipt_payment_post_row('PAY');

-- Credit Note (FormMaterialReturnfromcustomer: ItemReturnFromCust, clsGblSearch.ItemReturnCustomer),
-- Debit Note (FormMaterialReturn: SuppilerReturnSave / SuppilerReturnDelete, clsGblSearch.MartialRetSearchHead) and
-- their register (FormPurSalesRtnReport). Spelled as the client spells them. The bills: the sales and purchase bill tables above.

-- Credit note: goods a customer returns against a sales bill (Sales_id; OSalesBillNo for a new reference).
create table if not exists tbl_Item_return_customer_header (
    Return_id bigint primary key, Return_no bigint, Return_date timestamp, CNType citext, Sales_id bigint default 0,
    OSalesBillNo bigint, company_id bigint, Branch_id bigint, Customer_id bigint, Warehouse_id bigint, CurrencyId bigint,
    EXCHANGE_RATE numeric(18,6) default 1, Total_Amount numeric(18,4) default 0, Discount_Amount numeric(18,4) default 0,
    DutyAmt numeric(18,4) default 0, VAT_Amount numeric(18,4) default 0, SGSTAmt numeric(18,4) default 0,
    IGSTAmt numeric(18,4) default 0, OtherCharges numeric(18,4) default 0, Net_Amount numeric(18,4) default 0,
    Remarks citext, StateCode citext, IGSTApplicable citext, RoundOff citext, RoundOffAmt numeric(18,4) default 0,
    RoundOffId bigint default 0, Round_off_status citext, Return_DiscAmt numeric(18,4) default 0, Return_Discid bigint default 0,
    CN_Einvoice_Staus citext default 'N', Updated_In_Tally citext default 'N', Cancellation citext default 'N',
    Fiscal_Year citext, Created_By bigint, Created_On timestamp default now());
create table if not exists tbl_Item_return_customer_detail (
    Return_Dtl_Id bigint primary key, Return_id bigint, Sales_Bill_Detail_Id bigint default 0, Category_Id bigint,
    Product_Details_Id bigint, OtherDesc citext, Act_UOM bigint, UOM_Id bigint, ConQty numeric(18,4) default 0,
    Sold_Qty numeric(18,4) default 0, Return_Qty numeric(18,4) default 0, Rate numeric(18,4) default 0,
    Discount_Percentage numeric(18,4) default 0, DiscAmt numeric(18,4) default 0, GSTPer numeric(18,4) default 0,
    TaxId bigint default 0, CGSTPer numeric(18,4) default 0, SGSTId bigint default 0, SGSTPer numeric(18,4) default 0,
    IGSTId bigint default 0, IGSTPer numeric(18,4) default 0, Amount numeric(18,4) default 0);
create index if not exists tbl_Item_return_customer_detail_Return_id on tbl_Item_return_customer_detail (Return_id);

-- Debit note: goods returned to a supplier against a purchase bill (PurId; OPurNo for a new reference). IGST
-- applicability and the register type are the supplier's (the search reads them from ELMEVEX_Customer_MST).
create table if not exists ELMEVEX_MaterialReturn_Header (
    Return_Id bigint primary key, Mr_No bigint, Mr_Date timestamp, DNType citext, PurId bigint default 0, OPurNo citext,
    Supp_Id bigint, Company_Id bigint, Branch_Id bigint, WareHouse_Id bigint, CurrencyId bigint,
    EXCHANGE_RATE numeric(18,6) default 1, Total_Amount numeric(18,4) default 0, Discount_Amount numeric(18,4) default 0,
    ExciseAmt numeric(18,4) default 0, VAT_Amount numeric(18,4) default 0, SGSTAmt numeric(18,4) default 0,
    IGSTAmt numeric(18,4) default 0, Net_Amount numeric(18,4) default 0, Remarks citext, PBType citext, StateCode citext,
    RoundOff citext, RoundOffAmt numeric(18,4) default 0, RoundOffId bigint default 0,
    Round_off_status citext, MaterialReturn_DiscAmt numeric(18,4) default 0, MaterialReturn_Discid bigint default 0,
    Updated_In_Tally citext default 'N', Fiscal_Year citext, Created_By bigint, Created_On timestamp default now());
create table if not exists ELMEVEX_MaterialReturn_Detail (
    Return_Dtl_Id bigint primary key, Return_Id bigint, PurDtlId bigint default 0, Category_Id bigint,
    Product_Details_Id bigint, Act_UOM bigint, UOM_Id bigint, ConQty numeric(18,4) default 0,
    Pur_Qty numeric(18,4) default 0, Return_Qty numeric(18,4) default 0, Rate numeric(18,4) default 0,
    Discount_Percentage numeric(18,4) default 0, DiscAmt numeric(18,4) default 0, GSTPer numeric(18,4) default 0,
    TaxId bigint default 0, CGSTPer numeric(18,4) default 0, SGSTId bigint default 0, SGSTPer numeric(18,4) default 0,
    IGSTId bigint default 0, IGSTPer numeric(18,4) default 0, Amount numeric(18,4) default 0);
create index if not exists ELMEVEX_MaterialReturn_Detail_Return_Id on ELMEVEX_MaterialReturn_Detail (Return_Id);
-- What has gone back to the supplier from each purchase bill line (a line can't return more than it brought).
alter table Elmevex_PurchaseBill_Dtl add column if not exists ReturnQty numeric(18,4) default 0;

-- Numbers: 0 from the form -> next of the company.
create or replace trigger return_note_no before insert on tbl_Item_return_customer_header for each row execute function next_code('Return_no', 'company_id');
create or replace trigger return_note_no before insert on ELMEVEX_MaterialReturn_Header for each row execute function next_code('Mr_No', 'Company_Id');

-- The bill's party is credited / debited by the note: the sales bill's Update_Credit_Note_Amount and the purchase bill's
-- Update_Debit_Note_Amount (what the receipts, payments, outstanding and the credit check read) follow the note's net amount.
create or replace function return_note_bill() returns trigger language plpgsql as $$
begin
    if tg_table_name = 'tbl_item_return_customer_header' then
        if tg_op <> 'INSERT' then
            update ELMEVEX_Sales_Bill_Header set Update_Credit_Note_Amount = Update_Credit_Note_Amount - coalesce(old.Net_Amount, 0) where Sales_Bill_Id = old.Sales_id;
        end if;
        if tg_op <> 'DELETE' then
            update ELMEVEX_Sales_Bill_Header set Update_Credit_Note_Amount = Update_Credit_Note_Amount + coalesce(new.Net_Amount, 0) where Sales_Bill_Id = new.Sales_id;
        end if;
    else
        if tg_op <> 'INSERT' then
            update Elmevex_PurchaseBill_Hdr set Update_Debit_Note_Amount = coalesce(Update_Debit_Note_Amount, 0) - coalesce(old.Net_Amount, 0) where PurId = old.PurId;
        end if;
        if tg_op <> 'DELETE' then
            update Elmevex_PurchaseBill_Hdr set Update_Debit_Note_Amount = coalesce(Update_Debit_Note_Amount, 0) + coalesce(new.Net_Amount, 0) where PurId = new.PurId;
        end if;
    end if;
    return null;
end $$;
create or replace trigger return_note_bill after insert or update or delete on tbl_Item_return_customer_header for each row execute function return_note_bill();
create or replace trigger return_note_bill after insert or update or delete on ELMEVEX_MaterialReturn_Header for each row execute function return_note_bill();

-- Stock (see Stock above): a credit note line brings its goods back in (10, Inward), a debit note line sends them
-- out (6, Outward), in the primary unit, in the note's warehouse; the bill line counts what came back
-- (Sales_Bill_Detail.Sec_SoldQty, PurchaseBill_Dtl.ReturnQty). A removed line takes its move with it.
create or replace function return_note_stock() returns trigger language plpgsql as $$
begin
    if tg_table_name = 'tbl_item_return_customer_detail' then
        if tg_op = 'DELETE' then
            delete from ELMEVEX_Inventory where TransType = 10 and TransId = old.Return_id and TransDetailId = old.Return_Dtl_Id;
            update ELMEVEX_Sales_Bill_Detail set Sec_SoldQty = Sec_SoldQty - coalesce(old.Return_Qty, 0) where Sales_Bill_Detail_Id = old.Sales_Bill_Detail_Id;
            return old;
        end if;
        insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Inward, Rate)
        select 10, H.Return_id, new.Return_Dtl_Id, H.Return_date, H.company_id, H.Branch_id, coalesce(H.Warehouse_id, 0), new.Product_Details_Id,
               abs(coalesce(new.Return_Qty, 0)) / case when coalesce(new.UOM_Id, 0) <> coalesce(new.Act_UOM, 0) and coalesce(new.ConQty, 0) <> 0 then new.ConQty else 1 end,
               coalesce(new.Rate, 0)
        from tbl_Item_return_customer_header as H where H.Return_id = new.Return_id;
        update ELMEVEX_Sales_Bill_Detail set Sec_SoldQty = Sec_SoldQty + coalesce(new.Return_Qty, 0) where Sales_Bill_Detail_Id = new.Sales_Bill_Detail_Id;
    else
        if tg_op = 'DELETE' then
            delete from ELMEVEX_Inventory where TransType = 6 and TransId = old.Return_Id and TransDetailId = old.Return_Dtl_Id;
            update Elmevex_PurchaseBill_Dtl set ReturnQty = coalesce(ReturnQty, 0) - coalesce(old.Return_Qty, 0) where PurDtlId = old.PurDtlId;
            return old;
        end if;
        insert into ELMEVEX_Inventory (TransType, TransId, TransDetailId, TransDate, CompanyId, BranchId, WarehouseId, Product_Details_Id, Outward, Rate)
        select 6, H.Return_Id, new.Return_Dtl_Id, H.Mr_Date, H.Company_Id, H.Branch_Id, coalesce(H.WareHouse_Id, 0), new.Product_Details_Id,
               abs(coalesce(new.Return_Qty, 0)) / case when coalesce(new.UOM_Id, 0) <> coalesce(new.Act_UOM, 0) and coalesce(new.ConQty, 0) <> 0 then new.ConQty else 1 end,
               coalesce(new.Rate, 0)
        from ELMEVEX_MaterialReturn_Header as H where H.Return_Id = new.Return_Id;
        update Elmevex_PurchaseBill_Dtl set ReturnQty = coalesce(ReturnQty, 0) + coalesce(new.Return_Qty, 0) where PurDtlId = new.PurDtlId;
    end if;
    return new;
end $$;
create or replace trigger return_note_stock after insert or delete on tbl_Item_return_customer_detail for each row execute function return_note_stock();
create or replace trigger return_note_stock after insert or delete on ELMEVEX_MaterialReturn_Detail for each row execute function return_note_stock();

-- Postings (ELMEVEX_Acc_Posting, read through View_Acc_Ledger), the reverse of the bill's:
-- credit note (CN): customer Cr the net amount; the tax ledgers (ELMEVEX_TAX_MST.LedgerId of the first line's TaxId,
-- SGSTId, IGSTId) Dr the CGST, SGST and IGST amounts; the sales bill's sales ledger (AccLedgerId, 0 when none) Dr the rest.
-- Debit note (DN): supplier Dr the net amount; the tax ledgers Cr; the first 'Purchase Accounts' ledger Cr the rest.
-- Written when the save commits (deferred, so the lines are stored), again on each edit, gone with the note.
create or replace function return_note_post() returns trigger language plpgsql as $$
declare
    cn boolean := tg_table_name = 'tbl_item_return_customer_header';
    vt citext := case when cn then 'CN' else 'DN' end;
    id bigint := case when tg_op = 'DELETE' then case when cn then old.Return_id else old.Return_Id end
                      else case when cn then new.Return_id else new.Return_Id end end;
begin
    delete from ELMEVEX_Acc_Posting where VoucherType = vt and VoucherId = id;
    if cn then
        insert into ELMEVEX_Acc_Posting (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id)
        select vt, H.Return_id, H.Return_no::text, H.Return_date, X.L, X.Dr, X.Cr, H.Remarks, H.company_id, H.Branch_id
          from tbl_Item_return_customer_header H
          cross join lateral (select
                (select T.LedgerId from tbl_Item_return_customer_detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.TaxId where D.Return_id = H.Return_id and coalesce(T.LedgerId, 0) <> 0 order by D.Return_Dtl_Id limit 1) as L1,
                (select T.LedgerId from tbl_Item_return_customer_detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.SGSTId where D.Return_id = H.Return_id and coalesce(T.LedgerId, 0) <> 0 order by D.Return_Dtl_Id limit 1) as L2,
                (select T.LedgerId from tbl_Item_return_customer_detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.IGSTId where D.Return_id = H.Return_id and coalesce(T.LedgerId, 0) <> 0 order by D.Return_Dtl_Id limit 1) as L3,
                (select coalesce(S.AccLedgerId, 0) from ELMEVEX_Sales_Bill_Header S where S.Sales_Bill_Id = H.Sales_id) as LS) K
          cross join lateral (values (H.Customer_id, 0::numeric, coalesce(H.Net_Amount, 0)),
                (K.L1, case when K.L1 is null then 0 else coalesce(H.VAT_Amount, 0) end, 0), (K.L2, case when K.L2 is null then 0 else coalesce(H.SGSTAmt, 0) end, 0),
                (K.L3, case when K.L3 is null then 0 else coalesce(H.IGSTAmt, 0) end, 0),
                (coalesce(K.LS, 0), coalesce(H.Net_Amount, 0) - case when K.L1 is null then 0 else coalesce(H.VAT_Amount, 0) end
                   - case when K.L2 is null then 0 else coalesce(H.SGSTAmt, 0) end - case when K.L3 is null then 0 else coalesce(H.IGSTAmt, 0) end, 0)) X(L, Dr, Cr)
         where H.Return_id = id and X.L is not null and (X.Dr <> 0 or X.Cr <> 0);
    else
        insert into ELMEVEX_Acc_Posting (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id)
        select vt, H.Return_Id, H.Mr_No::text, H.Mr_Date, X.L, X.Dr, X.Cr, H.Remarks, H.Company_Id, H.Branch_Id
          from ELMEVEX_MaterialReturn_Header H
          cross join lateral (select
                (select T.LedgerId from ELMEVEX_MaterialReturn_Detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.TaxId where D.Return_Id = H.Return_Id and coalesce(T.LedgerId, 0) <> 0 order by D.Return_Dtl_Id limit 1) as L1,
                (select T.LedgerId from ELMEVEX_MaterialReturn_Detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.SGSTId where D.Return_Id = H.Return_Id and coalesce(T.LedgerId, 0) <> 0 order by D.Return_Dtl_Id limit 1) as L2,
                (select T.LedgerId from ELMEVEX_MaterialReturn_Detail D join ELMEVEX_TAX_MST T on T.Tax_Id = D.IGSTId where D.Return_Id = H.Return_Id and coalesce(T.LedgerId, 0) <> 0 order by D.Return_Dtl_Id limit 1) as L3,
                (select C.Customer_Id from ELMEVEX_CUSTOMER_MST C join ELMEVEX_ACCGROUP_MST G on G.Group_Id = C.Group_Id
                  where G.GroupName = 'Purchase Accounts' and (C.Company_Id = H.Company_Id or C.Common = 1) order by C.Customer_Id limit 1) as LP) K
          cross join lateral (values (H.Supp_Id, coalesce(H.Net_Amount, 0), 0::numeric),
                (K.L1, 0, case when K.L1 is null then 0 else coalesce(H.VAT_Amount, 0) end), (K.L2, 0, case when K.L2 is null then 0 else coalesce(H.SGSTAmt, 0) end),
                (K.L3, 0, case when K.L3 is null then 0 else coalesce(H.IGSTAmt, 0) end),
                (coalesce(K.LP, 0), 0, coalesce(H.Net_Amount, 0) - case when K.L1 is null then 0 else coalesce(H.VAT_Amount, 0) end
                   - case when K.L2 is null then 0 else coalesce(H.SGSTAmt, 0) end - case when K.L3 is null then 0 else coalesce(H.IGSTAmt, 0) end)) X(L, Dr, Cr)
         where H.Return_Id = id and X.L is not null and (X.Dr <> 0 or X.Cr <> 0);
    end if;
    return null;
end $$;
drop trigger if exists return_note_post on tbl_Item_return_customer_header;
create constraint trigger return_note_post after insert or update or delete on tbl_Item_return_customer_header
    deferrable initially deferred for each row execute function return_note_post();
drop trigger if exists return_note_post on ELMEVEX_MaterialReturn_Header;
create constraint trigger return_note_post after insert or update or delete on ELMEVEX_MaterialReturn_Header
    deferrable initially deferred for each row execute function return_note_post();

-- Payment request (FormPaymentRequest, PaymentReqSave) and its approval (FormPaymentApproval),
-- credit/debit note approval columns (FormCreditNoteApproval, FormDebitNoteApproval).
-- The header exists already with the columns the payment help reads (Receipts and payments above); the screen's own here.
create table if not exists Elmevex_PaymentReq_Header (PaymentReq_Id bigint primary key, PaymentReq_NO bigint, PaymentReq_Date timestamp);
alter table Elmevex_PaymentReq_Header add column if not exists Company_Id bigint;
alter table Elmevex_PaymentReq_Header add column if not exists Branch_Id bigint;
alter table Elmevex_PaymentReq_Header add column if not exists Remarks citext;
alter table Elmevex_PaymentReq_Header add column if not exists Created_By bigint;
alter table Elmevex_PaymentReq_Header add column if not exists Approve citext default 'N';
alter table Elmevex_PaymentReq_Header add column if not exists ApproveDate timestamp;
alter table Elmevex_PaymentReq_Header add column if not exists Approve_By bigint;
-- One row per purchase bill to be paid: Ledger_Id = the supplier (ELMEVEX_CUSTOMER_MST), BillNo = Elmevex_PurchaseBill_Hdr.PurId
-- (the helps in clsGblSearch.9/.10 join them so; no column may share a name with the purchase bill's, the helps name them bare).
create table if not exists Elmevex_PaymentReq_Detail (
    PaymentReq_Detail_Id bigint primary key, PaymentReq_Id bigint, Ledger_Id bigint, BillNo bigint, Req_Amount numeric(18,4));

-- A new request's number: the next of its company and branch.
create or replace function Elmevex_PaymentReq_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.PaymentReq_NO, 0) = 0 then
        new.PaymentReq_NO := (select coalesce(max(PaymentReq_NO), 0) + 1 from Elmevex_PaymentReq_Header
                              where Company_Id = new.Company_Id and Branch_Id = new.Branch_Id);
    end if;
    return new;
end $$;
create or replace trigger Elmevex_PaymentReq_No before insert on Elmevex_PaymentReq_Header
    for each row execute function Elmevex_PaymentReq_No();

-- Approval of the notes (Credit Note and Debit Note above), spelled as clsGblSearch's note helps read them:
-- credit note (FormCreditNoteApproval) Approve, ApprovedBy, ApprovedDate; debit note (FormDebitNoteApproval) Approve, ApproveDate, Approve_By.
alter table tbl_Item_return_customer_header add column if not exists Approve citext default 'N';
alter table tbl_Item_return_customer_header add column if not exists ApprovedBy bigint;
alter table tbl_Item_return_customer_header add column if not exists ApprovedDate timestamp;
alter table ELMEVEX_MaterialReturn_Header add column if not exists Approve citext default 'N';
alter table ELMEVEX_MaterialReturn_Header add column if not exists ApproveDate timestamp;
alter table ELMEVEX_MaterialReturn_Header add column if not exists Approve_By bigint;

-- Accounts credit note (FormPayment: CreditNoteSave / CreditNoteDelete, clsGblSearch.ELMEVEX_CreditNoteHelp),
-- accounts debit note (FormDebitNote: DebitNoteSave / DebitNoteDelete, ELMEVEX_DebitNoteHelp), bank reconciliation
-- (FormBankRecons: BankReconcliationUpdate), PDC status (PDCReport: PDCUpdate) and the payment collection slip
-- (FormPaymentCollection: PaymentCollectionSave, ELMEVEX_PaymentCollectionHelp).

-- Credit note (A): amounts credited to a customer against his sales bills, no goods.
create table if not exists ELMEVEX_CREDIT_NOTE_HEADER (
    Credit_Note_Id bigint primary key, Credit_Note_No bigint, Prefix citext default '', Credit_Note_Date timestamp,
    Customer_Id bigint, Company_Id bigint, Branch_Id bigint, Remarks citext default '', Type citext default 'A',
    Approve citext default 'N', ApprovedBy bigint default 0, ApprovedDate citext default '', Created_By bigint, Created_On timestamp default now());
create table if not exists ELMEVEX_CREDIT_NOTE_DETAIL (
    Credit_Note_Detail_Id bigint primary key, Credit_Note_Id bigint, Sales_Bill_Id bigint, Narration citext default '',
    Credit_Note_Amount numeric(18,4) default 0);
create or replace trigger ELMEVEX_CREDIT_NOTE_HEADER_No before insert on ELMEVEX_CREDIT_NOTE_HEADER
    for each row execute function next_code('Credit_Note_No');

-- (The helps Trim ApprovedDate / ApproveDate as text: kept as text, '' until approved.)
-- Debit note (A): amounts debited to a supplier against his purchase bills.
create table if not exists ELMEVEX_DEBIT_NOTE_HEADER (
    Debit_Note_Id bigint primary key, Debit_Note_No bigint, Debit_Note_Date timestamp, Supplier_Id bigint,
    Company_Id bigint, Branch_Id bigint, Remarks citext default '', Approve citext default 'N', ApproveDate citext default '',
    Approve_By bigint default 0, Created_By bigint, Created_On timestamp default now());
create table if not exists ELMEVEX_DEBIT_NOTE_DETAIL (
    Debit_Note_Detail_Id bigint primary key, Debit_Note_Id bigint, PurId bigint, Narration citext default '',
    Debit_Note_Amount numeric(18,4) default 0);
create or replace trigger ELMEVEX_DEBIT_NOTE_HEADER_No before insert on ELMEVEX_DEBIT_NOTE_HEADER
    for each row execute function next_code('Debit_Note_No');

-- A note's lines carry the bill: the sales bill's Update_Credit_Note_Amount / the purchase bill's Update_Debit_Note_Amount
-- (what receipts, payments and the outstanding read) follow them; the postings (ELMEVEX_Acc_Posting) are
-- rewritten: credit note 'CNA' = the bill's sales ledger (AccLedgerId) Dr, customer Cr; debit note 'DNA' = supplier Dr,
-- the first ledger of group 'Purchase Accounts' Cr (0 when none), as the bills post.
create or replace function credit_debit_note_post(Kind text, Id bigint) returns void language plpgsql as $$
begin
    delete from ELMEVEX_Acc_Posting where VoucherType = Kind and VoucherId = Id;
    if Kind = 'CNA' then
        insert into ELMEVEX_Acc_Posting (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id)
        select Kind, H.Credit_Note_Id, H.Credit_Note_No::text, H.Credit_Note_Date, X.L, X.Dr, X.Cr, H.Remarks, H.Company_Id, H.Branch_Id
          from ELMEVEX_CREDIT_NOTE_HEADER H,
               lateral (select coalesce(B.AccLedgerId, 0) as L, sum(D.Credit_Note_Amount) as Dr, 0 as Cr
                          from ELMEVEX_CREDIT_NOTE_DETAIL D left join ELMEVEX_Sales_Bill_Header B on B.Sales_Bill_Id = D.Sales_Bill_Id
                         where D.Credit_Note_Id = H.Credit_Note_Id group by coalesce(B.AccLedgerId, 0)
                        union all
                        select H.Customer_Id, 0, sum(D.Credit_Note_Amount) from ELMEVEX_CREDIT_NOTE_DETAIL D where D.Credit_Note_Id = H.Credit_Note_Id) X
         where H.Credit_Note_Id = Id and coalesce(X.Dr, 0) + coalesce(X.Cr, 0) <> 0;
    else
        insert into ELMEVEX_Acc_Posting (VoucherType, VoucherId, VoucherNo, VoucherDate, LedgerId, Debit, Credit, Particulars, Company_Id, Branch_Id)
        select Kind, H.Debit_Note_Id, H.Debit_Note_No::text, H.Debit_Note_Date, X.L, X.Dr, X.Cr, H.Remarks, H.Company_Id, H.Branch_Id
          from ELMEVEX_DEBIT_NOTE_HEADER H,
               lateral (select H.Supplier_Id as L, sum(D.Debit_Note_Amount) as Dr, 0 as Cr from ELMEVEX_DEBIT_NOTE_DETAIL D where D.Debit_Note_Id = H.Debit_Note_Id
                        union all
                        select coalesce((select C.Customer_Id from ELMEVEX_CUSTOMER_MST C join V_AccGrpMst G on G.Group_Id = C.Group_Id
                                          where G.GroupName = 'Purchase Accounts' order by C.Customer_Id limit 1), 0), 0, sum(D.Debit_Note_Amount)
                          from ELMEVEX_DEBIT_NOTE_DETAIL D where D.Debit_Note_Id = H.Debit_Note_Id) X
         where H.Debit_Note_Id = Id and coalesce(X.Dr, 0) + coalesce(X.Cr, 0) <> 0;
    end if;
end $$;
create or replace function credit_debit_note_row() returns trigger language plpgsql as $$
begin
    if tg_table_name = 'elmevex_credit_note_detail' then
        if tg_op <> 'INSERT' then
            update ELMEVEX_Sales_Bill_Header set Update_Credit_Note_Amount = Update_Credit_Note_Amount - coalesce(old.Credit_Note_Amount, 0) where Sales_Bill_Id = old.Sales_Bill_Id;
            perform credit_debit_note_post('CNA', old.Credit_Note_Id);
        end if;
        if tg_op <> 'DELETE' then
            update ELMEVEX_Sales_Bill_Header set Update_Credit_Note_Amount = Update_Credit_Note_Amount + coalesce(new.Credit_Note_Amount, 0) where Sales_Bill_Id = new.Sales_Bill_Id;
            perform credit_debit_note_post('CNA', new.Credit_Note_Id);
        end if;
    elsif tg_table_name = 'elmevex_debit_note_detail' then
        if tg_op <> 'INSERT' then
            update Elmevex_PurchaseBill_Hdr set Update_Debit_Note_Amount = coalesce(Update_Debit_Note_Amount, 0) - coalesce(old.Debit_Note_Amount, 0) where PurId = old.PurId;
            perform credit_debit_note_post('DNA', old.Debit_Note_Id);
        end if;
        if tg_op <> 'DELETE' then
            update Elmevex_PurchaseBill_Hdr set Update_Debit_Note_Amount = coalesce(Update_Debit_Note_Amount, 0) + coalesce(new.Debit_Note_Amount, 0) where PurId = new.PurId;
            perform credit_debit_note_post('DNA', new.Debit_Note_Id);
        end if;
    elsif tg_table_name = 'elmevex_credit_note_header' then
        perform credit_debit_note_post('CNA', coalesce(new.Credit_Note_Id, old.Credit_Note_Id));
    else
        perform credit_debit_note_post('DNA', coalesce(new.Debit_Note_Id, old.Debit_Note_Id));
    end if;
    return null;
end $$;
create or replace trigger credit_debit_note_post after insert or update or delete on ELMEVEX_CREDIT_NOTE_DETAIL for each row execute function credit_debit_note_row();
create or replace trigger credit_debit_note_post after insert or update or delete on ELMEVEX_DEBIT_NOTE_DETAIL for each row execute function credit_debit_note_row();
create or replace trigger credit_debit_note_post after update or delete on ELMEVEX_CREDIT_NOTE_HEADER for each row execute function credit_debit_note_row();
create or replace trigger credit_debit_note_post after update or delete on ELMEVEX_DEBIT_NOTE_HEADER for each row execute function credit_debit_note_row();

-- Bank reconciliation: the date the bank cleared a receipt's / payment's cheque (empty = not yet reconciled).
alter table ELMEVEX_PAYMENT_RECEIPT_HEADER add column if not exists Bank_Date timestamp;
alter table ELMEVEX_Bill_Payment_Header add column if not exists Bank_Date timestamp;
-- PDC status of a post-dated cheque (Pdc / PDC = 'Y'): Pending, Cleared or Bounced.
alter table ELMEVEX_PAYMENT_RECEIPT_HEADER add column if not exists PDC_Status citext default 'Pending';
alter table ELMEVEX_Bill_Payment_Header add column if not exists PDC_Status citext default 'Pending';

-- Payment collection slip: a slip to collect a customer's (branch's) dues; spelled as ELMEVEX_PaymentCollectionHelp reads it.
create table if not exists ELMEVEXPaymentCollectionSlip (
    PCSId bigint primary key, PCSNo bigint, PCSDate timestamp, CustomerId bigint, BranchId bigint, Remarks citext default '',
    CompanyId bigint, Created_By bigint, Created_On timestamp default now());
create or replace trigger ELMEVEXPaymentCollectionSlip_No before insert on ELMEVEXPaymentCollectionSlip
    for each row execute function next_code('PCSNo');

-- Accounts statements: trial balance, balance sheet, profit & loss, cash flow, fund flow.
-- They read View_Acc_Ledger (Accounts postings above).
-- Each ledger with its top account group and that group's side: PL (income/expense groups: the group's
-- Nature_Of_Group when set, else a name holding sales/purchase/income/expense) or BS (the rest); Cash marks
-- ledgers of a group (or top group) named cash or bank.
create or replace view V_AccLedgerSide as
with recursive g (Group_Id, Top_Id, Depth) as (
    select Group_Id, Group_Id, 0 from ELMEVEX_ACCGROUP_MST where coalesce(Under_Group_Id, 0) = 0
    union all
    select c.Group_Id, g.Top_Id, g.Depth + 1 from ELMEVEX_ACCGROUP_MST c join g on c.Under_Group_Id = g.Group_Id where g.Depth < 20)
select C.Customer_Id as LedgerId, C.Customer_Name, C.Group_Id, G0.GroupName, T.GroupName as TopGroup,
       (case when coalesce(T.Nature_Of_Group, '') ~* '(income|expense)'
               or (coalesce(T.Nature_Of_Group, '') = '' and T.GroupName ~* '(sales|purchase|income|expense)')
             then 'PL' else 'BS' end)::citext as Side,
       (G0.GroupName ~* '(cash|bank)' or T.GroupName ~* '(cash|bank)') as Cash
  from ELMEVEX_CUSTOMER_MST C
  left join g on g.Group_Id = C.Group_Id
  left join ELMEVEX_ACCGROUP_MST G0 on G0.Group_Id = C.Group_Id
  left join ELMEVEX_ACCGROUP_MST T on T.Group_Id = g.Top_Id;

-- Ledger balances of the last balance sheet (USP_BalanceSheet_Report fills it; BalanceSheetReport's drill-down
-- and print read it by GroupName / Under_GrpName through V_AccGrpMst).
create table if not exists TempBalanceFinal (
    Ledger citext, Customer_Id bigint, Group_Id bigint, Debit numeric(18,4) default 0, Credit numeric(18,4) default 0);

-- GSTR 1 export (FrmExcelExportGSTR1, through the GST export API stand-in db/procs/GetExport*.sql): the sales bills and
-- customer credit notes as GSTR 1 reads them. The client's conditions name the bill header SBH / Sbh (Sales_Bill_Date,
-- Company_id), the note header CN (Return_date, Company_id), and the HSN detail's own columns (PHSNCode, VoucherDate ...).

-- One row per sales bill and tax rate (CGST % + SGST % + IGST % of its lines), not cancelled: the recipient's GSTIN,
-- place of supply (state code-name of the bill, else of the customer), inter-state (IGST), the taxable value of those
-- lines (amount less discount), the bill's value and cess (SalesExciseAmt).
create or replace view GSTR1_Sales as
select H.Sales_Bill_Id, H.Company_Id, H.Sales_Bill_Date, coalesce(H.Prefix, '') || H.Sales_Bill_No::text as Invoice_No,
       coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name as Receiver_Name, coalesce(H.InvoiceType, 'L') as InvoiceType,
       coalesce(H.IGSTApplicable, 'N') = 'Y' or coalesce(H.IGSTAmt, 0) <> 0 as InterState,
       coalesce(H.Net_Amount, 0) as Net_Amount, coalesce(H.SalesExciseAmt, 0) as ExciseAmt,
       coalesce(S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GSTPer,
       sum(coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0)) as TaxableValue
  from ELMEVEX_Sales_Bill_Header H
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Customer_Id
  join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = H.Sales_Bill_Id
  left join StateMst S on S.StateId = coalesce(nullif(H.StateId, 0), C.StateId)
 where coalesce(H.Cancellation, 'N') <> 'Y'
 group by H.Sales_Bill_Id, C.Customer_Id, S.StateId, 12;

-- One row per customer credit note and tax rate, not cancelled: as above, for the goods a customer returned.
create or replace view GSTR1_Notes as
select H.Return_id, H.Return_no, H.company_id as Company_Id, H.Return_date, coalesce(C.GSTNo, '') as GSTNo, C.Customer_Name,
       coalesce(H.IGSTApplicable, 'N') = 'Y' or coalesce(H.IGSTAmt, 0) <> 0 as InterState,
       coalesce(H.Net_Amount, 0) as Net_Amount, coalesce(S.StateCode || '-' || S.StateName, '') as PlaceofSupply,
       coalesce(nullif(D.GSTPer, 0), coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)) as GSTPer,
       sum(coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)) as TaxableValue
  from tbl_Item_return_customer_header H
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Customer_id
  join tbl_Item_return_customer_detail D on D.Return_id = H.Return_id
  left join StateMst S on S.StateId = C.StateId
 where coalesce(H.Cancellation, 'N') <> 'Y'
 group by H.Return_id, C.Customer_Id, S.StateId, 10;

-- One row per sales bill line (VoucherType 'Sales') and credit note line ('Credit Note', quantity and amounts
-- negative), with the product's HSN code and the unit (UQC); Sales_Bill_Date / Return_date is the voucher's date.
create or replace view GSTR1_HSN as
select H.Sales_Bill_Id, coalesce(H.Prefix, '') || H.Sales_Bill_No::text as VoucherNo, H.Sales_Bill_Date as VoucherDate,
       H.Sales_Bill_Date, null::timestamp as Return_date, H.Company_Id, C.Customer_Name, coalesce(C.GSTNo, '') as GSTNo,
       'Sales'::text as VoucherType, coalesce(P.PHSNCode, '') as PHSNCode, P.Product_Details_Description as Description,
       coalesce(U.UOM_Description, '') as UQC, coalesce(D.VAT_Percentage, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0) as GSTPer,
       coalesce(nullif(D.Act_Qty, 0), D.Quantity, 0) as Qty, coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0) as TaxableValue,
       round((coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0)) * coalesce(D.IGSTPer, 0) / 100, 2) as IGST,
       round((coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0)) * coalesce(D.VAT_Percentage, 0) / 100, 2) as CGST,
       round((coalesce(D.Amount, 0) - coalesce(D.SalesDiscAmt, 0)) * coalesce(D.SGSTPer, 0) / 100, 2) as SGST
  from ELMEVEX_Sales_Bill_Header H
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Customer_Id
  join ELMEVEX_Sales_Bill_Detail D on D.Sales_Bill_Id = H.Sales_Bill_Id
  join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id = D.Product_Details_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = coalesce(nullif(D.Act_UOM, 0), D.UOM_Id)
 where coalesce(H.Cancellation, 'N') <> 'Y'
union all
select H.Return_id, H.Return_no::text, H.Return_date, null::timestamp, H.Return_date, H.company_id, C.Customer_Name,
       coalesce(C.GSTNo, ''), 'Credit Note', coalesce(P.PHSNCode, ''), P.Product_Details_Description, coalesce(U.UOM_Description, ''),
       coalesce(nullif(D.GSTPer, 0), coalesce(D.CGSTPer, 0) + coalesce(D.SGSTPer, 0) + coalesce(D.IGSTPer, 0)),
       -coalesce(D.Return_Qty, 0), -(coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)),
       -round((coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)) * coalesce(D.IGSTPer, 0) / 100, 2),
       -round((coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)) * coalesce(D.CGSTPer, 0) / 100, 2),
       -round((coalesce(D.Amount, 0) - coalesce(D.DiscAmt, 0)) * coalesce(D.SGSTPer, 0) / 100, 2)
  from tbl_Item_return_customer_header H
  join ELMEVEX_CUSTOMER_MST C on C.Customer_Id = H.Customer_id
  join tbl_Item_return_customer_detail D on D.Return_id = H.Return_id
  join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id = D.Product_Details_Id
  left join ELMEVEX_UOM_MST U on U.UOM_Id = coalesce(nullif(D.Act_UOM, 0), D.UOM_Id)
 where coalesce(H.Cancellation, 'N') <> 'Y';

-- E-invoice / e-credit note generate and cancel (SalesEwayGenerateReport), API response log
-- (FormEInvoiceLogDetail), update e-invoice response (FormUpdateEInvoiceResponse), e-way bill generate / cancel
-- (SalesEwayGenerateoldReport), part-B / vehicle update (FormUdateBEwayBillDetails), update e-way bill details
-- (FormEwayBillDetails) and response (FormUpdateEwaybillResponse), GST limitation for e-way bill
-- (FormGstLimitationForEwayBill).

-- Outside GST service settings per company/branch (BillType Einvoice, ECancel, Ewaybill ...; Productiontype = the Etype parameter).
create table if not exists TblApiConfig (
    AId bigint primary key, CompanyID bigint, BranchID bigint, USERName citext default '', Password citext default '',
    BillType citext, Productiontype citext, URL citext, CustomerCode citext default '', APIId citext default '',
    APISecret citext default '');
-- The portal environment the e-invoice / e-way screens pick their TblApiConfig rows by (gblParameterValue("Etype")), and
-- the bill values from which an e-way bill is needed, per company/branch row: within the state (GST), between states
-- (IGST); set by FormGstLimitationForEwayBill, read by execGSTAmountIGSTAmount.
alter table ELMEVEX_PARAMETERS_MST add column if not exists Etype citext,
    add column if not exists EwayGSTAmount numeric(18,4) default 50000,
    add column if not exists EwayIGSTAmount numeric(18,4) default 50000;

-- Every request to the portal and its answer (Log_Save: EInvoiceLogSave); read by FormEInvoiceLogDetail.
create table if not exists tbl_Log_EInv_Eway (
    LogId bigint primary key, ReqId bigint, RequestUrl citext, JsonReq citext, JsonRes citext, Etype citext,
    status_code citext, ErrorMessage citext, SuccessMessage citext, Company_Id bigint, RequestBy bigint,
    RequestDate timestamp, TR_Type citext, Trans_Id bigint, Optype citext, Logged_On timestamp default now());

-- A document's e-invoice / e-way state lives on its header (the helps read SBH.E_InvoiceStatus, DCH.E_WaybillStatus;
-- an e-way bill's cancel sets the header's E_WaybillDate and E_WaybillStatus 'N').
alter table ELMEVEX_Sales_Bill_Header add column if not exists E_InvoiceStatus citext default 'N',
    add column if not exists E_WaybillStatus citext default 'N', add column if not exists E_WaybillDate timestamp;
alter table ELMEVEX_Delivery_Chellan_Header add column if not exists E_WaybillStatus citext default 'N';

-- The portal's answers per document (SalesEinvoicesave, UpdateEInvoiceResponse, UpdateEwayBillResponse, the e-way
-- screens); InvType INV (sales bill), CRN (credit note), DC (delivery challan): SalesBillId is the document's id within
-- its type.
alter table TBL_SALES_E_Invoice_E_WAY drop constraint if exists tbl_sales_e_invoice_e_way_pkey;
alter table TBL_SALES_E_Invoice_E_WAY add column if not exists InvType citext default 'INV',
    add column if not exists AckNo citext, add column if not exists AckDt timestamp, add column if not exists Irn citext,
    add column if not exists Qrcode citext, add column if not exists Status citext, add column if not exists SignedInv citext,
    add column if not exists JwtIssuer citext, add column if not exists EwbNo citext, add column if not exists EwbDt citext,
    add column if not exists EwbValidTill citext, add column if not exists Company_Id bigint,
    add column if not exists CreatedBy bigint, add column if not exists CreatedDate timestamp default now(),
    add column if not exists Ewaybilltype citext, add column if not exists Optype citext,
    add column if not exists CancelStatus citext default 'N', add column if not exists CancelDate timestamp,
    add column if not exists CancelBy bigint, add column if not exists EwayCancelStatus citext default 'N',
    add column if not exists EwayCancelDate timestamp, add column if not exists EwbCancelBy bigint,
    add column if not exists Remarks citext, add column if not exists EwbCreatedBy bigint,
    add column if not exists EwayCreateDate timestamp;
create unique index if not exists TBL_SALES_E_Invoice_E_WAY_Doc on TBL_SALES_E_Invoice_E_WAY (SalesBillId, InvType);

-- Transport details of a bill's / challan's e-way bill (the sales bill's Save writes EwbDtls, the e-way helps join them,
-- the e-invoice / e-way requests read them, Part-B and Update Ewaybill Details update them); the helps read them as text.
create table if not exists EwbDtls (
    Sales_Bill_Id bigint primary key, TransId citext default '', TransName citext default '', TransMode citext default '',
    Distance numeric(18,4) default 0, TransDocNo citext default '', TransDocDt timestamp, VehNo citext default '',
    VehType citext default '');
create table if not exists DCEwbDtls (
    Delivery_Chellan_Id bigint primary key, TransId citext default '', TransName citext default '', TransMode citext default '',
    Distance numeric(18,4) default 0, TransDocNo citext default '', TransDocDt timestamp, VehNo citext default '',
    VehType citext default '');

-- A second answer for the same document (the e-way bill after the e-invoice) completes its row; an e-way bill
-- number marks a challan's header e-way billed.
create or replace function eway_bill_merge() returns trigger language plpgsql as $$
begin
    new.InvType := coalesce(nullif(new.InvType, ''), 'INV');
    if coalesce(new.EwbNo, '') <> '' and new.InvType = 'DC' then
        update ELMEVEX_Delivery_Chellan_Header set E_WaybillStatus = 'Y', EwayBillDate = convert_datetime(new.EwbDt, 112), EwayCancelStatus = 'N'
         where Delivery_Chellan_Id = new.SalesBillId;
    end if;
    if not exists (select 1 from TBL_SALES_E_Invoice_E_WAY where SalesBillId = new.SalesBillId and InvType = new.InvType) then return new; end if;
    update TBL_SALES_E_Invoice_E_WAY set AckNo = coalesce(new.AckNo, AckNo), AckDt = coalesce(new.AckDt, AckDt), Irn = coalesce(new.Irn, Irn),
        Qrcode = coalesce(new.Qrcode, Qrcode), Status = coalesce(new.Status, Status), SignedInv = coalesce(new.SignedInv, SignedInv),
        JwtIssuer = coalesce(new.JwtIssuer, JwtIssuer), EwbNo = coalesce(new.EwbNo, EwbNo), EwbDt = coalesce(new.EwbDt, EwbDt),
        EwbValidTill = coalesce(new.EwbValidTill, EwbValidTill), Company_Id = coalesce(new.Company_Id, Company_Id),
        Remarks = coalesce(new.Remarks, Remarks), EwbCreatedBy = coalesce(new.EwbCreatedBy, EwbCreatedBy),
        EwayCreateDate = coalesce(new.EwayCreateDate, EwayCreateDate), Ewaybilltype = coalesce(new.Ewaybilltype, Ewaybilltype),
        Optype = coalesce(new.Optype, Optype),
        EwayCancelStatus = case when coalesce(new.EwbNo, '') <> '' then 'N' else EwayCancelStatus end
     where SalesBillId = new.SalesBillId and InvType = new.InvType;
    return null;
end $$;
create or replace trigger TBL_SALES_E_Invoice_E_WAY_Merge before insert on TBL_SALES_E_Invoice_E_WAY
    for each row execute function eway_bill_merge();

-- The helps read AckNo, Irn, EwbNo, EwbDt and EwbValidTill as text: a document's new row holds '' for those not given
-- (this trigger runs after the merge trigger, so only for rows that are really inserted).
create or replace function eway_bill_empty_text() returns trigger language plpgsql as $$
begin
    new.AckNo := coalesce(new.AckNo, ''); new.Irn := coalesce(new.Irn, ''); new.EwbNo := coalesce(new.EwbNo, '');
    new.EwbDt := coalesce(new.EwbDt, ''); new.EwbValidTill := coalesce(new.EwbValidTill, '');
    return new;
end $$;
create or replace trigger TBL_SALES_E_Invoice_E_WAY_Text before insert on TBL_SALES_E_Invoice_E_WAY
    for each row execute function eway_bill_empty_text();

-- A sales bill's answer, once it brings an IRN (a successful one), marks the bill e-invoiced; once it brings an e-way bill
-- number, e-way billed.
create or replace function TBL_SALES_E_Invoice_E_WAY_Status() returns trigger language plpgsql as $$
begin
    if new.InvType = 'INV' and coalesce(new.Irn, '') <> '' and coalesce(new.Optype, 'Success') = 'Success'
       and (tg_op = 'INSERT' or new.Irn is distinct from old.Irn) then
        update ELMEVEX_Sales_Bill_Header set E_InvoiceStatus = 'Y' where Sales_Bill_Id = new.SalesBillId;
    end if;
    if new.InvType = 'INV' and coalesce(new.EwbNo, '') <> '' and (tg_op = 'INSERT' or new.EwbNo is distinct from old.EwbNo) then
        update ELMEVEX_Sales_Bill_Header set E_WaybillStatus = 'Y' where Sales_Bill_Id = new.SalesBillId;
    end if;
    return null;
end $$;
create or replace trigger TBL_SALES_E_Invoice_E_WAY_Status after insert or update on TBL_SALES_E_Invoice_E_WAY
    for each row execute function TBL_SALES_E_Invoice_E_WAY_Status();

-- A new sales bill gets its (empty) answers row: the e-way helps join it (inner join), the bill helps read its CancelStatus.
create or replace function sales_bill_einvoice_row() returns trigger language plpgsql as $$
begin
    insert into TBL_SALES_E_Invoice_E_WAY (SalesBillId, InvType) select new.Sales_Bill_Id, 'INV'
        where not exists (select 1 from TBL_SALES_E_Invoice_E_WAY where SalesBillId = new.Sales_Bill_Id and InvType = 'INV');
    return new;
end $$;
create or replace trigger ELMEVEX_Sales_Bill_Header_EInv after insert on ELMEVEX_Sales_Bill_Header
    for each row execute function sales_bill_einvoice_row();

-- The e-way bill limits execGSTAmountIGSTAmount leaves for the e-way helps: the company's state code, the bill
-- value from which an e-way bill is needed within the state (GST) and between states (IGST).
create table if not exists TempStatecodeID (StateCode citext);
create table if not exists ETempGSTAmountValue (Amount numeric(18,4));
create table if not exists ETempIGSTAmountValue (Amount numeric(18,4));

-- Contract details of customers (clsGblSearch.ELMEVEX_ContractDetailsType; saved by customerContractdetailsave),
-- read by the Contract Details Report (USP_Contract_Details_Report).
create table if not exists ELMEVEX_ContractDetails (
    contract_ID bigint primary key, Customer_id bigint, Contract_No bigint, Contract_date timestamp,
    Contract_Detail_No citext, Contract_from_date timestamp, Contract_To_date timestamp,
    Contract_Value numeric(18,4) default 0, Active citext default 'Y', company_id bigint,
    Created_By bigint, Created_Date timestamp, Modify_By bigint, Modify_Date timestamp
);
-- The company's banner and bank (QR) pictures that the sales bill prints read (BannerLogoRetrieve, BankImgRetrieve).
alter table ELMEVEX_COMPANY_MST add column if not exists BannerLogo bytea, add column if not exists bankimg bytea;

-- The device id and IMEI numbers of a user (FormTomsConnect: UserDeviceIdUpdate; ELMEVEX_UserHelp_Device reads them).
alter table ELMEVEX_User_Mst add column if not exists Deviceid citext, add column if not exists IMEINO1 citext,
    add column if not exists IMEINO2 citext;
-- Execute Query (FrmExecuteQry): a statement the administrator typed, run as it is; answers the rows it touched (ExecuteNonQuery).
create or replace function ELMEVEX_ExecuteNonQuery(q text) returns integer language plpgsql as $$
declare n integer;
begin
    execute q;
    get diagnostics n = row_count;
    return n;
end $$;
-- User Control Center (FormUserControlCenter): Active Y = the user works in that company's branch (UserPARAMETERSSave).
alter table ELMEVEX_USER_PARAMETERS_MST add column if not exists Active citext default 'Y';

-- The item ledger (FormItemDetails, Item Wise Ledger Report: USP_ItemLedger_Report): one row per
-- document line that moves an item, with the party (ledger), the company branch (Branch_Id), the customer's branch
-- name, the document (InvoiceId, InvoiceNo, InvoiceDate) and the quantity in (Inward) or out (Outward) in the line's
-- unit: the branch opening stock ('Opening'), purchase bills ('Purchase'), sales bills ('Sales', cancelled ones left
-- out), credit notes ('Credit', goods back from a customer) and debit notes ('Debit', goods back to a supplier).
create or replace view ELMEVEX_View_Item_Ledger as
select 'Opening'::citext as Type, 0::bigint as LedgerId, ''::citext as Ledger, coalesce(O.Branch_id, 0) as Branch_Id, ''::citext as Branch_Name,
       O.OpeningBal_Id as InvoiceId, ''::citext as InvoiceNo, coalesce(O.Opening_date, '19000101'::timestamp) as InvoiceDate,
       O.Product_Details_Id, O.Company_id as Company_Id, coalesce(O.Quantity, 0) as Qty, coalesce(O.Quantity, 0) as Inward,
       0::numeric as Outward, coalesce(nullif(O.UOM_Id, 0), P.UOM_Id) as UOM_Id, coalesce(O.Rate, 0) as Rate, coalesce(O.Amount, 0) as Amount
  from ELMEVEX_Branch_Wise_Opening_Balance as O inner join ELMEVEX_Product_Details_MST as P on P.Product_Details_Id = O.Product_Details_Id
union all
select 'Purchase', H.Supplier_Id, C.Customer_Name, coalesce(H.Branch_Id, 0), '', H.PurId, coalesce(H.PurNo, ''), H.PurDate,
       D.Product_Details_Id, H.Company_Id, coalesce(nullif(D.Act_Qty, 0), D.Quantity, 0), coalesce(nullif(D.Act_Qty, 0), D.Quantity, 0), 0,
       coalesce(nullif(D.Act_UOM, 0), D.UOM_Id), coalesce(nullif(D.Act_Rate, 0), D.Purchase_Rate, 0), coalesce(D.Amount, 0)
  from Elmevex_PurchaseBill_Hdr as H inner join Elmevex_PurchaseBill_Dtl as D on D.PurId = H.PurId
       left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Supplier_Id
union all
select 'Sales', H.Customer_Id, C.Customer_Name, coalesce(H.CBranch_Id, 0), coalesce(B.Branch_Name, ''), H.Sales_Bill_Id,
       concat(H.Prefix, H.Sales_Bill_No)::citext, H.Sales_Bill_Date, D.Product_Details_Id, H.Company_Id,
       coalesce(nullif(D.Act_Qty, 0), D.Quantity, 0), 0, coalesce(nullif(D.Act_Qty, 0), D.Quantity, 0),
       coalesce(nullif(D.Act_UOM, 0), D.UOM_Id), coalesce(nullif(D.Act_Rate, 0), D.Rate, 0), coalesce(D.Amount, 0)
  from ELMEVEX_Sales_Bill_Header as H inner join ELMEVEX_Sales_Bill_Detail as D on D.Sales_Bill_Id = H.Sales_Bill_Id
       left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_Id
       left outer join ELMEVEX_BRANCH_MST as B on B.Branch_Id = H.Branch_Id
 where coalesce(H.Cancellation, 'N') <> 'Y'
union all
select 'Credit', H.Customer_id, C.Customer_Name, coalesce(H.Branch_id, 0), '', H.Return_id, coalesce(H.Return_no, 0)::citext, H.Return_date,
       D.Product_Details_Id, H.company_id, abs(coalesce(D.Return_Qty, 0)), abs(coalesce(D.Return_Qty, 0)), 0,
       coalesce(nullif(D.Act_UOM, 0), D.UOM_Id), coalesce(D.Rate, 0), coalesce(D.Amount, 0)
  from tbl_Item_return_customer_header as H inner join tbl_Item_return_customer_detail as D on D.Return_id = H.Return_id
       left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Customer_id
 where coalesce(H.Cancellation, 'N') <> 'Y'
union all
select 'Debit', H.Supp_Id, C.Customer_Name, coalesce(H.Branch_Id, 0), '', H.Return_Id, coalesce(H.Mr_No, 0)::citext, H.Mr_Date,
       D.Product_Details_Id, H.Company_Id, abs(coalesce(D.Return_Qty, 0)), 0, abs(coalesce(D.Return_Qty, 0)),
       coalesce(nullif(D.Act_UOM, 0), D.UOM_Id), coalesce(D.Rate, 0), coalesce(D.Amount, 0)
  from ELMEVEX_MaterialReturn_Header as H inner join ELMEVEX_MaterialReturn_Detail as D on D.Return_Id = H.Return_Id
       left outer join ELMEVEX_CUSTOMER_MST as C on C.Customer_Id = H.Supp_Id;

-- Control center, users, rights, password, terms and conditions.
-- The users a company is open to (clsGblSearch.ELMEVEX_CompanyHelp joins it by Company_Id and UserId; the Company Log
-- screen keeps it).
create table if not exists TBl_Companylog_Dtl (
    Company_Id bigint,
    UserId bigint
);

-- The terms screen (FormTermsAndConditionMaster) sends each line of an edited set with OpType Edit; the generic save
-- updates by the first column (the set's id), so a line keeps only its own row: an update that would overwrite
-- another line (another Slno) is skipped, and the save then inserts the line.
create or replace function ELMEVEX_TermsAndCondition_Line() returns trigger language plpgsql as $$
begin
    if old.Slno is distinct from new.Slno then return null; end if;
    return new;
end $$;
drop trigger if exists ELMEVEX_TermsAndCondition_Line on ELMEVEX_TermsAndCondition_Detail_MST;
create trigger ELMEVEX_TermsAndCondition_Line before update on ELMEVEX_TermsAndCondition_Detail_MST
    for each row execute function ELMEVEX_TermsAndCondition_Line();
-- The terms help reads Inv_Type with Trim, which NULL fails; the screen sends none.
alter table ELMEVEX_TermsAndCondition_Header_MST alter column Inv_Type set default '';
-- The control center's values (FormParameter): voucher numbers against the company (C) or the branch (B), the cold
-- call customers' automatic status update and its days, the default ledgers of a branch, and whether the lines of
-- quotations, proformas, orders and bills keep their tax ledgers and % (VatLedAuto, "Y").
alter table ELMEVEX_PARAMETERS_MST add column if not exists VoucherNo_Against citext, add column if not exists VatLedAuto citext,
    add column if not exists ColdCallCusAutoStatusUpdate citext, add column if not exists ColdCallCusAutoStatusUpdateDays integer,
    add column if not exists Sales_Ledger_Id bigint, add column if not exists Purchase_Ledger_Id bigint,
    add column if not exists RoundOff_Ledger_Id bigint, add column if not exists Purchase_Discount_Ledger_Id bigint,
    add column if not exists Sales_Discount_Ledger_Id bigint;
-- Customer users (FormCustomerUserMaster through CustomerUserSave; clsGblSearch.ELMEVEX_Customer_UserHelp reads every
-- column below with Trim or Val, so those the screen does not fill have defaults). Customer_Log is the customer,
-- Branch_Log its branch (ELMEVEX_BRANCH_MST); Password holds the text encoded as the login reads it.
create table if not exists ELMEVEX_Customer_USER_MST (
    User_Id bigint primary key,
    User_Code citext,
    User_Name citext,
    Password citext,
    Department citext default '',
    Designation citext default '',
    Emailid citext default '',
    User_Active citext default 'Y',
    Special_User citext default 'N',
    ApprovalReq citext default 'N',
    Customer_Log bigint,
    Branch_Log bigint,
    AdminUser citext default 'N',
    Auth_User citext default 'N',
    Trans_Alert_Reqd citext default 'N',
    SalesInvAlert citext default 'N',
    PhoneNo citext default '',
    MobileNo citext default '',
    mailpassword citext default '',
    SMTPServer citext default '',
    SMTPPort integer default 0,
    SSLRequired integer default 0,
    Approval2 citext default '',
    Approval3 citext default '',
    Indend citext default '',
    ccmailid citext default '',
    CustomerHo_Name citext default '',
    CustomerHo_Id bigint default 0,
    Created_By bigint
);

-- Company, branch and customer logs, login history.
-- Company log (FormCompanyLoginNew through CompanyLogsave; the company help of the reports joins it by UserId).
-- Saved_At tells the rows of the running save (now() is the transaction's time) from the user's earlier list.
create table if not exists TBl_Companylog_Dtl (Company_Id bigint, UserId bigint);
alter table TBl_Companylog_Dtl add column if not exists Saved_At timestamp default now();
-- Branch log (FormBranchLog through BranchLogsave / BranchLogDelete, which delete by the first column, the user).
create table if not exists TBl_Branchlog_Dtl (UserId bigint, Branch_Id bigint, Saved_At timestamp default now());
-- Menu shortcuts (frmUserShortcuts.SaveUserDetails) come as table tblUserRights through sSaveUserShortcuts: its hook
-- (db/ops/sSaveUserShortcuts.sql) stores each row in tblUserShortcuts and marks the transaction, and this trigger then
-- keeps the row out of the rights.
create or replace function ELMEVEX_UserRights_Shortcuts() returns trigger language plpgsql as $$
begin
    if current_setting('elmevex.save_to', true) = 'shortcuts' then return null; end if;
    return new;
end $$;
drop trigger if exists ELMEVEX_UserRights_Shortcuts on tblUserRights;
create trigger ELMEVEX_UserRights_Shortcuts before insert or update on tblUserRights
    for each row execute function ELMEVEX_UserRights_Shortcuts();

-- CRM cold calls and enquiries: FormColdCall saves through ColdCallSave, FormEnquiry through EnquirySave.
create table if not exists ELMEVEX_CRM_COLD_CALL (
    CALL_ID bigint primary key,
    CALL_DATE timestamp,
    COMPANY_ID bigint,
    BRANCH_ID bigint,
    CUSTOMER_NAME citext,
    CONTACT_PERSON citext,
    ADDRESS1 citext,
    ADDRESS2 citext,
    PINCODE citext,
    CITY citext,
    STATE_ID bigint,
    STATE_CODE citext,
    STATE_NAME citext,
    COUNTRY citext,
    EMAIL_ID citext,
    CUSTOMER_STATUS citext,
    CALL_DESC citext,
    GSTIN citext,
    PHONE citext,
    MOBILE citext,
    FAX citext,
    RegisterType citext,
    Created_By bigint
);
-- The cold calls an enquiry can be made for (the enquiry's cold call help).
create or replace view View_GET_Cold_Customer as
    select * from ELMEVEX_CRM_COLD_CALL where CUSTOMER_STATUS is distinct from 'InActive';
create table if not exists ELMEVEX_CRM_ENQUIRY_HEADER (
    ENQUIRY_ID bigint primary key,
    ENQUIRY_NO bigint,
    ENQUIRY_DATE timestamp,
    COMPANY_ID bigint,
    BRANCH_ID bigint,
    CUSTOMER_NAME citext,
    CONTACT_PERSON citext,
    ADDRESS1 citext,
    ADDRESS2 citext,
    PINCODE citext,
    CITY citext,
    STATE_ID bigint,
    STATE_CODE citext,
    STATE_NAME citext,
    COUNTRY citext,
    EMAIL_ID citext,
    REMARKS citext,
    FISCAL_YEAR citext,
    TOTAL_AMOUNT numeric(18,4) default 0,
    PHONE citext,
    MOBILE citext,
    ENQUIRY_STATUS citext,
    CustomerType citext,
    CustomerId bigint default 0,
    FileType citext default '',
    FileName citext default '',
    CALL_ID bigint default 0,
    REPEAT_ENQUIRY_NO citext,
    Created_By bigint
);
create table if not exists ELMEVEX_CRM_ENQUIRY_DETAIL (
    ENQUIRY_DETAIL_ID bigint primary key,
    ENQUIRY_ID bigint,
    SLNO integer,
    PRODUCT_ID bigint,
    ITEM_CODE citext,
    PRODUCT_NAME citext,
    HSN_CODE citext,
    QUANTITY numeric(18,4),
    UNIT citext,
    RATE numeric(18,4),
    AMOUNT numeric(18,4)
);
-- A new enquiry's number is the next of its company and fiscal year.
create or replace function ELMEVEX_CRM_Enquiry_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.ENQUIRY_NO, 0) = 0 then
        select coalesce(max(ENQUIRY_NO), 0) + 1 into new.ENQUIRY_NO from ELMEVEX_CRM_ENQUIRY_HEADER
         where COMPANY_ID = new.COMPANY_ID and FISCAL_YEAR is not distinct from new.FISCAL_YEAR;
    end if;
    return new;
end $$;
drop trigger if exists ELMEVEX_CRM_Enquiry_No on ELMEVEX_CRM_ENQUIRY_HEADER;
create trigger ELMEVEX_CRM_Enquiry_No before insert on ELMEVEX_CRM_ENQUIRY_HEADER for each row execute function ELMEVEX_CRM_Enquiry_No();
-- CRM quotations (FormEnquiryQuotation, EnqQuotationSave): the header's other columns and its product rows.
alter table ELMEVEX_CRM_QUOTATION_HEADER add column if not exists STATE_CODE citext, add column if not exists STATE_NAME citext,
    add column if not exists COUNTRY citext, add column if not exists EMAIL_ID citext, add column if not exists REMARKS citext,
    add column if not exists DELIVERY_TERMS citext, add column if not exists PAYMENT_TERMS citext, add column if not exists PHONE citext,
    add column if not exists MOBILE citext, add column if not exists GROSS_AMOUNT numeric(18,4) default 0,
    add column if not exists DISC_AMOUNT numeric(18,4) default 0, add column if not exists GST_AMOUNT numeric(18,4) default 0,
    add column if not exists CESS_AMOUNT numeric(18,4) default 0, add column if not exists NET_AMOUNT numeric(18,4) default 0,
    add column if not exists FileType citext default '', add column if not exists FileName citext default '', add column if not exists Subjects citext,
    add column if not exists FISCAL_YEAR citext, add column if not exists Created_By bigint;
create table if not exists ELMEVEX_CRM_QUOTATION_DETAIL (
    QUOTATION_DETAIL_ID bigint primary key,
    QUOTATION_ID bigint,
    SLNO integer,
    PRODUCT_ID bigint,
    ITEM_CODE citext,
    PRODUCT_NAME citext,
    HSN_CODE citext,
    QUANTITY numeric(18,4),
    UNIT citext,
    RATE numeric(18,4),
    DISC_PER numeric(18,4) default 0,
    GST_PER numeric(18,4) default 0,
    CESS_PER numeric(18,4) default 0,
    AMOUNT numeric(18,4)
);
-- A new quotation's number is the next of its company and fiscal year.
create or replace function ELMEVEX_CRM_Quotation_No() returns trigger language plpgsql as $$
begin
    if coalesce(new.QUOTATION_NO, 0) = 0 then
        select coalesce(max(QUOTATION_NO), 0) + 1 into new.QUOTATION_NO from ELMEVEX_CRM_QUOTATION_HEADER
         where Company_Id = new.Company_Id and FISCAL_YEAR is not distinct from new.FISCAL_YEAR;
    end if;
    return new;
end $$;
drop trigger if exists ELMEVEX_CRM_Quotation_No on ELMEVEX_CRM_QUOTATION_HEADER;
create trigger ELMEVEX_CRM_Quotation_No before insert on ELMEVEX_CRM_QUOTATION_HEADER for each row execute function ELMEVEX_CRM_Quotation_No();
-- Follow-ups of the CRM quotations (FormFollowUp: QutotationFollowUpSave, QUOTATIONFollowUpDelete).
create table if not exists ELMEVEX_CRM_QUOTATION_FOLLOWUP (
    FOLLOWUP_ID bigint primary key,
    QUOTATION_ID bigint,
    COMPANY_ID bigint,
    FOLLOWUP_DATE timestamp,
    NEXT_FOLLOWUP_DATE timestamp,
    REMARKS citext,
    QUOTATION_STATUS citext,
    Created_By bigint
);

-- CRM schedules: CRM > Calendar Schedule (FormCRMCalendarReminder) stores a customer's call-back
-- (USP_CRM_CALENDAR_SAVE); CRM > Schedule Reminder (FormCRMReminderold) lists the day's ones (USP_CRM_REMINDER_ALERT);
-- CRM > CRM Dashboard (CRMDashboard) counts them with the cold calls, enquiries and quotations (USP_CRM_DASHBOARD).
create table if not exists ELMEVEX_CRM_SCHEDULE (
    SCHEDULE_ID bigint primary key,
    COMPANY_ID bigint,
    BRANCH_ID bigint,
    CUSTOMER_NAME citext,
    CONTACT_PERSON citext,
    PHONE citext,
    MOBILE citext,
    REMARKS citext,
    REMINDER_DATE timestamp,
    REMINDER_TIME citext,
    CREATED_BY bigint
);

-- E-debit note generate (SalesEwayGenerateReport, Tag EDebitNote; InvType DBN in TBL_SALES_E_Invoice_E_WAY).
-- The debit note's own e-invoice mark (as the credit note's CN_Einvoice_Staus) and its cancellation.
alter table ELMEVEX_DEBIT_NOTE_HEADER add column if not exists DN_Einvoice_Staus citext default 'N',
    add column if not exists Cancellation citext default 'N';
-- A debit note's answer that brings an IRN (a successful one) marks the debit note e-invoiced.
create or replace function debit_note_einvoice_status() returns trigger language plpgsql as $$
begin
    update ELMEVEX_DEBIT_NOTE_HEADER set DN_Einvoice_Staus = 'Y' where Debit_Note_Id = new.SalesBillId;
    return null;
end $$;
create or replace trigger TBL_SALES_E_Invoice_E_WAY_DN after insert or update on TBL_SALES_E_Invoice_E_WAY for each row
    when (new.InvType = 'DBN' and coalesce(new.Irn, '') <> '' and coalesce(new.Optype, 'Success') = 'Success')
    execute function debit_note_einvoice_status();

-- Report Scheduler schedules (frmReportScheduler, ReportSchedularSave).
create table if not exists ELMEVEX_Report_Schedular (Schedule_Id bigint primary key, Report_Name citext, Frequency citext,
    Schedule_Time citext, Email_Id citext, Company_Id bigint);
