-- First-start data: one company, its head-office branch, the current fiscal year (in the parameter
-- rows), the admin user (code admin, password admin) with every menu right, and parameters.
-- Loaded on every setup.sh run: rows are added only where missing, so later edits stay.

insert into ELMEVEX_COMPANY_MST (Company_Id, Company_Code, Company_Name, Contact_Person, Address1, Address2, City,
    Zip_Code, State, StateCode, StateId, Country, EmailId, SMTPServer, SMTPPort, SSLRequired, TNGST, Bank_Id, Banner, Active, Default_Company)
values (1, '1', 'Demo Trading Company', 'Administrator', '12 Main Road', 'Industrial Estate', 'Chennai',
    '600032', 'Tamil Nadu', '33', 4, 'India', 'accounts@example.com', 'localhost', 25, 'false', '33AAAAA0000A1Z5', 0, '', 'Y', 'Y')
on conflict do nothing;
-- The screens read the company code as a number (Masters > Company): a database seeded before with the code DTC gets 1.
update ELMEVEX_COMPANY_MST set Company_Code = '1' where Company_Id = 1 and Company_Code = 'DTC';
-- StateId is the state's place in StateMst by name (Tamil Nadu: 4 of the five below), as Masters > Company saves it and the
-- dispatch details select by it: a database seeded before with 0 gets 4.
update ELMEVEX_COMPANY_MST set StateId = 4 where Company_Id = 1 and StateId = 0 and State = 'Tamil Nadu';

insert into ELMEVEX_COMPANY_BRANCH (Branch_Id, Branch_Name, Head_Office, Company_Id, Contact_Person, Address1, Address2,
    Area_Code, City, Zip_Code, State, Country, Phone, Fax, EmailId, VAT_No, Active, banner, website, prefix, remark,
    mobileno, rfax, StateCode, StateId, issuedate, expirydate)
values (1, 'Head Office', 'Y', 1, 'Administrator', '12 Main Road', 'Industrial Estate',
    '044', 'Chennai', '600032', 'Tamil Nadu', 'India', '', '', 'accounts@example.com', '', 'Y', '', '', '', '',
    '', '', '33', 33, current_date, current_date)
on conflict do nothing;
-- The branch help takes every column as text, as Masters > Company Branch saves a new branch (both dates today):
-- a database seeded before with no dates gets today.
update ELMEVEX_COMPANY_BRANCH set issuedate = current_date, expirydate = current_date where Branch_Id = 1 and issuedate is null and expirydate is null;

-- The password is stored as userpasswlogin.SimpleEnryptandDecrypt writes it: each character code
-- below 256 with its top bit flipped.
insert into ELMEVEX_User_Mst (User_Id, User_Code, User_Name, Password, Department, Designation, EmailId, PhoneNo, MobileNo,
    User_Active, Special_User, SalesMan, Customer_Log, Branch_Log, AdminUser, Auth_User, Trans_Alert_Reqd,
    SalesInvAlert, PaymentFollowUpAlert, Credit_Access, Credit_Password, Created_By, Modify_By)
select 1, 'admin', 'Administrator',
    (select string_agg(chr(ascii(c) # 128), '' order by i) from unnest(string_to_array('admin', null)) with ordinality as t(c, i)),
    '', '', '', '', '', 'Y', 'Y', 'N', 'N', 'Y', 'Y', 'Y', 'N', 'N', 'N', 'Y', '', 1, 1
on conflict do nothing;

insert into tblUserMst (UserID, UserCode, UserName, Dept, Logged) values (1, 'admin', 'Administrator', '', 0)
on conflict do nothing;

-- Company row (Branch_ID 0) and head-office row; FinYear is the current Indian fiscal year
-- (April to March) at the first start.
insert into ELMEVEX_PARAMETERS_MST (Company_Id, Branch_ID, FinYear, helptype, IncPDC, With_Inventory, ProductCodeRequired,
    ChkOnlinePo, CRMReqd, BranchAddressRequiredforPrint, ALERTCRM, alertPDC, WithODC, ThreedigitsReqinSales,
    SingleProductHlp, Signature_Required, SalesBillBasedStockUpdate, Report_Right_Header, Report_Left_Header,
    Report_Center_Header, PrintFormat, Prefix, PI_No_Required, OtherDescRequiredForPrint, NegativeDelaydaysreq,
    IsStockApplicable, Invoice_Signature_Required, Invoice_No_Of_Copies, InvoiceNewFormat_Required, Exceed_Days, Etype,
    DirectPrintSales, Dateandtimereq_Print, DCPendingForPIRequired, Contact_Not_Req_SI, Chkimgseal, ChkCompanylogo,
    BannerImg, BankQrReq, AddressReq, VatLedAuto)
select 1, b.Branch_ID, extract(year from current_date - interval '3 months')::integer, 'S', 'N', 'Y', 'N',
    'N', 'N', 'N', 'N', 'N', 'N', 'N',
    'N', 'N', 'Y', '', '',
    '', 'One', '', 'N', 'N', 'N',
    'Y', 'N', 1, 'N', 30, '',
    'N', 'N', 'N', 'N', 'N', 'N',
    'N', 'N', 'Y', 'Y'
from (values (0), (1)) as b(Branch_ID)
on conflict do nothing;

insert into ELMEVEX_USER_PARAMETERS_MST (Company_Id, Branch_ID, User_Id)
select 1, 1, 1 where not exists (select 1 from ELMEVEX_USER_PARAMETERS_MST);

-- The HSN service's list (its stand-in's table): none imported yet, so the first start offers them.
insert into HSN_Service_List (HSNCode, Description, createdDate) values
    ('8471', 'Automatic data processing machines and units thereof', '2024-04-01'),
    ('8517', 'Telephone sets and other apparatus for the transmission or reception of voice, images or data', '2024-04-01'),
    ('998314', 'Information technology design and development services', '2024-07-15')
on conflict do nothing;

insert into ELMEVEX_DECIMAL_PARAMETERS (Str, Value) values ('Decimal', 2), ('Update', 0) on conflict do nothing;

-- Admin rights: one row per menu name set on the main window's menu items (the MenuName values in
-- the MdiMain designer files), everything enabled, product T.
insert into tblUserRights (UserId, MenuName, Enable, Visible, New, Edit, Del, Search, Cancel, SlNo, Print, Save, Product,
    DisplayName, ModifyId)
select 1, m.MenuName, 'Y', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y', m.SlNo, 'Y', 'Y', 'T', m.DisplayName, 1
from (values
    (1, 'MenuItemApproval', 'Approvals'), (2, 'MenuItemQuotationApproval', 'Quotation Approval'),
    (3, 'MenuItemSalesOrderApproval', 'Sales Order Approval'),
    (4, 'MenuItemPaymentReqApproval', 'Payment Request Approval'),
    (5, 'MenuItemCreditNoteApproval', 'Credit Note Approval'),
    (6, 'MenuItemDebitNoteApproval', 'Debit Note Approval'),
    (7, 'MnuPurOrderApproval', 'Purchase Order Approval'), (8, 'MnuSalesApproval', 'Sales Invoice Approval'),
    (9, 'MnuCusAprv', 'Customer PO Acceptance'), (10, 'MenuItemReport', 'Reports'),
    (11, 'MenuItemPurchaseMIS', 'Purchase'), (12, 'MenuItemPurchaseOrderStatus', 'Purchase Order Status'),
    (13, 'MenuItemPurchaseOrderReport', 'Purchase Order'), (14, 'MnuPurchaseRegister', 'Purchase Register'),
    (15, 'MnuMnthWisePurchase', 'Month Wise Purchase Register'),
    (16, 'MenuItemSupplierwiseItemPurchase', 'Supplier Wise Item Purchase'),
    (17, 'MenuItemOutstandingPayments', 'Outstanding Payment'),
    (18, 'MenuItemSupOutBillWise', 'Outstanding Bill Wise'),
    (19, 'MenuItemSupplierInvoiceAgeing', 'Supplier Invoice Ageing'),
    (20, 'MenuHSNSum', 'HSN/SAC  summary Report'), (21, 'MenuItemPurchaseSalesReport', 'Sales'),
    (22, 'MnuSOStatus', 'Sales Order Status'), (23, 'MenuItemSalesOrderReport', 'Sales Order Tracking'),
    (24, 'MenuItemSalesRegister', 'Sales Register'),
    (25, 'MenuItemMonthWiseSalesRegister', 'Month Wise Sales Register'),
    (26, 'MenuItemMonthWiseSalesRegisterWithoutReceipt', 'Month Wise Sales Register-Without Receipt'),
    (27, 'MnuMonthwiseProfitLoss', 'Month Wise Pofit  Loss'),
    (28, 'MnuProfitLossReport', 'Bill wise Profit Loss'),
    (29, 'MenuItemCustOutBillWise', 'Outstanding Bill Wise'),
    (30, 'MenuItemItemWiseProfitReport', 'Item Wise Gross Profit Report'),
    (31, 'MenuItemOutstandingReceipts', 'Customer Outstanding'),
    (32, 'MenuItemFastMovingItem', 'Fast Moving Item'),
    (33, 'MenuItemCustomerItemDetail', 'Customer Item Detail'),
    (34, 'MenuChartReport', 'Category Wise  Sales'),
    (35, 'MnuCategorywiseReport', 'Category Monthly Wise sales Report'),
    (36, 'MenuItemInvoiceAgeing', 'Customer Invoice Ageing'), (37, 'MnuCustPrLs', 'Customer Profit  Loss'),
    (38, 'mnuHSNSACsummaryReport', 'HSN/SAC  summary Report'), (39, 'MnuPendingInvoice', 'Pending Invoice'),
    (40, 'MnuCustomerWiseSales', 'Customer Wise Item Sales'),
    (41, 'MnuCustomerWiseBillDetails', 'Customer Wise Bill Details'),
    (42, 'MnuItemZeroSales', 'ZeroSalesCustomer'), (43, 'MnuItemSalesPrint', 'Sales Bill Print'),
    (44, 'MenuItemQuotationReport', 'Quotation Report'),
    (45, 'MnuitemPrpductwisetracking', 'Item Wise Tracking'),
    (46, 'MenuItemMaterialIssueReport', 'Item Issue Report'),
    (47, 'MenuItemBranchwiseStock', 'Warehouse wise Stock'),
    (48, 'MenuItemItemwiseStock', 'Item wise Stock'), (49, 'MenuItemItemLedger', 'Item Ledger'),
    (50, 'MenuItemStockDetail', 'Item Stock Report'), (51, 'MenuItemItemStockValue', 'Item Stock Value'),
    (52, 'MenuItemAll', 'Delivery Note Report'), (53, 'MnuMatReciptDtl', 'Item Detail Report'),
    (54, 'MnuPendingRep', 'Pending Receipt Report'),
    (55, 'MenuItemItemWiseLedgerReport', 'Item Wise Ledger Report'),
    (56, 'MnubillwiseItemDtls', 'Bill Wise Item Details'),
    (57, 'MenuItemStatementOfAccounts', 'Statement of Accounts'), (58, 'MenuItemAccCustomer', 'Customer'),
    (59, 'MenuItemAccSupplier', 'Supplier'), (60, 'MenuItemOutstandingSummary', 'Outstanding Summary'),
    (61, 'MenuItemOutCustomer', 'Receivable'), (62, 'MenuItemOutSupplier', 'Payable'),
    (63, 'MenuItemCreditDebitReport', 'Credit  Debit Report'),
    (64, 'MenuItemLoginHistory', 'Log In  Log Out History'),
    (65, 'mnuTLES', 'Trade License Expiry Status'), (66, 'MnuTrackProduct', 'Track Product'),
    (67, 'Menudis', 'Dispatch Status'), (68, 'MenuPriceList', 'Price List'),
    (69, 'MenuUpdateEWayBillResponse', 'Update E Way Bill Response'),
    (70, 'MenuUpdateEwayDetailsPortal', 'Update Part-B / Vehicle'), (71, 'MenuItemutil', 'Utility'),
    (72, 'MenuItemBackup', 'Backup Database'), (73, 'MenuItemRestoreDB', 'Restore Database'),
    (74, 'MenuItemCalculator', 'Calculator'), (75, 'MenuItemImportMasters', 'Import Masters'),
    (76, 'MnuShortcuts', 'Configure Menu Shortcuts'), (77, 'MenuItemReportScheduler', 'Report Scheduler'),
    (78, 'Menupayroll', 'GST Upload'), (79, 'MenuItemMailLogStatus', 'Mail Log Status'),
    (80, 'MenuItemHSNImportReport', 'HSN/SAC Import'),
    (81, 'MenuItemFiscalYearUpdate', 'Fiscal Year Update'), (82, 'MenuItemHelp', 'Help'),
    (83, 'MenuItemUserGuide', 'User Guide'), (84, 'MenuItemContactUs', 'Contact Us'),
    (85, 'MenuItemAdmin', 'Admin'), (86, 'MenuItemControlCenter', 'Control Center'),
    (87, 'MenuItemNewUser', 'User Registration'), (88, 'MenuCustomerReg', 'Customer User Registration'),
    (89, 'MenuItemFormPaymentFollowUp', 'Payment FollowUp'), (90, 'MenuItemAccounts', 'Accounts'),
    (91, 'MenuItemPaymentReceipt', 'Receipt'), (92, 'MenuItemAccPayment', 'Payment'),
    (93, 'MenuItemItemReturnfromcus', 'Credit Note'), (94, 'MenuItemMaterialReturn', 'Debit Note'),
    (95, 'MnuContra', 'Contra'), (96, 'MenuItemJournal', 'Journal Voucher'),
    (97, 'MenuItemCreditNote', 'Credit Note (A)'), (98, 'MenuItemDebitNote', 'Debit Note (A)'),
    (99, 'MenuItemBankReconsciliation', 'Bank Reconciliation'), (100, 'MenuItemAccReports', 'Reports'),
    (101, 'MenuItemUserRights', 'User Privileges'), (102, 'MnuChgPwrd', 'Change Password'),
    (103, 'MenuItemTermsAndCondition', 'Terms and Condition'), (104, 'MenuItemLogOff', 'Log Off'),
    (105, 'MenuItemUpdateCustomerStatus', 'Update Customer Status'), (106, 'MnuExecuteQry', 'Execute Query'),
    (107, 'MnuUpdateDeviceid', 'Update Device ID'), (108, 'MnuDelHis', 'Delete History'),
    (109, 'MnuItemContractDetails', 'Contract Details'), (110, 'MenuApiConfig', 'API Config'),
    (111, 'MenuItemUserControlCenter', 'User Control Center'), (112, 'MnuDayBookReport', 'Day Book'),
    (113, 'MnuItemAccoutsBook', 'Account Book'), (114, 'MenuItemAccLedgerReport', 'Ledger Report'),
    (115, 'MenuItemTrialBalanceReport', 'Trial Balance'), (116, 'MnuBalanceSheet', 'Balance Sheet'),
    (117, 'MnuAccProfitLossReport', 'Profit  Loss'), (118, 'MenuItemCashFlowReport', 'Cash Flow'),
    (119, 'MenuItemFundFlowReport', 'Fund Flow'), (120, 'MenuItemPDCStatus', 'PDC Status'),
    (121, 'MnuLineBalance', 'Ledger Balance Detail'),
    (122, 'MenuItemBankRegister', 'Payment/Receipt Register'),
    (123, 'MenuItemReceiptRegister', 'Receipt Register'), (124, 'MenuItemMaster', 'Masters'),
    (125, 'MenuItemCompany', 'Company'), (126, 'MenuItemCompanyLog', 'Company Log'),
    (127, 'MenuItemBranch', 'Company Branch'), (128, 'MenuItemBranchLog', 'Branch Log'),
    (129, 'MenuItemDepartment', 'Department'), (130, 'MenuItemDesignation', 'Designation'),
    (131, 'MenuItemCurrency', 'Currency'), (132, 'MenuItemTax', 'Tax'), (133, 'MenuItemUOM', 'UOM'),
    (134, 'MenuItemBrand', 'Brand'), (135, 'MenuItemProductCategory', 'Product Category'),
    (136, 'MenuItemProductDetail', 'Product Detail'), (137, 'MenuItemPaymentRegister', 'Payment Register'),
    (138, 'MnuVATReturns', 'VAT Returns'), (139, 'MnuExpenseReport', 'Expense Report'),
    (140, 'MnuGSTRReport', 'GSTR 2 (Purchase)'), (141, 'MnuGSTR1Report', 'GSTR 1 (Sales)'),
    (142, 'MnuVatRegister', 'GST Register'), (143, 'MnuVatPR', 'GST Purchase Register'),
    (144, 'MnuVAT_SR', 'GST Sales Register'), (145, 'MnuSRR', 'Credit Note Register'),
    (146, 'MnuPRR', 'Debit Note Register'), (147, 'MnuJRR', 'Journal Register'),
    (148, 'MnuLedgerGroupwiseReport', 'Ledger Group Wise Report'),
    (149, 'MenuItemProductPriceUpdate', 'Product Price Update'), (150, 'MenuItemMOQ', 'MOQ'),
    (151, 'MenuItemCustomerBranch', 'Customer Branch'), (152, 'MenuItemCustomerLog', 'Customer Log'),
    (153, 'MenuItemTemplate', 'Mail Template'), (154, 'MenuItemPromotional', 'Promotional Mail'),
    (155, 'MenuItemSalesManMaster', 'Sales Man Commission'), (156, 'MenuItemGroup', 'Accounts Group'),
    (157, 'MenuItemDealerCommission', 'Dealer Commission'), (158, 'MenuItemCustomer', 'General Ledger'),
    (159, 'MnuCusMaster', 'Customer Master'), (160, 'MnuSuppMaster', 'Supplier Master'),
    (161, 'MnuInvdetails', 'Invoice wise Detail'),
    (162, 'MenuItemCustomerOutstandingForPaymentFollowup', 'Customer Outstanding For Payment Followup'),
    (163, 'MenuItemCustomerOutstandingForPaymentDetails', 'Customer Outstanding For Payment Details'),
    (164, 'MenuItemInventoryReport', 'Inventory'), (165, 'MenuItemPendingDC', 'Delivery Challan Report'),
    (166, 'MenuItemDOAll', 'All'), (167, 'MenuItemPendingDO', 'Pending DC'),
    (168, 'MenuItemMRNReport', 'Item Receipt Report'), (169, 'MenuItemMaterialReturnReport', 'Item Return'),
    (170, 'MenuItemMaterialTransferRecReport', 'Item Transfer Receipt'),
    (171, 'MenuItemOPBranchWise', 'Opening Stock Quantity'),
    (172, 'MenuItemOpeningSerial', 'Opening Serial No'), (173, 'MnuWarehouse', 'Warehouse'),
    (174, 'MnuBundleMst', 'Bundle Master'), (175, 'MnuCity', 'City Master'),
    (176, 'MenuItemInvoiceAgeSlab', 'Invoice Ageing Slab'),
    (177, 'MenuItemCollectionSlip', 'Collection Slip'),
    (178, 'MenuItemUpdateCustomerMaster', 'Update Customer Master'),
    (179, 'MnuCustomerdetailupdate', 'Ledger List Detail'),
    (180, 'MenuItemTransporterMaster', 'Transporter Master'), (181, 'MenuItemDriverMaster', 'Driver Master'),
    (182, 'MenuItemFormSalesEventMaster', 'Event Master'),
    (183, 'Mnuitemcontractdetailsrpt', 'Contract Details Report'),
    (184, 'MenuItemEInvoiceLogDetail', 'API Response Log'),
    (185, 'MenuItemCustomBillPrint', 'Custom Bill Print'), (186, 'MnuDashboard', 'Dashboards'),
    (187, 'MnuTest', 'Main Dashboard'), (188, 'MenuItemCRM', 'CRM'),
    (189, 'MenuItemCRMEventMaster', 'Event Master'), (190, 'MenuItemColdCall', 'Cold Call'),
    (191, 'MenuItemEnquiry', 'Enquiry'), (192, 'MenuItemEnquiryQuotation', 'Quotation'),
    (193, 'MenuItemFollowUp', 'Follow Up'), (194, 'MenuItemEnquiryTracking', 'Enquiry Tracking'),
    (195, 'MenuItemGSTLimitationForEwayBill', 'GST Limitation For Eway Bill'),
    (196, 'MenuItemTransaction', 'Purchase'), (197, 'MenuItemPurchaseOrder', 'Purchase Order'),
    (198, 'MenuItemPurchaseBill', 'Purchase Invoice'), (199, 'MenuItemPaymentRequest', 'Payment Request'),
    (200, 'MenuItemInventory', 'Inventory'), (201, 'MenuItemMaterialReceipt', 'Item Receipt'),
    (202, 'MenuItemTransfer', 'ItemTransfer To Warehouse'),
    (203, 'MenuItemTransferReceipt', 'Item Transfer Receipt'),
    (204, 'MenuItemDeliveryChallan', 'Delivery Challan'),
    (205, 'MenuItemDCCancellation', 'Delivery Note Cancel'),
    (206, 'MenuItemDCReturn', 'Delivery Note Return Receipt'), (207, 'MenuItemSales', 'Sales'),
    (208, 'MnuUpdatedintally', 'Updated in Tally'), (209, 'MenuItemPromotionalMail', 'Email to Customer'),
    (210, 'MenuItemQuotation', 'Quotation'), (211, 'MenuItemSalesBill', 'Sales Invoice'),
    (212, 'MenuItemInvoiceCancellation', 'Sales Bill Cancel'), (213, 'MenuItemSalesOrder', 'Sales Order'),
    (214, 'MenuItemSalesOrderClose', 'Sales Order Close'),
    (215, 'MenuItemStockReceonciliation', 'Stock Reconciliation'),
    (216, 'MenuItemMaterialTransferReport', 'Item Transfer'),
    (217, 'MenuItemCRMCalendarReminder', 'Calendar Schedule'),
    (218, 'MenuItemLedgerGrp', 'Ledger Group Report'), (219, 'MnuVATExpenseReport', 'GST Expense Report'),
    (220, 'MenuItemScheduleReminder', 'Schedule Reminder'),
    (221, 'MenuItemGSTRB2BSummary', 'GSTR B2B Summary (Sales)'),
    (222, 'MenuItemB2CSummary', 'GSTR B2C Summary (Sales)'),
    (223, 'MenuItemGSTRBuyerReport', 'GSTR Buyer Report'),
    (224, 'MenuItemGSTRSellerReport', 'GSTR Seller Report'), (225, 'Mnueinvoice', 'E invoice Generate'),
    (226, 'MnuEway', 'Eway Bill Generate'), (227, 'MnuCrNote', 'E-Credit Note Generate'),
    (228, 'MnuDebitNote', 'Debit Note Generate'), (229, 'MenuEwbDetails', 'Update Ewaybill Details'),
    (230, 'MnuEwayDC', 'Eway Bill Generate-DC'), (231, 'MnuDispatch', 'Dispatch Advice'),
    (232, 'MnuDelivaryNfy', 'Delivery Notification'), (233, 'MnuPI', 'Proforma Invoice'),
    (234, 'MenuItemSalesUploadCusPortal', 'Sales Upload In Customer Portal'),
    (235, 'MenuItemGSTREXPORT', 'GSTR EXPORT'),
    (236, 'MenuItemExporttoExcelGSTR1', 'Export to Excel GSTR 1'),
    (237, 'MenuItemExportExcelGSTR2A', 'Export to Excel GSTR 2A'),
    (238, 'MenuItemExportExcelGSTR2B', 'Export to Excel GSTR 2B'),
    (239, 'MnuExportExcel', 'Export to Excel GSTR 1'), (240, 'MnuPromotional', 'Promotional to Customer'),
    (241, 'MnuCRMDashboard', 'CRM Dashboard'), (242, 'MnuEinvitems', 'Gst Process'),
    (243, 'MenuUpdateEInvoiceResponse', 'Update E Invoice Response'), (244, 'MenuItemExit', 'Exit')
) as m(SlNo, MenuName, DisplayName)
where not exists (select 1 from tblUserRights as r where r.UserId = 1 and r.Product = 'T' and r.MenuName = m.MenuName);

-- States and countries for the ledgers, and the groups customers and suppliers are saved under.
insert into tblCountryMst (CountryId, Country, Curr, Symbol, Exchange, IntegerPart, RealPart)
    select 1, 'India', 'INR', 'Rs', 1, 'Rupees', 'Paise' where not exists (select 1 from tblCountryMst);
insert into StateMst (StateId, StateName, StateCode)
    select * from (values (1, 'Delhi', '07'), (2, 'Maharashtra', '27'), (3, 'Karnataka', '29'), (4, 'Kerala', '32'),
                          (5, 'Tamil Nadu', '33')) v(a, b, c) where not exists (select 1 from StateMst);
-- The groups the customer and supplier modes save their ledgers under (the helps filter on these names), under the
-- ids the code names (Sundry Debtors 27: FormDCReport, FormItemWiselastsales; Sundry Creditors 23: FormGSTR).
insert into ELMEVEX_ACCGROUP_MST (Group_Id, GroupName, Under_Group_Id, Active)
    select i, g, 0, 'Y' from (values (27, 'Sundry Debtors'), (23, 'Sundry Creditors')) v(i, g)
    where not exists (select 1 from ELMEVEX_ACCGROUP_MST where GroupName = v.g or Group_Id = v.i);
insert into ELMEVEX_ACCGROUP_MST (Group_Id, GroupName, Under_Group_Id, Active)
    select (select coalesce(max(Group_Id), 0) from ELMEVEX_ACCGROUP_MST) + row_number() over (), g, 0, 'Y'
    from (values ('Purchase Accounts')) v(g)
    where not exists (select 1 from ELMEVEX_ACCGROUP_MST where GroupName = v.g);
-- The ledger the purchase bill and debit note postings take (View_Acc_Ledger, return_note_post, credit_debit_note_post: the first
-- ledger of group 'Purchase Accounts'), for every company, as the General Ledger screen saves one (texts '', numbers 0).
insert into ELMEVEX_CUSTOMER_MST
select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%'
        then to_jsonb(current_date) when data_type in ('USER-DEFINED', 'text') then '""'::jsonb else '0'::jsonb end)
          from information_schema.columns where table_name = 'elmevex_customer_mst')
     || jsonb_build_object('customer_id', (select coalesce(max(Customer_Id), 0) + 1 from ELMEVEX_CUSTOMER_MST),
        'customer_name', 'Purchase Accounts', 'company_id', 1, 'common', 1, 'active', 'Y', 'openbaltype', 'Dr',
        'group_id', G.Group_Id))).*
  from ELMEVEX_ACCGROUP_MST G
 where G.GroupName = 'Purchase Accounts'
   and not exists (select 1 from ELMEVEX_CUSTOMER_MST C where C.Group_Id = G.Group_Id);

-- The e-invoice and e-way bill portals (host stand-ins PortalEInvoice.vb, PortalEway.vb) for
-- company 1, branch 1, environment SANDBOX (the Etype parameter).
update ELMEVEX_PARAMETERS_MST set Etype = 'SANDBOX' where coalesce(Etype, '') = '';
insert into TblApiConfig (AId, CompanyID, BranchID, USERName, Password, BillType, Productiontype, URL, CustomerCode, APIId, APISecret)
select (select coalesce(max(AId), 0) from TblApiConfig) + row_number() over (), 1, 1, 'demo', 'demo', B, 'SANDBOX',
       'http://localhost:1133/portal/' || P, 'C001', 'demo-api', 'demo-secret'
  from (values ('Einvoice', 'einvoice/generate'), ('ECancel', 'einvoice/cancel'), ('Ewaybill', 'ewaybill/generate'),
               ('Ewaycancel', 'ewaybill/cancel'), ('IRNEway', 'ewaybill/irn'), ('IRNEwayCancel', 'ewaybill/irncancel'),
               ('UpEwaybill', 'ewaybill/vehicle')) as v (B, P)
 where not exists (select 1 from TblApiConfig where BillType = v.B and CompanyID = 1 and BranchID = 1 and Productiontype = 'SANDBOX');
update ELMEVEX_COMPANY_MST set E_invoice_username = 'demo', E_invoice_password = 'demo' where Company_Id = 1 and coalesce(E_invoice_username, '') = '';

-- The users each company is open to (the company helps join TBl_Companylog_Dtl; the Company Log screen keeps it).
insert into TBl_Companylog_Dtl (Company_Id, UserId)
select c.Company_Id, u.User_Id from ELMEVEX_COMPANY_MST c, ELMEVEX_User_Mst u
 where not exists (select 1 from TBl_Companylog_Dtl d where d.Company_Id = c.Company_Id and d.UserId = u.User_Id);
