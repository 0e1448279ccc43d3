' Holds the session state shared by the desktop screens (user, company, branch, selected record
' ids, configuration DataSets) and the helpers they call for queries, toolbars, grids, key
' filtering and reports. Server data arrives as XML from WovenService's ExecuteQuery or
' FillDatasetFromProcedure. cnvtToDs turns each run of same-named child elements into a DataTable
' of string columns. GetDataSet converts a reply string; GetDSet and ExecuateQuery also make the
' call, and ExecuateQuery alone catches failures and returns an empty DataSet. RetUser fills
' gblUserDet and the user fields, while RetParmeter and RetUserParameter reload the configuration
' sets. RupeeInWord builds amounts in words through private working fields it shares with
' thousand, hundrd, figunit and words1 to words3, and Option Strict Off lets grids, event
' arguments and senders be used late-bound.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml
Imports AxFPUSpreadADO
Imports FPUSpreadADO
Imports ELMEVEX.WovenServ
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.VisualBasic.Compatibility.VB6

Namespace ELMEVEX
''' <summary>
''' Being a Module, every member is shared: one copy of each field exists for the whole process. A
''' value set by one screen, such as a selected id, a search text or RepResult, is what the next
''' reader sees until something overwrites it.
''' </summary>
Public Module modCommon

    ''' <summary>
    ''' Report_Process reads this to choose between sending a Crystal report to the printer,
    ''' previewing it, or doing nothing. Report_Process does not reset it, so the last choice stays
    ''' in force for later calls.
    ''' </summary>
    Public RepResult As Result
    Public GblConnectDB_Bhouse As Boolean
    ''' <summary>
    ''' The values are explicitly 0, 1 and 2. A field of this type that was never assigned holds 0,
    ''' which is Cancel, so Report_Process then does nothing.
    ''' </summary>
    Public Enum Result
        Cancel = 0
        Print = 1
        Preview = 2
    End Enum
    Public gblUserId As Integer
    Public gblLogId As Long
    Public gblBranchId As Long
    Public gblUserName As String
    Public gblPassword As String
    ''' <summary>
    ''' RetUser copies this and the three fields below it from the same-named user columns, trimmed.
    ''' Unlike gblPassword, they are not cleared before the lookup, so after a failed lookup they
    ''' still hold the previous user's values.
    ''' </summary>
    Public gblAuth_User As String
    Public gblTrans_Alert_Reqd As String
    Public SalesInvAlert As String
    Public PaymentFollowUpAlert As String
    Public Credit_Access As String
    Public Conditions As String
    Public Conditions_ONACCO As String
    Public Conditions_CUSID As String
    Public ToDate As String
    Public CreditDays As String
    Public FormName As String
    Public gblCompId As Long
    Public gDate As String
    Public gblFiscalYear As String
    ''' <summary>
    ''' These structures come from clsGblSearch and are shared by all screens. gblCompDet.CompanyId
    ''' is HTMLPageHeader's default company, gblCompDet.Company is VoucherPrint's CompanyName
    ''' parameter, and gblUserDet is filled by RetUser.
    ''' </summary>
    Public gblBranchDet As clsGblSearch.ELMEVEX_CompanyBranchType
    Public gblWareHouseDet As clsGblSearch.ELMEVEX_WarehouseType
    Public gblCompDet As clsGblSearch.CompanyType
    Public gblUnitDet As clsGblSearch.FabPurUnitType
    Public gblUserDet As clsGblSearch.UserType
    Public gblStruct As clsGblSearch.GeneralStruc
    Public Frm_Re_Name As Form
    ''' <summary>
    ''' CommonSettings sets this and txtFont. The colour is kept as an OLE integer built with RGB,
    ''' so a control needs ColorTranslator.FromOle before it can use it.
    ''' </summary>
    Public lblForeColor As Integer
    Public txtFont As Font
    Public gblCommonno As Long
    Public gblPoNo As Long
    Public Qid As Long
    Public GroupFromDate As String
    Public GroupToDate As String
    Public CurId_PR As Long
    Public Curr_PR As String
    Public SuppName_PR As String
    Public SuppCode_PR As String
    Public PI_Id As Long
    Public SuppId_PR As Long
    Public PORecId_PR As Long
    Public CurExRate_PR As Double
    Public IRsuppiler As String
    Public IRSuppiler_Id As Long
    Public Oid As Long
    Public Cod As Long
    Public Did As Long
    Public Eid As Long
    Public SO_Id As Long
    Public gblPotype As String
    Public gblPurType As String
    Public DCId As Integer
    Public Trans_SalesId As Integer
    Public Trans_PurcahseId As Integer
    Public CallType As String
    Public SalesId As String
    Public ReId As Long
    Public gblEnqId As Long
    Public gblcoldcallid As Long
    Public gblEnqQuotation As Long
    Public SfrmName As System.Windows.Forms.Form
    Public gblBlnSampView As Boolean
    Public gblBlnPAtView As Boolean
    Public gblBlnCostview As Boolean
    Public gblBlnEnqView As Boolean
    Public gblblnPOView As Boolean
    Public SelectedId As String
    Public SelectType As String
    Public Selectindex As String
    Public searchtext As String

    '*******PICTURE Variables
    Public PicDs As DataSet
    ''' <summary>
    ''' CreateXMlFile builds PicDs, PicDt and PicDr as a one-row table, and UpdateXMlFile edits that
    ''' same row through PicDr. CreateXMlFile must therefore run first, or PicDr is Nothing.
    ''' </summary>
    Public PicDt As DataTable
    Public PicDr As DataRow

    ''' <summary>
    ''' A single shared set of report filter values, all kept as strings. As a module field of
    ''' structure type it always exists, and each member stays Nothing until assigned.
    ''' </summary>
    Public ovs As OverallStatusHeaderDetails
    Public Structure OverallStatusHeaderDetails
        Public Buyer As String
        Public season As String
        Public style As String
        Public division As String
        Public ipono As String
        Public basedon As String
        Public fromdt As String
        Public todt As String
        Public closed As String
        Public cancelled As String
        Public reportclassify As String
        Public User As String
        Public TrackNo As String
        Public TrackName As String
        Public CPGroup As String
    End Structure
    Public DblDBMaxDate As Long = 2079
    Public AttachmentDs As New DataSet

    ''' <summary>
    ''' The ReportFilePath setting is read once, when the module is first used. The three fields
    ''' below add a backslash and a fixed file name to the same setting, so changing the setting at
    ''' run time does not move them.
    ''' </summary>
    Public HtmlFilePath_For_Write As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath")
    Public HtmlFilePath_For_Write_FileName As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath") + "\DetailReport.html"
    Public HtmlFilePath_For_Write_Summary_FileName As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath") + "\SummaryReport.html"
    Public HtmlFilePath_For_Write_Log As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath") + "\log.text"
    Public gblAdminUser As String = "N"
    ''' <summary>
    ''' Both folders lie under the executable's folder. CheckFolder_Pdf creates pdf_Directory when
    ''' it is missing.
    ''' </summary>
    Public pdf_Directory As String = System.Windows.Forms.Application.StartupPath & "\TARGETPdf"
    Public ExportPdfDirectory As String = System.Windows.Forms.Application.StartupPath & "\ExportPDF"
    Public gblReportFooter As String = "Empowered By Target Product of RaldeVel"
    ''' <summary>
    ''' ShowError replaces this with a new ErrorProvider on every call. Only one provider exists at
    ''' a time, so a new error message removes the icon of the previous one.
    ''' </summary>
    Public gblErrCont As New ErrorProvider
    Public Frm_Re As Boolean = False

    ''' <summary>
    ''' RetParmeter replaces gblConfigDs, and RetUserParameter replaces gblUserConfigDs; neither is
    ''' merged. Each holds the rows of every company ordered by Company_Id, so readers have to pick
    ''' their company's rows themselves.
    ''' </summary>
    Public gblConfigDs As New DataSet()
    Public gblUserConfigDs As DataSet = New DataSet()
    Public HelpKey As Integer
    Public SearchKey As Integer
    Public NewKey As Integer
    Public EditKey As Integer
    Public SaveKey As Integer
    Public DeleteKey As Integer
    Public CancelKey As Integer
    Public PrintKey As Integer
    Public ExitKey As Integer
    Public LocalServer As Boolean

    'Amount in words working values
    Private Ps, word1, word2, word3, words, Y, amtp, amt, lak, bal, thou, hun, unit1, unit2, lak1, thou1 As Object

    ''' <summary>
    ''' Record ids passed between screens, all starting at 0. VoucherPrint refuses to print an Id of
    ''' 0, and SteppedId reads a Current of 0 as no record shown.
    ''' </summary>
    Public Pid As Long = 0
    Public Salesbillid As Long = 0
    Public SalesOrderID As Long = 0
    Public gblproductid As Long = 0
    Public RPurBillId As Long = 0
    Public gblCreditNoteId As Long = 0
    Public gblDebitNoteId As Long = 0
    Public RSalesbillId As Long = 0
    Public gblReceiptId As Long = 0
    Public gblPaymentId As Long = 0
    Public gblCreditId As Long = 0
    Public RegPaymentId As Long = 0
    Public RegReceiptId As Long = 0
    Public gblDebitId As Long = 0
    Public gblPoId As Long = 0
    'Global Ledgers Declaration
    Public GroupLedgerid As Long = 0
    Public GroupLedger As String = ""
    Public gblJournalId As Long = 0
    'Global Ledgers Declaration for purchase return
    Public gblpurchaseRetId As Long = 0
    'Global Ledgers for Sales return
    Public gblSalesRetId As Long = 0

    Public gblCompanyDS As DataSet = New DataSet
    Public SelectedFields As String = ""
    Public XmlFileName As String = ""
    Public gblMACAddr As String = ""
    Public gblValidUser As Boolean = True
    Public gblCheckedServer As String = "A"
    Public gblRegType As String = "Reg"
    Public gblCurLic As String = ""
    Public XmlPath As String = System.Windows.Forms.Application.StartupPath
    ''' <summary>
    ''' Fixed folder used by CreateDirectory. CreateDirectory swaps its backslashes for the platform
    ''' separator before testing for the folder and creating it.
    ''' </summary>
    Public CryXmlPath As String = "C:\xmldata"
    Public CryFilePath As String = System.Windows.Forms.Application.StartupPath & "\CrystalFiles"
    Public BoolClose As Boolean = False
    Public Tds As New DataSet()
    ''' <summary>
    ''' The digit count is kept as a String although it is given as a number; Get_Decimal_Format
    ''' receives it converted to Integer. So 2 gives "#0.00" here and 3 gives "#0.000" for the _new
    ''' pair. Module field initialisers run in declaration order, so each format line must stay
    ''' below the digit count it reads.
    ''' </summary>
    Public Gen_Reqd_Roundoff As String = 2
    Public Gen_Roundoff_Format As String = Get_Decimal_Format(Gen_Reqd_Roundoff)
    Public Update_Visible As Boolean = False
    Public Gen_Reqd_Roundoffnew As String = 3
    Public Gen_Roundoff_Format_new As String = Get_Decimal_Format(Gen_Reqd_Roundoffnew)
    Public Update_Visible_new As Boolean = False
    Public Edit_SalesDS As New DataSet()
    Public BillLoaded As String = "N"
    Public GuIdentity As String = "T"
    ''' <summary>
    ''' The program that UpdateXMlFile starts after writing the image XML. Its path is fixed
    ''' relative to the start-up folder.
    ''' </summary>
    Public ExePath As String = System.Windows.Forms.Application.StartupPath & "\Isst ImageEditor.exe"
    ''' <summary>
    ''' Read once from the WebRef setting; CreateXMlFile copies it into the URL column.
    ''' </summary>
    Public strWebRef As String = System.Configuration.ConfigurationSettings.AppSettings("WebRef")

    ''' <summary>
    ''' Searches only frmParent.MdiChildren, matching on Form.Name. The loop does not stop at a
    ''' match, so when two children share a name, the later one in MdiChildren wins. With no match,
    ''' or when frmParent has no child controls at all, the result is Nothing.
    ''' </summary>
    Public Function FindForm(ByVal frmName As String, ByVal frmParent As Form) As Form
        Dim frm As Form
        Dim frmChld As Form = Nothing
        If frmParent.HasChildren Then
            For Each frm In frmParent.MdiChildren
                If frm.Name = frmName Then
                    frmChld = frm
                End If
            Next
        Else
            frmChld = Nothing
        End If
        FindForm = frmChld
    End Function

    ''' <summary>
    ''' Asks the close question with Txt as the caption. E is late-bound, so any event-argument
    ''' object with a Cancel property works, FormClosingEventArgs for example. Yes lets the close go
    ''' on and sets BoolClose True; No cancels the close and sets BoolClose False.
    ''' </summary>
    Public Sub Esc_FormClosing(ByVal E As Object, ByVal FrmName As Form, Optional ByVal Txt As String = "TOMS")
        Dim intX As Integer
        intX = MessageBox.Show(Trim(Global_StrCloseMessage), Txt, MessageBoxButtons.YesNo, MessageBoxIcon.Information) 'Asterisk
        ' MessageBox.Show returns a DialogResult, which is compared with MsgBoxResult.Yes. Both
        ' enumerations give Yes the value 6, so the test holds for a Yes answer.
        If intX = MsgBoxResult.Yes Then
            E.cancel = False
            BoolClose = True
        Else
            E.cancel = True
            BoolClose = False
        End If
    End Sub

    ''' <summary>
    ''' Walks the network interfaces in the order the system reports them and takes the first
    ''' Ethernet or wireless one whose address text is neither empty nor the single excluded value
    ''' below. PhysicalAddress.ToString gives uppercase hex digits with no separators. With no such
    ''' interface, or when enumeration throws, the result is an empty string. The function declares
    ''' no type, so it returns Object.
    ''' </summary>
    Public Function FindMACAddress_Node()
        Dim NICs As System.Net.NetworkInformation.NetworkInterface() = _
         System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        Dim NICI As System.Net.NetworkInformation.NetworkInterface
        Dim strMacAddr = String.Empty
        Try
            For Each NICI In NICs
                Select Case NICI.NetworkInterfaceType
                    Case Net.NetworkInformation.NetworkInterfaceType.Ethernet, _
                        Net.NetworkInformation.NetworkInterfaceType.Wireless80211
                        If NICI.GetPhysicalAddress().ToString <> String.Empty And _
      NICI.GetPhysicalAddress().ToString <> "00000000000000E0" Then
                            strMacAddr = NICI.GetPhysicalAddress().ToString
                            Exit For
                        End If
                End Select
            Next
            FindMACAddress_Node = strMacAddr
        Catch ex As Exception
            FindMACAddress_Node = String.Empty
        End Try
    End Function
    ''' <summary>
    ''' Builds a one-line delivery address. Type "P" reads the account master row whose AccID is
    ''' lngcompanyID, with its AccName renamed to company. Any other Type reads the company master
    ''' by companyID. Both queries return the same column names, so the assembly below serves both.
    ''' </summary>
    Public Function GetGoodsDeliverTo(ByVal lngcompanyID As Long, ByVal Type As String) As String

        Try
            Dim wservice As New WovenService()
            Dim strq As String
            Dim strCompXmlData As String
            Dim ds As New DataSet
            Dim strCompany As String
            ' To Get Company Detials
            If Type = "P" Then
                strq = " Select AccName as company,addr1,addr2,Addr3,Area,city,Country,Pincode  from tblgenmst where AccID= " & Val(lngcompanyID)
            Else
                strq = " select company,addr1,addr2,Addr3,Area,city,Country,Pincode  from tblcompanyMst where companyID=" & Val(lngcompanyID)
            End If
            strCompXmlData = wservice.ExecuteQuery(Trim(strq)).OuterXml
            ds = GetDataSet(strCompXmlData)
            ' cnvtToDs adds a table only together with its first row, so when a table exists,
            ' Rows(0) exists too. With no table, the function ends without a Return and yields
            ' Nothing. Any exception yields an empty string.
            If ds.Tables.Count > 0 Then

                With ds.Tables(0).Rows(0)
                    ' Each non-empty part is added after a comma, in the order Addr1, Addr2,
                    ' Addr3, Area, City, Country. The pin code is added with the text "Pin code-"
                    ' and no comma. So company "A", Addr1 "B", City "C" and pin "123" give
                    ' "A,B,CPin code-123".
                    strCompany = Trim(.Item("Company"))
                    If Len(Trim(.Item("Addr1"))) > 0 Then
                        strCompany = strCompany & "," & Trim(.Item("Addr1"))
                    End If
                    If Len(Trim(.Item("addr2"))) > 0 Then
                        strCompany = strCompany & "," & Trim(.Item("Addr2"))
                    End If
                    If Len(Trim(.Item("Addr3"))) > 0 Then
                        strCompany = strCompany & "," & Trim(.Item("Addr3"))
                    End If
                    If Len(Trim(.Item("Area"))) > 0 Then
                        strCompany = strCompany & "," & Trim(.Item("Area"))
                    End If
                    If Len(Trim(.Item("City"))) > 0 Then
                        strCompany = strCompany & "," & Trim(.Item("City"))
                    End If
                    If Len(Trim(.Item("Country"))) > 0 Then
                        strCompany = strCompany & "," & Trim(.Item("Country"))
                    End If
                    If Len(Trim(.Item("PinCode"))) > 0 Then
                        strCompany = strCompany & "Pin code-" & Trim(.Item("Pincode"))
                    End If
                    Return Trim(strCompany)
                End With
            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Rounds by way of text. The value is formatted with the "N" format of a fixed en-US number
    ''' format with intDec decimals, then converted back with CDbl. For example, 1234.567 with the
    ''' default of 2 becomes "1,234.57" and then 1234.57. The group separators must be ones CDbl
    ''' accepts under the current culture.
    ''' </summary>
    Public Function GetNumber(ByVal dblTot As Double, Optional ByVal intDec As Short = 2) As Double

        Dim NFI = New System.Globalization.CultureInfo("en-Us", False).NumberFormat()
        NFI.NumberDecimalDigits = intDec
        Return CDbl(dblTot.ToString("N", NFI))

    End Function

    Public Function CreateDirectory() As Boolean
        Try
            ' Returns True when the folder exists or was created. On failure it shows the message
            ' and returns False. The folder is made with the platform's separator: under Mono a
            ' folder named with a backslash would stand in the way of the files written into it.
            If Directory.Exists(CryXmlPath.Replace("\"c, Path.DirectorySeparatorChar)) = True Then
            Else
                System.IO.Directory.CreateDirectory(CryXmlPath.Replace("\"c, Path.DirectorySeparatorChar))
            End If
            Return True
        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Information, "Directory Creation")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' What a screen's "&lt;" and "&gt;" step to: the id in IdColumn of Table, among the rows that Where (with its
    ''' parameters) picks, just before (or, Forward, just after) Current; with no record shown (Current 0) the last (or
    ''' the first). 0 where there is none.
    ''' </summary>
    Public Function SteppedId(ByVal Table As String, ByVal IdColumn As String, ByVal Where As String, ByVal Forward As Boolean, ByVal Current As Long, ByVal ParamArray Params() As WovenServ.SqlParameter) As Long
        ' Asks for min(IdColumn) above Current when going forward, or max(IdColumn) below it when
        ' going back, wrapped in isnull(...,0); @Current=0 switches the bound off. Example with
        ' ids 10, 12 and 15: forward from 12 gives 15, back from 12 gives 10, back from 0 gives
        ' 15, forward from 15 gives 0. Table, IdColumn and Where are pasted into the SQL text.
        ' Where must be a complete condition, since " and" follows it, and @Current is appended to
        ' the caller's parameters.
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select isnull(" & IIf(Forward, "min", "max") & "(" & IdColumn & "),0) as Id from " & Table & " where " & Where &
            " and (@Current=0 or " & IdColumn & IIf(Forward, ">", "<") & "@Current)",
            Params.Concat({New WovenServ.SqlParameter With {.ParameterName = "@Current", .DbType = WovenServ.DbType.Int64, .Value = Current}}).ToArray())
        ' A missing table or row also yields 0, the same as having no neighbour, so callers cannot
        ' tell a failed query from the end of the list.
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then Return 0
        Return Val(Ds.Tables(0).Rows(0)("Id"))
    End Function

    ''' <summary>Enter or F2 in an other-charges grid's ledger column picks the charge's ledger (the company's or a common one) and ticks its row.</summary>
    Public Sub PickChargeLedger(ByVal Grid As Object, ByVal KeyCode As Integer, ByVal LedgerCol As Integer, ByVal SelCol As Integer)
        ' Grid is late-bound, so any object with these members works. It acts only on Enter or F2
        ' while the active column is LedgerCol. The search starts from the cell's text and is
        ' limited to ledgers of gblCompId or ledgers marked Common. On a pick, the name goes into
        ' the cell text, the id into CellTag, and the SelCol cell of the same row is set to 1; a
        ' cancelled search changes nothing.
        With Grid
            If (KeyCode = Keys.Return Or KeyCode = Keys.F2) And .ActiveCol = LedgerCol Then
                ' .Row and .Col select the cell that .Text and .CellTag then address, so both must
                ' point at the active row and the ledger column before the search text is read.
                .Row = .ActiveRow : .Col = LedgerCol
                Dim GetId As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(.Text), " and (tc.Company_Id =" & Val(gblCompId) & " or tc.Common=1)", "")
                If GetId.Ret Then
                    .Text = Trim(GetId.Customer_Name) : .CellTag = Val(GetId.Customer_Id)
                    .Col = SelCol : .Text = 1
                End If
            End If
        End With
    End Sub

    ''' <summary>A screen's SizeChanged: minimized it takes the tool-window border, back to normal the sizable one.</summary>
    Public Sub BorderForWindowState(ByVal Frm As Form)
        ' Only Minimized and Normal are handled; a Maximized window keeps whatever border it had.
        If Frm.WindowState = FormWindowState.Minimized Then
            Frm.FormBorderStyle = FormBorderStyle.SizableToolWindow
        ElseIf Frm.WindowState = FormWindowState.Normal Then
            Frm.FormBorderStyle = FormBorderStyle.Sizable
        End If
    End Sub

    ''' <summary>
    ''' The "Dont Delete" folder under the start-up path, where the prints write the company's pictures for their
    ''' reports: made when missing, by a path with the platform's separators (the imaging library takes the name as
    ''' it is given), with a separator at its end.
    ''' </summary>
    Public Function PictureFolder() As String
        ' The backslashes in the fixed path are swapped for the platform separator, so the
        ' trailing separator survives and callers can append a file name directly.
        ' Directory.CreateDirectory does nothing when the folder already exists, so calling this
        ' before every write is harmless.
        Dim Folder As String = (Application.StartupPath & "\Dont Delete\").Replace("\"c, Path.DirectorySeparatorChar)
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    '-------------------------------------------------
    'Purpose Checking PDF folder Exists or not
    '-------------------------------------------------
    Public Sub CheckFolder_Pdf()
        ' Unlike PictureFolder, this uses the path exactly as stored in pdf_Directory, which is
        ' built with backslashes.
        If System.IO.Directory.Exists(pdf_Directory) = False Then
            System.IO.Directory.CreateDirectory(pdf_Directory)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------
    'Head Section
    '----------------------------------------------------------------------------------------------
    '*****************************************************************
    'Purpose: for all reports it is used to create page header to get 
    'Title and Company Name
    '*****************************************************************

    Public Function HTMLPageHeader(Optional ByVal CompanyId As Integer = -33, _
                            Optional ByVal ReportName As String = "", _
                           Optional ByVal PageNo As String = "1") As String

        ' Returns the opening HTML of a report page: a line with the system date, time and PageNo,
        ' then a centred table with the company name, its address and ReportName. The html and
        ' body tags are left open for the caller to add the report body and close them. When
        ' gblCompanyDS has no tables, no marked company table, or no row for the company, the
        ' function returns Nothing.
        Dim dt As New DataTable
        Dim strcompdet() As DataRow
        Dim strTotalStringHead As String

        If gblCompanyDS.Tables.Count = 0 Then Exit Function
        ' The code expects a marker table whose first cell is the word Company, followed by the
        ' company table itself. It renames the table after the marker "Company" so it can be found
        ' by name below. Reading Rows(0) of each table relies on every table having a row, which
        ' cnvtToDs ensures.
        For i As Integer = 0 To gblCompanyDS.Tables.Count - 1
            If gblCompanyDS.Tables(i).Rows(0).Item(0) = "Company" Then
                gblCompanyDS.Tables(i + 1).TableName = "Company"
                Exit For
            End If
        Next

        If gblCompanyDS.Tables.Contains("Company") = False Then Exit Function
        ' -33 is the sentinel for "no company given"; the current company from gblCompDet is used
        ' instead.
        If CompanyId = -33 Then
            CompanyId = gblCompDet.CompanyId
        End If
        ' The filter quotes CompanyId as text, matching the string columns that the XML conversion
        ' produces.
        strcompdet = gblCompanyDS.Tables("Company").Select(" CompanyId = '" & CompanyId.ToString & "'")
        If strcompdet.Length = 0 Then Exit Function

        ' strTotalStringHead starts as Nothing, which VB string concatenation treats as empty, so
        ' the first append yields the plain header.
        strTotalStringHead = strTotalStringHead & "<html><body><table width = 650><tr><td align = left><Font Face=Verdana size = 1>System Date : " & Now.ToShortDateString() & "&nbsp;" & Now.ToShortTimeString() & "</font></td>" & _
        "<td align = right><Font Face=Verdana size = 1>Page No : " & PageNo.ToString() & "&nbsp;</font></td></tr></table>"

        '---Company Name
        strTotalStringHead = strTotalStringHead & "<Table Border = 0 cellspacing=0 width=675>"
        strTotalStringHead = strTotalStringHead & "<tr><td align = center ><Font Face=Verdana size = 4><b>" & strcompdet(0).Item("Company") & "</b></td></tr>"
        'Company Address
        strTotalStringHead = strTotalStringHead & "<TR><TD align = center ><Font Face=Verdana size = 2>"
        ' Address parts are joined with commas. Addr1 gets no comma because it comes first; when
        ' Addr1 is empty, the text begins with the comma of the next part.
        If Trim(strcompdet(0).Item("Addr1")).Length > 0 Then
            strTotalStringHead = strTotalStringHead & Trim(strcompdet(0).Item("Addr1"))
        End If
        If Trim(strcompdet(0).Item("Addr2")).Length > 0 Then
            strTotalStringHead = strTotalStringHead & "," & Trim(strcompdet(0).Item("Addr2"))
        End If
        If Trim(strcompdet(0).Item("Addr3")).Length > 0 Then
            strTotalStringHead = strTotalStringHead & "," & Trim(strcompdet(0).Item("Addr3"))
        End If
        If Trim(strcompdet(0).Item("Area")).Length > 0 Then
            strTotalStringHead = strTotalStringHead & "," & Trim(strcompdet(0).Item("Area"))
        End If
        If Trim(strcompdet(0).Item("City")).Length > 0 Then
            ' The pin code is written only together with City, after a hyphen. The hyphen appears
            ' even when the pin code is empty.
            strTotalStringHead = strTotalStringHead & "," & Trim(strcompdet(0).Item("City")) & "-" & Trim(strcompdet(0).Item("PinCode"))
        End If
        If Trim(strcompdet(0).Item("State")).Length > 0 Then
            strTotalStringHead = strTotalStringHead & "," & Trim(strcompdet(0).Item("State"))
        End If
        strTotalStringHead = strTotalStringHead & "</font></Td></Tr><br>"

        '--- Report Title
        strTotalStringHead = strTotalStringHead & "<TR><TD align = center ><Font Face=Verdana size = 3><b>" & ReportName & "</b></font></td>"
        '-----------------------------------------------------------------------------------------------
        strTotalStringHead = strTotalStringHead & "</tr></table><br>"
        Return strTotalStringHead
    End Function

    '*************************************************
    'Returning values to the calling procedure
    '*************************************************
    Public Function GetDSet(ByVal Qry As String) As DataSet
        ' There is no error handling here, so service and XML errors reach the caller.
        ' UpdateCM_Template also uses this to run a statement and reads only whether an Error table
        ' came back.
        Dim str As String
        Dim wService As New WovenService()
        str = wService.ExecuteQuery(Qry).OuterXml
        Return GetDataSet(str)
    End Function

    '*****************************************************************
    'Purpose: <for all forms to get address details>
    '*****************************************************************
    Public Function ReadAddress(ByVal Tag As String, ByVal Id As Integer) As String()
        ' Returns a record's address as display lines, read through the Sh_ReadAddress procedure
        ' with @tag and @id. The columns of the first row are taken in column order, and each
        ' non-empty one becomes a line. City gets " - " and the pin code appended, and the pincode
        ' column itself is skipped since it already went with City. Tel gets a "Tel : " prefix,
        ' and fax is never written.
        Try
            Dim ds As New DataSet
            Dim intI As Integer
            ' The array always carries one spare slot at its end: a value goes into the last slot,
            ' then the array grows by one, and the ReDim after the loop drops the spare. Name "X",
            ' Addr1 "", City "Y", Pincode "9", Tel "7" give {"X", "Y - 9", "Tel : 7"}. With no
            ' non-empty value, the final ReDim to -1 leaves an empty array.
            Dim AddressValue(0) As String
            Dim strValues As String
            Dim wService As New WovenService()
            Dim xdoc As XmlDocument = New XmlDocument

            Dim ArrParam(1) As WovenServ.SqlParameter
            Dim ParamTag As New WovenServ.SqlParameter
            Dim ParamID As New WovenServ.SqlParameter

            'tag, @Ad_ID
            ParamTag.DbType = WovenServ.DbType.String
            ParamTag.ParameterName = "@tag"
            ParamTag.Value = Tag
            ArrParam(0) = ParamTag
            ParamID.DbType = WovenServ.DbType.Int64
            ParamID.ParameterName = "@id"
            ParamID.Value = Id
            ArrParam(1) = ParamID
            strValues = wService.FillDatasetFromProcedure("Sh_ReadAddress", ArrParam).OuterXml
            xdoc.LoadXml(strValues)
            ds = cnvtToDs(xdoc)
            ' An Error table from the service shows its message and returns the one-slot array,
            ' whose element is Nothing. Any other exception shows a message in the Catch, and the
            ' function then returns Nothing.
            If ds.Tables.Contains("Error") Then
                MsgBox(ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, "ReadAddress Error")
                Return AddressValue
            End If
            For intI = 0 To ds.Tables(0).Columns.Count - 1
                Select Case LCase(ds.Tables(0).Columns(intI).ColumnName)
                    Case "city"
                        If Trim(ds.Tables(0).Rows(0).Item(intI)).Length > 0 Then
                            AddressValue(UBound(AddressValue)) = Trim(ds.Tables(0).Rows(0).Item(intI))
                            ' The pin code is read by name, so a result with a city column must
                            ' also have a pincode column.
                            If Trim(ds.Tables(0).Rows(0).Item("pincode")).Length > 0 Then
                                AddressValue(UBound(AddressValue)) = AddressValue(UBound(AddressValue)) & " - " & Trim(ds.Tables(0).Rows(0).Item("pincode"))
                            End If
                            ReDim Preserve AddressValue(UBound(AddressValue) + 1)
                        End If
                    Case "pincode"
                    Case "tel"
                        If Trim(ds.Tables(0).Rows(0).Item(intI)).Length > 0 Then
                            AddressValue(UBound(AddressValue)) = "Tel : " & Trim(ds.Tables(0).Rows(0).Item(intI))
                            ReDim Preserve AddressValue(UBound(AddressValue) + 1)
                        End If
                    Case "fax"
                        If Trim(ds.Tables(0).Rows(0).Item(intI)).Length > 0 Then
                        End If
                    Case Else
                        If Trim(ds.Tables(0).Rows(0).Item(intI)).Length > 0 Then
                            AddressValue(UBound(AddressValue)) = Trim(ds.Tables(0).Rows(0).Item(intI))
                            ReDim Preserve AddressValue(UBound(AddressValue) + 1)
                        End If
                End Select
            Next
            ReDim Preserve AddressValue(UBound(AddressValue) - 1)
            Return AddressValue
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function
    '-------------------------------------------------------------------------------
    'Purpose: it is used to create Blank Rows to move the report less than the page
    '-------------------------------------------------------------------------------
    Public Function BR(Optional ByVal NumRows As Integer = 1, Optional ByVal NumCols As Integer = 1) As String
        ' Builds NumRows table rows of NumCols cells, each holding a non-breaking space, to pad a
        ' report table. BR(2, 3) gives two <tr> elements of three cells each. NumRows 0 leaves the
        ' result Nothing, which concatenates as empty.
        For intl As Integer = 1 To NumRows
            BR = BR & "<tr>"
            For intk As Integer = 1 To NumCols
                BR = BR & "<td>&nbsp;</td>"
            Next
            BR = BR & "</tr>"
        Next
    End Function

    '----------------------------------------------------------------------------------------------
    'Common User defined Function
    '----------------------------------------------------------------------------------------------
    Public Function concatenateBuyerIds(ByVal UserId As Long) As String
        ' Builds an SQL list of the buyers linked to UserId in tblBuyerLog, for use with IN. It
        ' always starts with 0, so the list is never empty. Buyer ids 4 and 7 give " ( 0 ,4,7)",
        ' and no table or no rows give " ( 0 )".
        Dim wService As New WovenService()
        Dim strData As String
        Dim ds As New DataSet
        Dim doc As New XmlDocument

        ' There is no Try here, so a service or XML failure reaches the caller.
        strData = wService.ExecuteQuery("select BuyerId from tblBuyerLog where UserId=" & UserId).OuterXml
        doc.LoadXml(strData)
        ds = cnvtToDs(doc)
        Dim iterator As Integer

        concatenateBuyerIds = " ( 0 "
        With ds
            If .Tables.Count < 1 Then
                concatenateBuyerIds = concatenateBuyerIds & ")"
                Exit Function
            End If
            If .Tables(0).Rows.Count < 1 Then
                concatenateBuyerIds = concatenateBuyerIds & ")"
                Exit Function
            End If
            With .Tables(0)
                For iterator = 0 To .Rows.Count - 1
                    concatenateBuyerIds = concatenateBuyerIds & "," & .Rows(iterator).Item("BuyerId")
                Next
            End With
            concatenateBuyerIds = concatenateBuyerIds & ")"
        End With
    End Function

    Public Function ExecuateQuery(ByVal StrQuery As String) As DataSet
        Dim Ds As New DataSet
        Dim xmlDoc As New XmlDocument
        Dim client As New WovenService()
        Dim strXmlSerializeddata As String

        ' A failure shows its message and the function then returns an empty DataSet, so callers
        ' must check Tables.Count before reading Tables.
        Try
            strXmlSerializeddata = client.ExecuteQuery(StrQuery).OuterXml
            xmlDoc.LoadXml(strXmlSerializeddata)
            Ds = cnvtToDs(xmlDoc)
            ExecuateQuery = Ds
            client = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "ExecuateQuery")
            Return New DataSet
        End Try
    End Function

    Public Sub CommonSettings()
        ' lblForeColor holds RGB(0, 0, 128) as an OLE colour integer, to be turned into a Color
        ' with ColorTranslator.FromOle.
        txtFont = New System.Drawing.Font("verdana", 8, FontStyle.Regular)
        lblForeColor = RGB(0, 0, 128)
    End Sub

    Public Sub ShowError(ByVal cntl As Control, ByVal ErrMsg As String)
        ' Each call disposes the previous provider and puts a new one into gblErrCont, so
        ' DisposeError acts on the only live one.
        gblErrCont.Dispose()
        gblErrCont = New ErrorProvider
        gblErrCont.SetError(cntl, ErrMsg)
    End Sub

    Public Sub DisposeError()
        ' Disposing the provider removes its error icons. gblErrCont then points at the disposed
        ' object until the next ShowError, which disposes it again and replaces it.
        gblErrCont.Dispose()
    End Sub
    '********************************************************************
    'This Function is used when the form is loaded
    '-New,Save,Help,Exit are shown in the toolbar and Rest are not shown
    '****************************************
    Public Sub ToolbarWhenLoad(ByVal tolbar As ToolBar)

        ' The toolbar routines below set positions 0 to 10 (some stop at 9) and touch a button
        ' only when its Tag is non-empty, so untagged buttons keep their state. Positions 0 to 8
        ' must exist. In the routines that test Count, a toolbar of exactly 9 buttons stops before
        ' position 9 and one of 10 stops before 10. This routine shows 0, 3, 5, 7 and 8 and hides
        ' 1, 2, 4, 6, 9 and 10.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = True           'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = True          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False          'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = True           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub
    Public Sub ToolbarUpdateEInvoiceResponse(ByVal tolbar As ToolBar)

        ' Shows positions 1, 5 and 7 and hides 0, 2, 3, 4, 6, 8, 9 and 10. ToolbarOPSearch
        ' produces the same pattern.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False           'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False          'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub

    '********************************************************************************
    'This Function is used when the Add New Button has been invoked
    '.Exit and Cancel are visible rest of the buttons are invisible
    '********************************************************************************
    Public Sub ToolbarWhenAdd(ByVal tolbar As ToolBar)


        ' Shows positions 4, 5 and 6 and hides 0 to 3 and 7 to 10. GenrForTblr uses this routine
        ' for both the Add and the Edit tags.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = True           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = False           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Export
            End If
        End With
    End Sub

    '*********************************************************************
    'This Function is used when the Exit or Cancel button has been invoked
    'New,Help and Exit are visible and rest of the buttons are invisible
    '*********************************************************************
    Public Sub ToolbarWhenExitCancel(ByVal tolbar As ToolBar)
        ' Shows positions 5, 6 and 7 and hides 0 to 4 and 8 to 10. It differs from ToolbarWhenAdd
        ' only in showing 7 instead of 4.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Export
            End If
        End With
    End Sub

    Public Sub ToolbarBranch(ByVal tolbar As ToolBar)
        ' Shows positions 4, 5, 7 and 8 and hides 0 to 3, 6, 9 and 10.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = True           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = True           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub
    Public Sub ToolbarOPBranch(ByVal tolbar As ToolBar)
        ' Same as ToolbarBranch, except that position 10 is shown instead of hidden.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = True           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = True           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = True           'Exit
            End If
        End With
    End Sub

    '**************************************************
    'Sales order Search When Branch LOGIN
    '**************************************************
    Public Sub ToolbarSearchBranch(ByVal tolbar As ToolBar)
        ' Shows positions 1, 4, 5 and 7 and hides 0, 2, 3, 6, 8, 9 and 10.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = True           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub
    '*****************************************************************************************
    'This Function is used when the Edit, Exit Buttons has been invoked.
    'New,Edit,Save,Exit,Print are invisible and Rest of the buttons are visible
    '*****************************************************************************************
    Public Sub ToolbarWhenEditOrExit(ByVal tolbar As ToolBar)
        ' Shows positions 1, 3, 6 and 7 and hides 0, 2, 4, 5, 8, 9 and 10.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = True          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = False           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Export
            End If
        End With
    End Sub
    Public Sub ToolbarOPSearch(ByVal tolbar As ToolBar)
        ' Shows positions 1, 5 and 7 and hides the rest up to 10, the same end state as
        ' ToolbarUpdateEInvoiceResponse.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub
    '**********************************************************************************
    'This Function is used when the Search or Delete Button has been invoked.
    'Edit,Cancel and Print are invisible and Rest of the buttons are visible
    '**********************************************************************************
    Public Sub ToolbarWhenSearchorDelete(ByVal tolbar As ToolBar)
        ' Shows positions 1, 2, 3, 5, 6 and 7 and hides 0, 4, 8, 9 and 10.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = True          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = True          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Print
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Exit
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub

    '**************************************************************
    'This Function is used when the Edit or Delete button has been invoked.
    '**************************************************************
    Public Sub ToolbarWhenEditOrDelete(ByVal tolbar As ToolBar)
        ' Shows positions 1, 2, 3, 5, 6, 7 and 9 and hides 0, 4, 8 and 10, so it differs from
        ' ToolbarWhenSearchorDelete only at position 9. GenrForTblr uses it for the Help tag.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = True          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = True          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Print
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Exit
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = True           'Print
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = False           'Exit
            End If
        End With
    End Sub
    Public Function CreateFileName(ByVal strFileName As String) As String
        ' Joins the ClientPathName setting, the machine name and strFileName with no separators,
        ' then adds .xml, so the setting must end with a path separator. With the setting "C:\t\",
        ' machine PC1 and "MasterReport", the result is "C:\t\PC1MasterReport.xml".
        CreateFileName = System.Configuration.ConfigurationSettings.AppSettings("ClientPathName") & SystemInformation.ComputerName.ToString() & strFileName & ".xml"
    End Function
    ''' <summary>
    ''' Copies the DataSet through its XML text (GetXml, without schema) into a new XmlDocument.
    ''' Later changes to either one do not affect the other.
    ''' </summary>
    Public Function GetXMLDoc(ByVal AdoDs As DataSet) As XmlDocument
        Dim xmldoc As New XmlDocument
        xmldoc.LoadXml(AdoDs.GetXml())

        Return xmldoc
    End Function
    Public Sub ConfigFile()
        MsgBox(System.Configuration.ConfigurationSettings.AppSettings("FileNme"))
    End Sub
    ''' <summary>
    ''' Loads XmlString into a document and converts it with cnvtToDs. There is no error handling,
    ''' so malformed XML throws to the caller.
    ''' </summary>
    Public Function GetDataSet(ByVal XmlString As String, Optional ByVal strFilePathName As String = "") As DataSet
        Dim xDoc As XmlDocument
        xDoc = New XmlDocument
        Dim ds As DataSet
        ds = New DataSet
        xDoc.LoadXml(XmlString)
        ds = cnvtToDs(xDoc)
        GetDataSet = ds
    End Function
    ''' <summary>
    ''' Returns True when VName has at least one row whose id equals Id. Any failure gives False:
    ''' ExecuateQuery shows its message and returns an empty DataSet, Tables(0) then throws, and the
    ''' empty Catch leaves the default False. VName is pasted into the SQL as a table or view name.
    ''' </summary>
    Public Function Check4Del(ByVal VName As String, ByVal Id As Integer) As Boolean
        Dim dsCnt As New DataSet
        Dim strSql As String
        Dim intCnt As Integer
        Try

            strSql = "select Count('X')as Occurence from " & VName & "  where id= " & Id
            dsCnt = ExecuateQuery(strSql)
            intCnt = Val(dsCnt.Tables(0).Rows(0).Item(0))
            If intCnt > 0 Then
                Return True
            End If
        Catch ex As Exception
        End Try
    End Function
    Public Sub ToolbarWhenNew(ByVal tolbar As ToolBar)
        ' Shows positions 4, 5 and 10 and hides 0 to 3 and 6 to 9. ToolbarWhenEdit sets the
        ' identical pattern.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = True           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = False          'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = True           'Exit
            End If
        End With
    End Sub


    '********************************************************************
    'This Function is used when the Edit button has been invoked
    '********************************************************************
    Public Sub ToolbarWhenEdit(ByVal tolbar As ToolBar)
        ' Shows positions 4, 5 and 10 and hides 0 to 3 and 6 to 9, the same as ToolbarWhenNew.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = True           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = False          'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = True           'Exit
            End If
        End With
    End Sub

    '**************************************************************************************
    'This Function is used when the Exit button has been invoked.
    '**************************************************************************************
    Public Sub ToolbarWhenExit(ByVal tolbar As ToolBar)

        ' Shows positions 3, 6, 7 and 10 and hides 0, 1, 2, 4, 5, 8 and 9.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = True          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = False           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Print
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = False           'Exit
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = True           'Exit
            End If
        End With
    End Sub

    '********************************************************************************
    'This Function is used when the Display Information button has been invoked.
    'New,Save,Cancel are invisible and Rest of the buttons are visible
    '********************************************************************************
    Public Sub ToolbarWhenDisplay(ByVal tolbar As ToolBar)
        ' Shows positions 1, 2, 5, 7, 8, 9 and 10 and hides 0, 3, 4 and 6.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = False          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = True          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = True          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = True           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = True           'Print
            End If
            If .Buttons.Count = 10 Then Exit Sub
            If Len(.Buttons(10).Tag) > 0 Then
                .Buttons(10).Visible = True           'Export
            End If
        End With
    End Sub

    '********************************************************************
    'This Function is used when the Cancel button has been invoked
    '********************************************************************
    Public Sub ToolbarWhenCancel(ByVal tolbar As ToolBar)
        ' Shows positions 0, 7 and 8 and hides 1 to 6 and 9. There is no count test before
        ' position 9, so the toolbar needs at least 10 buttons. Position 10 is never changed here.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = True          'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False          'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False           'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = False           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = False          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = True           'Print
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = False           'Exit
            End If
        End With
    End Sub
    ''' <summary>
    ''' Formats a date as the year, a two-digit month and a two-digit day with no separators, so
    ''' month 3 and day 5 give yyyy0305. This is the compact form SQL Server reads regardless of
    ''' language settings; SQlDtFormat returns the same text.
    ''' </summary>
    Public Function DtToYMD(ByVal dtDate As Date) As String
        DtToYMD = Year(dtDate) & IIf(Month(dtDate) < 10, "0" & Month(dtDate), Month(dtDate)) & _
        IIf(DateAndTime.Day(dtDate) < 10, "0" & DateAndTime.Day(dtDate), DateAndTime.Day(dtDate))
    End Function

    ''' <summary>
    ''' Sets the toolbar state for the clicked button's Tag. Add and Edit give the add state; Save,
    ''' Delete and Mode give the load state; Help gives the edit-or-delete state; Exit closes frm.
    ''' Other tags do nothing. The Tag is an Object compared late-bound with the strings, which
    ''' Option Strict Off allows.
    ''' </summary>
    Public Sub GenrForTblr(ByVal Evt As ToolBarButtonClickEventArgs, ByVal tbl As ToolBar, ByVal frm As Form)
        Dim Btnstyle As ToolBarButton
        Btnstyle = Evt.Button
        Select Case Btnstyle.Tag
            Case "Add"
                ToolbarWhenAdd(tbl)

            Case "Save"
                ToolbarWhenLoad(tbl)

            Case "Edit"
                ToolbarWhenAdd(tbl)

            Case "Delete"
                ToolbarWhenLoad(tbl)

            Case "Mode"
                ToolbarWhenLoad(tbl)

            Case "Help"
                ToolbarWhenEditOrDelete(tbl)

            Case "Exit"
                frm.Close()

        End Select
    End Sub

    '***********************************************
    'Purpose:-Admin user lookup
    '***********************************************
    Public Function GetAdminUser() As Integer
        ' Returns the User_Id of the first row returned for users flagged AdminUser 'Y', or 0 when
        ' there is none. The query has no ORDER BY, so with several admins the choice depends on
        ' row order. Service failures are not caught here.
        Dim Ds As DataSet
        Dim strsql As String
        Dim strxmldata As String
        Dim wservice As New WovenService()
        Dim intValue As Integer = 0
        strsql = "Select * from Elmevex_User_Mst where AdminUser='Y' "
        strxmldata = wservice.ExecuteQuery(strsql.ToString()).OuterXml
        Ds = GetDataSet(strxmldata)
        If Ds Is Nothing Then Return intValue
        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                intValue = Ds.Tables(0).Rows(0).Item("User_Id")
            End If
        End If
        Return intValue
    End Function

    '**************************************
    'Load Image in Grid
    '**************************************
    Public Sub GridColumnPict(ByVal grdDetails As Object, ByVal lngColName As Long)
        ' Turns the header cell (row 0) of column lngColName into a button cell. The button keeps
        ' the header text as its label and shows the first image of MdiMain's imgIcon list; a new
        ' MdiMain is created only to reach that image list. BlockGrid is called with False before
        ' the change.
        Dim objMdiMain As New MdiMain
        BlockGrid(grdDetails, False)
        With grdDetails
            Dim strColName As String
            Dim lngCountRows As Long
            lngCountRows = .MaxRows

            .Row = 0
            .Col = lngColName
            strColName = Trim(.Text)
            .CellType = CellTypeConstants.CellTypeButton
            .TypeButtonPicture = objMdiMain.imgIcon.Images(0)
            .TypeButtonText = Trim(strColName)
            .TypeButtonAlign = 2
            .typebuttoncolor = System.Drawing.ColorTranslator.FromOle(RGB(224, 224, 224))
        End With
    End Sub

    ''' <summary>
    ''' Key filter for numeric text: True means refuse the key and False means accept it. Backspace
    ''' and digits are accepted, one point when Decimals is above 0, and one minus typed at SelStart
    ''' 0. When inputStr already holds a point, digits are refused once the digits after the point
    ''' reach Decimals. The test looks at the whole text, not at the caret position.
    ''' </summary>
    Public Function CheckNumber(ByVal inputStr As String, ByVal Decimals As Short, ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal SelStart As Short) As Boolean
        Dim strValidChars As Object
        Dim kbdChar As String
        kbdChar = e.KeyChar
        strValidChars = "1234567890.-"

        'Always allow backspace 
        If Asc(kbdChar) = System.Windows.Forms.Keys.Back Then
            Return False
        ElseIf InStr(CStr(strValidChars), e.KeyChar) < 1 Then
            'Is this character not 0-9, period or minus?  (All valid characters) 
            Return True

        ElseIf Decimals = 0 And e.KeyChar = "." Then
            'if Decimals is 0 then they can't enter a decimal 
            Return True

        ElseIf e.KeyChar = "." And InStr(inputStr, ".") > 0 Then
            'they are only allowed 1 period 
            Return True
        ElseIf e.KeyChar = "-" Then
            ' Only this branch sets e.Handled itself; every other refusal is left to the caller to
            ' apply.
            If InStr(inputStr, "-") > 0 Then
                e.Handled = True
                Return True
            Else

                If SelStart = 0 Then
                    Return False
                Else
                    Return True
                End If

            End If

        ElseIf InStr(inputStr, ".") > 0 Then
            ' The length of the text after the point is compared with Decimals - 1. "12.3" with
            ' Decimals 2 gives 1, which is not above 1, so a second decimal digit is accepted;
            ' "12.34" gives 2, so the next digit is refused. A digit when no point exists falls
            ' through every branch, and the default False accepts it.
            If CDbl(Trim(Len(Mid(inputStr, InStr(inputStr, ".") + 1)))) > Decimals - 1 Then
                Return True
            Else
                Return False
            End If

        End If


    End Function

    ''' <summary>
    ''' Returns the key code to keep, or 0 to drop it. Backspace always passes, and ktype selects
    ''' the allowed set as the comment below lists. A ktype outside 0 to 5 matches no case, so the
    ''' result stays 0 and the key is dropped. Letters for ktype 2 are tested by their ASCII codes,
    ''' 65 to 90 and 97 to 122.
    ''' </summary>
    Public Function f_ValidKey(ByVal ckey As Integer, ByVal ktype As Integer) As Integer
        'function to return keypress value for the following
        '0-all except single quote
        '1-numeric -0 to 9 and .
        '2-alphabetic   A to Z upper and lower case, . and space
        '3-0 to 9, - and space
        '4-date  (0 to 9 ,/ )
        '5-0 to 9
        On Error GoTo Err_Handler
        If ckey <> Keys.Back Then
            Select Case ktype
                Case 0
                    If Chr(ckey) = "'" Then
                        f_ValidKey = 0
                    Else
                        f_ValidKey = ckey
                    End If
                Case 1
                    If InStr(1, "0123456789.", Chr(ckey)) = 0 Then
                        f_ValidKey = 0
                        Exit Function
                    Else
                        f_ValidKey = ckey
                    End If
                Case 2
                    If (ckey >= 97 And ckey <= 122) Or (ckey >= 65 And ckey <= 90) Or Chr(ckey) = "." Or Chr(ckey) = " " Then
                        f_ValidKey = ckey
                    Else
                        f_ValidKey = 0
                    End If
                    Exit Function
                Case 3
                    If InStr(1, "0123456789- ", Chr(ckey)) = 0 Then
                        f_ValidKey = 0
                        Exit Function
                    Else
                        f_ValidKey = ckey
                    End If
                Case 4
                    If InStr(1, "0123456789/", Chr(ckey)) = 0 Then
                        f_ValidKey = 0
                        Exit Function
                    Else
                        f_ValidKey = ckey
                    End If
                Case 5
                    If InStr(1, "0123456789", Chr(ckey)) = 0 Then
                        f_ValidKey = 0
                        Exit Function
                    Else
                        f_ValidKey = ckey
                    End If
            End Select
        Else
            f_ValidKey = ckey
        End If
        Exit Function
' A runtime error shows its number and text, and the result keeps whatever it held, which is 0 if
' it was not yet assigned.
Err_Handler:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Information, "Key Error")
    End Function

    '**************************************
    'Purpose: for converting XML to DataSet
    'Return: DataSet
    '**************************************
    Public Function cnvtToDs(ByVal xdoc As XmlDocument) As DataSet
        ' Converts the service's XML into a DataSet. Each direct child of the document element is
        ' a row, and its child elements are the fields. Consecutive children with the same name
        ' form one DataTable named after them, with untyped string columns taken from the first
        ' child of the run and trimmed InnerText values. Children Table, Table, Error give a Table
        ' with two rows and an Error table with one; an empty document element gives an empty
        ' DataSet.
        Dim AdoDs As New DataSet()
        Dim strNode As String
        Dim intI As Long
        Dim xchildNode As XmlNode
        Dim tChildNode As XmlNode
        Dim xtbl As DataTable
        Dim xdr As DataRow
        If xdoc.DocumentElement.HasChildNodes = True Then
            For Each xchildNode In xdoc.DocumentElement.ChildNodes
                ' strNode starts as Nothing, which VB compares as an empty string, so the first
                ' child always opens a table. A table is added together with its first row, so
                ' every table returned has at least one row; GetGoodsDeliverTo and HTMLPageHeader
                ' rely on this.
                If strNode <> xchildNode.Name Then
                    strNode = xchildNode.Name
                    xtbl = New DataTable(strNode)
                    xdr = xtbl.NewRow
                    For intI = 0 To xchildNode.ChildNodes.Count - 1
                        tChildNode = xchildNode.ChildNodes.Item(intI)
                        xtbl.Columns.Add(tChildNode.Name)
                        xdr.Item(tChildNode.Name) = Trim(xchildNode.ChildNodes.Item(intI).InnerText)
                    Next
                    xtbl.Rows.Add(xdr)
                    AdoDs.Tables.Add(xtbl)
                Else
                    ' Later rows reuse the columns of the first row. A field missing from a row is
                    ' left DBNull, and a field name the first row lacked throws, because no such
                    ' column exists.
                    xdr = xtbl.NewRow
                    For intI = 0 To xchildNode.ChildNodes.Count - 1
                        tChildNode = xchildNode.ChildNodes.Item(intI)
                        xdr.Item(tChildNode.Name) = Trim(xchildNode.ChildNodes.Item(intI).InnerText)
                    Next
                    xtbl.Rows.Add(xdr)
                End If
            Next
        End If
        cnvtToDs = AdoDs
    End Function

    '****************************************************************
    'To delete the blank  row from the Grid
    'lngPCol - to check from the particular column only for blank
    'introw - Starting Row for checking for Blank
    '****************************************************************

    Public Sub Delete_Row(ByVal intRow As Integer, ByVal objspread As Object, Optional ByVal LngPCol As Long = 1)
        ' Sets Action with the code 5 on row intRow, then renumbers the rows. From row 1 down,
        ' each row's LngPCol cell receives its own row number while that cell's text is non-empty,
        ' stopping at the first blank; three filled rows get 1, 2 and 3. Col is left at 0.
        ' objspread is late-bound.
        With objspread
            .Row = intRow
            .Action = 5
            .Row = 1
            .Col = LngPCol
            While Len(Trim(.Text)) > 0
                .Text = .Row
                .Row = .Row + 1
                .Col = LngPCol
            End While
            .Col = 0
        End With
    End Sub

    '***************************************************************
    'Purpose: For Function the available Tab Pages.
    '***************************************************************

    Public Sub TabAlign(ByVal MnTab() As TabPage, ByVal TbCntrl As TabControl, ByVal intType As Short)
        ' Rebuilds the tab strip from MnTab. intType 1 shows entries 1, 2 and 3, intType 2 shows
        ' 0, 2 and 3, and any other value leaves the tabs as they are. Clear only detaches the
        ' pages, so MnTab must hold at least four pages and keeps them for the next switch.
        Select Case intType
            Case 1 'To 'Data Entry' TAB
                With TbCntrl
                    .TabPages.Clear()
                    .TabPages.Add(MnTab(1))
                    .TabPages.Add(MnTab(2))
                    .TabPages.Add(MnTab(3))
                End With

            Case 2 'To 'Data Browse' Tab
                With TbCntrl
                    .TabPages.Clear()
                    .TabPages.Add(MnTab(0))
                    .TabPages.Add(MnTab(2))
                    .TabPages.Add(MnTab(3))
                End With

        End Select
    End Sub
    '*****************************************************************
    'Purpose: it is used when Grid is filled for the Browse condition and edit condion
    '****************************************************************
    Public Function LoadGrid(ByVal DsGrid As DataSet, ByVal grd As AxFPUSpreadADO.AxfpSpread, Optional ByVal tblName As String = "") As Boolean
        ' Copies the rows of a DataTable (the named one, or else the first) into the grid: data
        ' row n goes to grid row n+1, and MaxRows is set to the row count. A DataSet without
        ' tables, or a table without rows, returns the default False without touching the grid.
        ' Columns fill grid columns in order, except helper columns whose names end in an
        ' underscore, which go into CellTag instead.
        Dim intRow As Integer
        Dim intCol As Integer
        Dim i As Integer
        Dim tblDirt As Object
        Dim ob1 As Object
        Dim ob2 As Object
        If DsGrid.Tables.Count = 0 Then
            Exit Function
        End If

        If Len(tblName) > 0 Then
            tblDirt = tblName
        Else
            ' tblDirt is an Object so that Tables(tblDirt) picks the by-name or by-index overload
            ' at run time.
            tblDirt = 0 ' Default first table
        End If

        'Block the grid
        Try
            With DsGrid.Tables(tblDirt)
                If .Rows.Count = 0 Then
                    Exit Function
                End If
            End With
            ' BlockGrid is called with False before filling and with True after every row has
            ' loaded. On an exception the error is shown, BlockGrid True still runs and the function
            ' returns False.
            BlockGrid(grd, False)

            With grd
                .MaxRows = DsGrid.Tables(tblDirt).Rows.Count
                For intRow = 0 To DsGrid.Tables(tblDirt).Rows.Count - 1
                    ob1 = DsGrid.Tables(tblDirt).Rows(intRow)
                    i = 0
                    intCol = 0
                    While i < DsGrid.Tables(tblDirt).Columns.Count
                        With grd
                            .Row = intRow + 1
                            .Col = intCol + 1

                            ' Each cell is written according to the grid's cell type at that
                            ' position. Check boxes get Val of the text, combo boxes and plain
                            ' cells get the trimmed text, and float cells get the text formatted
                            ' by TypeNumberDecPlaces: one or three places when set so, otherwise
                            ' two.
                            If .CellType = CellTypeConstants.CellTypeCheckBox Then
                                ob2 = ob1.Item(i)
                                .Value = Val(ob2.ToString)
                            ElseIf .CellType = CellTypeConstants.CellTypeComboBox Then
                                ob2 = ob1.Item(i)
                                .Text = Trim(ob2.ToString)
                            ElseIf .CellType = CellTypeConstants.CellTypeFloat Then
                                If grd.TypeNumberDecPlaces = 1 Then
                                    ob2 = ob1.Item(i)
                                    .Text = Format(ob2.ToString(), "#0.0")
                                ElseIf grd.TypeNumberDecPlaces = 2 Then
                                    ob2 = ob1.Item(i)
                                    .Text = Format(ob2.ToString(), "#0.00")
                                ElseIf grd.TypeNumberDecPlaces = 3 Then
                                    ob2 = ob1.Item(i)
                                    .Text = Format(ob2.ToString(), "#0.000")
                                Else
                                    ob2 = ob1.Item(i)
                                    .Text = Format(ob2.ToString(), "#0.00")
                                End If
                            Else
                                ob2 = ob1.Item(i)
                                .Text = Trim(ob2.ToString)
                            End If

                            ' A following column ending in "_" holds the current cell's CellTag
                            ' and is consumed, so it takes no grid column. A "__" column directly
                            ' after the value column is also caught by this first test. The second
                            ' test catches only a "__" column that follows such a tag column, and
                            ' writes it to the CellTag of grid column 12 in the same row. So Name,
                            ' Id_, Code__ put Name and Id into one grid cell and Code into column
                            ' 12's tag.
                            If i < DsGrid.Tables(tblDirt).Columns.Count - 1 Then
                                If Right(DsGrid.Tables(tblDirt).Columns(i + 1).ColumnName, 1) = "_" Then
                                    grd.CellTag = ob1.Item(i + 1).ToString
                                    i = i + 1
                                End If

                                If i < DsGrid.Tables(tblDirt).Columns.Count - 1 AndAlso Right(DsGrid.Tables(tblDirt).Columns(i + 1).ColumnName, 2) = "__" Then
                                    ' Column 12 is fixed. The next pass sets Col again from
                                    ' intCol, so the following data column is not shifted.
                                    .Col = 12

                                    grd.CellTag = ob1.Item(i + 1).ToString
                                    i = i + 1
                                End If

                            End If
                        End With
                        i = i + 1
                        intCol = intCol + 1
                    End While
                    ob1 = Nothing
                Next intRow
                LoadGrid = True
                BlockGrid(grd, True)
            End With
            Exit Function

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "LoadGrid")
        End Try
        BlockGrid(grd, True)
        LoadGrid = False
    End Function

    '************************************************
    'Purpose: for Retriving Column from Db
    '************************************************

    Public Function GetColumnValue(ByVal StrQuery As String) As Object
        ' Returns an Object array whose element 0 is "Y" when the query gave a row and "N"
        ' otherwise, including on failure, since ExecuateQuery then returns an empty DataSet. With
        ' a row, elements 1 onward hold the first row's values as strings. The array is sized
        ' columns + 2, so its last element is Nothing: two columns give {"Y", v1, v2, Nothing}.
        Dim Ds As New DataSet
        Dim ColumnValue(0) As Object
        Dim intI As Integer
        Ds = ExecuateQuery(StrQuery)
        ColumnValue(0) = "N"
        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                ReDim ColumnValue(Ds.Tables(0).Columns.Count + 1)
                ColumnValue(0) = "Y"
                For intI = 0 To Ds.Tables(0).Columns.Count - 1
                    ColumnValue(intI + 1) = Ds.Tables(0).Rows(0).Item(intI).ToString
                Next
            End If
        End If
        GetColumnValue = ColumnValue
    End Function

    '*******************************************************
    'Purpose: for Billing Amount
    '*******************************************************

    Public Sub figunit()
        ' Appends the words for the last two digits of bal (0 to 99) to words; all results pass
        ' through the module's private working fields. Values 11 to 19 use words2. Every other
        ' value writes a tens word through words3 and a unit word through words1. Because the test
        ' is Int(bal) > 10, the value 10 takes the tens path and gives "Ten " with no unit word;
        ' 34 gives "Thirty Four ".
        unit1 = Val(bal) / 10
        If Int(bal) > 10 And Int(bal) < 20 Then
            Y = words2(Val(bal))
            If word2 <> Space(15) Then
                words = words + word2
            Else
                words = words
            End If
        Else
            unit1 = Val(bal) / 10
            If Int(bal) > 0 Then
                unit2 = Int(unit1)
                If Val(unit1) > 0 Then
                    Y = words3(Val(unit2))
                    If word3 <> Space(15) Then
                        words = words + word3
                    Else
                        words = words
                    End If
                End If
                unit1 = Int(bal) - (unit2 * 10)
                If Int(unit1) > 0 Then
                    Y = words1(Val(unit1))
                    If word1 <> Space(15) Then
                        words = words + word1
                    Else
                        words = words
                    End If
                End If
            End If
        End If
    End Sub
    '*******************************************************
    'Purpose: for rupee in word
    '*******************************************************

    Public Function RupeeInWord(ByVal totamt As Double, ByVal CurCaption As String) As String
        ' Writes an amount in lakhs, thousands, hundreds and units, followed by paise and "Only.".
        ' It resets the shared working fields, builds the paise words, then the lakh words, then
        ' calls thousand, hundrd and figunit, each of which consumes its part of bal. For 1234.5,
        ' the paise are "Fifty ", then "One Thousand ", "Two Hundred " and "Thirty Four " follow,
        ' giving " One Thousand Two Hundred Thirty Four & Fifty Paise  Only.".
        Ps = Space(10)
        words = Space(10)
        word1 = Space(15)
        word2 = Space(15)
        word3 = Space(15)
        Dim Decn, Decn1 As Integer
        Dim Decans As String
        ' AfterDec is the fractional part to two places. The paise digits are then taken as the
        ' last two characters of the amount formatted #0.00, so 1234.5 gives "50". Decn is the
        ' unit digit, and Decans becomes the tens digit.
        Dim AfterDec As String = Format(totamt - Int(totamt), "#0.00")
        Dim strPaise As String
        If Val(AfterDec) > 0 Then
            Decans = Right(Format(totamt, "#0.00"), 2)
            Dim nu As Double = Decans
            Decn = Int(Decans) Mod 10
            Decans = Int(Decans / 10)
            ' Paise cases: tens 0 gives the unit word (.05 is "Five "), unit 0 gives the tens word
            ' from the first digit (.50 is "Fifty "), and tens 1 gives the teen word (.15 is
            ' "Fifteen "). Decn1 is never assigned, so it stays 0, and the last branch takes every
            ' other case as tens then units (.25 is "Twenty Five ").
            If Decans = 0 And Decn > 0 Then
                Y = words1(Val(Decn))
                strPaise = strPaise + word1
            ElseIf Decn = 0 Then
                Y = words3(Val(Left(nu, 1)))
                Y = nu.ToString.Substring(0, 1)
                strPaise = strPaise + word3
            ElseIf Decans = 1 And Decn <> 0 Then
                Y = words2(Val(nu))
                strPaise = strPaise + word2
            ElseIf Decn1 <> 1 Then 'all others
                Y = words3(Val(Decans))
                strPaise = strPaise + word3
                Y = words1(Val(Decn))
                strPaise = strPaise + word1
            End If
        End If
        amt = totamt
        ' A non-zero amount drops the Space(10) filler so the words start empty. For 0 the filler
        ' stays and is trimmed away at the end.
        If amt <> 0 Then
            words = ""
        End If
        ' lak is the amount in lakhs (100000), fraction included, and bal is the remainder below a
        ' lakh; 150000 gives lak 1.5 and bal 50000.
        lak = Val(amt) / 100000
        bal = Val(amt) - (Int(lak) * 100000)
        If Int(lak) > 0 Then
            ' 11 to 19 lakhs use the teen words. Otherwise the tens and unit words are written
            ' separately, and the unit digit picks the noun: a unit digit of 1 gives "Lakh ", any
            ' other gives "Lakhs ". 150000 therefore ends as " One Lakh Fifty Thousand  Only.".
            If Int(lak) > 10 And Int(lak) < 20 Then
                lak = Int(lak)
                Y = words2(Val(lak))
                words = words + word2
                words = words + "Lakhs "
            Else
                lak1 = Int(lak / 10)
                If Val(lak1) > 0 Then
                    Y = words3(Val(lak1))
                    words = words + word3
                End If
                lak = Int(lak) - (Int(lak / 10) * 10)

                If Val(lak) > 0 Then
                    Y = words1(Val(lak))
                    words = words + word1
                End If

                If Val(lak) = 1 Then
                    words = words + "Lakh "
                Else
                    words = words + "Lakhs "
                End If
            End If
        End If
        ' thousand runs only when something below a lakh remains, and hundrd checks bal itself.
        ' The last step writes a bal below 10 with words1 and passes 10 to 99 to figunit; Int
        ' drops the fraction before the unit words are chosen.
        If Int(bal) > 0 Then
            thousand()
        End If
        hundrd()
        If Val(bal) < 10 Then
            Y = words1(Int(bal))
            words = words + word1
        ElseIf Int(bal) <> 0 Then
            figunit()
        End If
        If Val(AfterDec) > 0 Then
            words = Trim(words) & " & " & strPaise & "Paise"
        Else
            words = Trim(words)
        End If
        ' The result starts with one space and has two spaces before "Only.", so an amount of 0
        ' gives just "   Only.".
        words = Space(1) & Trim(words) & "  Only."

        RupeeInWord = words
    End Function

    ''' <summary>
    ''' Writes the hundreds digit of bal and leaves bal as its last two digits: 234 leaves 34 after
    ''' "Two Hundred ". When nothing follows the hundreds, "&amp;" is appended, so 200 ends as "Two
    ''' Hundred &amp;" after trimming.
    ''' </summary>
    Public Sub hundrd()
        If Int(bal) > 0 Then
            hun = Val(bal) / 100
            bal = Int(bal) - (Int(hun) * 100)
            If Int(hun) > 0 Then
                hun = Int(hun)
                Y = words1(Val(hun))
                words = words + word1
            End If
            If Int(bal) <> 0 And Int(hun) > 0 Then
                words = words + "Hundred "
            ElseIf Int(hun) > 0 Then
                words = words + "Hundred " + "" + "&" + "  "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the first two characters of amtp into words in Ps. A first digit of 1 to 9 gives the
    ''' tens word, and the second digit appends the unit with no space; teens replace the whole
    ''' text; a leading 0 gives the unit alone. "25" gives "TwentyFive", "13" gives "Thirteen", "07"
    ''' gives "Seven", and "00" leaves Ps as it was.
    ''' </summary>
    Public Sub psfig()
        Dim amtpn As Object
        amtpn = Trim(amtp)
        If Mid(amtpn, 1, 1) = "1" Then Ps = "Ten"
        If Mid(amtpn, 1, 1) = "2" Then Ps = "Twenty"
        If Mid(amtpn, 1, 1) = "3" Then Ps = "Thirty"
        If Mid(amtpn, 1, 1) = "4" Then Ps = "Forty"
        If Mid(amtpn, 1, 1) = "5" Then Ps = "Fifty"
        If Mid(amtpn, 1, 1) = "6" Then Ps = "Sixty"
        If Mid(amtpn, 1, 1) = "7" Then Ps = "Seventy"
        If Mid(amtpn, 1, 1) = "8" Then Ps = "Eighty"
        If Mid(amtpn, 1, 1) = "9" Then Ps = "Ninety"
        If Mid(amtpn, 2, 1) = "1" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "One"
        If Mid(amtpn, 2, 1) = "2" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Two"
        If Mid(amtpn, 2, 1) = "3" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Three"
        If Mid(amtpn, 2, 1) = "4" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Four"
        If Mid(amtpn, 2, 1) = "5" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Five"
        If Mid(amtpn, 2, 1) = "6" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Six"
        If Mid(amtpn, 2, 1) = "7" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Seven"
        If Mid(amtpn, 2, 1) = "8" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Eight"
        If Mid(amtpn, 2, 1) = "9" And Mid(amtpn, 1, 1) <> "0" Then Ps = Ps + "Nine"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "1" Then Ps = "Eleven"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "2" Then Ps = "Twelve"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "3" Then Ps = "Thirteen"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "4" Then Ps = "Fourteen"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "5" Then Ps = "Fifteen"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "6" Then Ps = "Sixteen"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "7" Then Ps = "Seventeen"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "8" Then Ps = "Eighteen"
        If Mid(amtpn, 1, 1) = "1" And Mid(amtpn, 2, 1) = "9" Then Ps = "Nineteen"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "1" Then Ps = "One"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "2" Then Ps = "Two"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "3" Then Ps = "Three"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "4" Then Ps = "Four"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "5" Then Ps = "Five"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "6" Then Ps = "Six"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "7" Then Ps = "Seven"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "8" Then Ps = "Eight"
        If Mid(amtpn, 1, 1) = "0" And Mid(amtpn, 2, 1) = "9" Then Ps = "Nine"
    End Sub

    ''' <summary>
    ''' Writes the thousands part of bal (0 to 99 thousands, since lakhs are already gone) and
    ''' removes it from bal. 11 to 19 thousands use the teen words; otherwise the tens and unit
    ''' words are written separately before "Thousand ". 50000 gives "Fifty Thousand " and leaves
    ''' bal at 0; 1234.5 gives "One Thousand " and leaves 234.5.
    ''' </summary>
    Public Sub thousand()
        thou = Val(bal) / 1000
        If Int(thou) > 0 Then
            If Int(thou) > 10 And Int(thou) < 20 Then
                thou = Int(thou)
                bal = Val(bal) - (Int(thou) * 1000)
                Y = words2(Val(thou))
                words = words + word2
                words = words + "Thousand "
            Else
                thou = Val(bal) / 1000
                bal = Val(bal) - (Int(thou) * 1000)
                If Int(thou) > 0 Then
                    thou1 = Int(thou / 10)
                    If Val(thou1) > 0 Then
                        Y = words3(Val(thou1))
                        words = words + word3
                    End If
                    thou = Int(thou) - (Int(thou / 10) * 10)
                    If Val(thou) > 0 Then
                        Y = words1(Val(thou))
                        words = words + word1
                    End If
                End If
                words = words + "Thousand "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets word1 to the unit word with a trailing space for 0 to 9, where 0 gives an empty string.
    ''' The result travels through word1, not the return value, which is never assigned and so is 0.
    ''' Any other value leaves word1 as the previous call set it.
    ''' </summary>
    Public Function words1(ByVal one As Double) As Double
        If one = 0 Then word1 = ""
        If one = 1 Then word1 = "One "
        If one = 2 Then word1 = "Two "
        If one = 3 Then word1 = "Three "
        If one = 4 Then word1 = "Four "
        If one = 5 Then word1 = "Five "
        If one = 6 Then word1 = "Six "
        If one = 7 Then word1 = "Seven "
        If one = 8 Then word1 = "Eight "
        If one = 9 Then word1 = "Nine "
    End Function

    ''' <summary>
    ''' Sets word2 for 11 to 19 and returns its argument. For values outside that range, word2 keeps
    ''' its previous content, which is why figunit, thousand and the lakh step call it only inside
    ''' their 11 to 19 tests.
    ''' </summary>
    Public Function words2(ByVal one As Double) As Double
        If one = 0 Then word3 = ""
        If one = 11 Then word2 = "Eleven "
        If one = 12 Then word2 = "Twelve "
        If one = 13 Then word2 = "Thirteen "
        If one = 14 Then word2 = "Fourteen "
        If one = 15 Then word2 = "Fifteen "
        If one = 16 Then word2 = "Sixteen "
        If one = 17 Then word2 = "Seventeen "
        If one = 18 Then word2 = "Eighteen "
        If one = 19 Then word2 = "Nineteen "

        words2 = one
    End Function

    ''' <summary>
    ''' Sets word3 to the tens word for a tens digit of 1 to 9 (1 gives "Ten ", 3 gives "Thirty "),
    ''' or to an empty string for 0. Other values leave word3 unchanged.
    ''' </summary>
    Public Function words3(ByVal one As Double) As Double
        If one = 0 Then word3 = ""
        If one = 1 Then word3 = "Ten "
        If one = 2 Then word3 = "Twenty "
        If one = 3 Then word3 = "Thirty "
        If one = 4 Then word3 = "Forty "
        If one = 5 Then word3 = "Fifty "
        If one = 6 Then word3 = "Sixty "
        If one = 7 Then word3 = "Seventy "
        If one = 8 Then word3 = "Eighty "
        If one = 9 Then word3 = "Ninety "
    End Function
    '******************************************************
    'purpose: function to retrive the User values
    'lngUserId - Primary ke of the User to be reterived
    '******************************************************
    Public Sub RetUser(ByVal lngUserId As Long)
        Dim xmlDoc As XmlDocument
        Dim Ds As New DataSet
        ' Defaults are set before the query, so an empty result or a failed query leaves the
        ' user name None and the buyer ids "(0)".
        gblPassword = ""
        gblUserDet.strUserCode = ""
        gblUserDet.strUserName = ""
        gblUserDet.strBuyerIds = ""
        gblUserDet.strUserName = "None"
        gblUserDet.strBuyerIds = "(0)"
        gblUserDet.PatDept = False
        gblUserDet.SampleDept = False
        gblUserDet.Dept = ""
        gblUserDet.blnBuyerlog = False
        Try
            xmlDoc = New XmlDocument
            Ds = New DataSet("User")
            ' The user id is concatenated as a number. PatDept, SampDept and BuyerLog are selected
            ' as the constant 'N', and AdvOpts as 'Y'. So after a successful read, the two
            ' department flags and blnBuyerlog are False and blnAdvOpts is True.
            Ds = ExecuateQuery("Select isnull(User_Code,'') as UserCode,isnull(User_Name,'') as UserName,'N' as PatDept,'N' as SampDept,Isnull(Department,'') as Dept,'N' as BuyerLog,'Y' as AdvOpts,Emailid as MailId,isnull(Password,'') as Password,User_Active,Special_User,SalesMan,Customer_Log,Branch_Log,User_Id,AdminUser,Auth_User,Trans_Alert_Reqd,SalesInvAlert,PaymentFollowUpAlert,Credit_Access  From ELMEVEX_User_Mst Where User_Id=" & lngUserId)
            If Ds.Tables.Count = 0 Then Exit Sub
            If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
            With Ds.Tables(0)
                With .Rows(0)
                    gblPassword = Trim(.Item("Password")).ToString
                    gblUserDet.strUserCode = Trim(.Item("UserCode")).ToString
                    gblUserDet.strUserName = Trim(.Item("UserName")).ToString
                    ' The comparison with "Y" happens first; Trim turns its Boolean result into
                    ' "True" or "False", which IIf converts back under Option Strict Off.
                    gblUserDet.PatDept = IIf(Trim((.Item("PatDept") = "Y")), True, False)
                    gblUserDet.SampleDept = IIf(Trim((.Item("SampDept") = "Y")), True, False)
                    gblUserDet.Dept = Trim(.Item("Dept")).ToString
                    gblUserDet.blnBuyerlog = IIf(Trim((.Item("BuyerLog") = "Y")), True, False)
                    gblUserDet.blnAdvOpts = IIf(Trim((.Item("AdvOpts") = "Y")), True, False)
                    gblUserDet.User_Active = Trim(.Item("User_Active")).ToString
                    gblUserDet.Special_User = Trim(.Item("Special_User")).ToString
                    ' The special-user value is also copied into the separate Get_Special_User
                    ' field.
                    Get_Special_User = gblUserDet.Special_User
                    gblUserDet.SalesMan = Trim(.Item("SalesMan")).ToString
                    gblUserDet.UserPwd = Trim(.Item("Password")).ToString
                    gblUserDet.Customer_Log = Trim(.Item("Customer_Log")).ToString
                    gblUserDet.Branch_Log = Trim(.Item("Branch_Log")).ToString
                    gblUserDet.User_Id = Trim(.Item("User_Id")).ToString
                    gblUserDet.EMAIL = Trim(.Item("MailId"))
                    gblUserDet.AdminUser = Trim(.Item("AdminUser"))
                    gblUserDet.Auth_User = Trim(.Item("Auth_User"))
                    gblUserDet.Trans_Alert_Reqd = Trim(.Item("Trans_Alert_Reqd"))
                    ' Global User details-----
                    gblAuth_User = Trim(.Item("Auth_User"))
                    gblTrans_Alert_Reqd = Trim(.Item("Trans_Alert_Reqd"))
                    SalesInvAlert = Trim(.Item("SalesInvAlert"))
                    PaymentFollowUpAlert = Trim(.Item("PaymentFollowUpAlert"))
                    gblUserDet.Credit_Access = Trim(.Item("Credit_Access"))
                End With
            End With
            Ds = Nothing

        Catch Excep As NullReferenceException
            ' A NullReferenceException is swallowed without a message and keeps whatever fields
            ' were set before it; other exceptions are shown with their full text.
            Ds = Nothing
        Catch er As Exception
            MsgBox(er.ToString, MsgBoxStyle.Information, "User Reterival")
            Ds = Nothing
        End Try
    End Sub

    '*******************************************************
    '*******************************************************
    Public Function SQlDtFormat(ByVal Dt As Date) As String
        ' Gives the same year, month and day text as DtToYMD.
        If IsDate(Dt) <> True Then Exit Function
        Dim strDt As String
        strDt = Year(Dt) & IIf(Month(Dt) < 10, "0" & Month(Dt), Month(Dt)) & _
                        IIf(DateAndTime.Day(Dt) < 10, "0" & DateAndTime.Day(Dt), DateAndTime.Day(Dt))
        SQlDtFormat = strDt
    End Function

    Public Sub TextGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim intColor As Integer
        ' Colours the focused control with a fixed light tint given as an OLE RGB value, and
        ' TextLostFocus puts white back. sender is late-bound, so any control with BackColor can
        ' share these handlers.
        intColor = RGB(247, 254, 214)
        sender.BackColor = System.Drawing.ColorTranslator.FromOle(intColor)

    End Sub

    Public Sub TextLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = Color.White
    End Sub

    '*****************************************************************
    'Purpose: this function is used for the saving the data in sql server from the datetimepicker
    'Parameter: DtpDt-DateTimepicker Date
    '*****************************************************************
    Public Function GetDtString(ByVal DtpDt As DateTimePicker) As String
        ' Quotes the date for direct use in SQL text: the year, two-digit month and two-digit day
        ' inside single quotes. The parts are read back from the picker's Text, so that text must
        ' parse as a date under the current culture.
        GetDtString = "'" & Year(DtpDt.Text) & IIf(Month(DtpDt.Text) < 10, "0" & Month(DtpDt.Text), Month(DtpDt.Text)) & _
                            IIf(DateAndTime.Day(DtpDt.Text) < 10, "0" & DateAndTime.Day(DtpDt.Text), DateAndTime.Day(DtpDt.Text)) & "'"
    End Function

    '*****************************************************************
    'Purpose: For Clearing the field blank if empty in Estimation form
    '*****************************************************************
    Public Sub TextKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Once the text is blank, the Tag is cleared too, so a value stored in Tag does not
        ' outlive the text it belonged to.
        If Len(Trim(sender.Text)) = 0 Then
            sender.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Prints one critical path as an HTML report. It reads the rows of VCritcalPath for lngCritId
    ''' and builds a header block from the first row (company, buyer, style, order, critical number,
    ''' date). Then come one group per StypeId and a "Prepared By" line with the current user's
    ''' name. The page is written to Report.html under CommonAppDataPath and shown in frmReports;
    ''' with no rows, a message appears, an old Report.html is removed, and the routine stops.
    ''' </summary>
    Public Sub CriticalSamplePrint(ByVal lngCritId As Long)
        Dim xml As New XmlDocument
        Dim client As New WovenService()
        Dim ds As New DataSet
        Dim strData As String
        Dim dtFileName As String
        Dim strQuery As String
        Dim strHeader_TotString As String
        Dim strRowString As String
        Dim strTotString As String
        Dim strSTypeString As String
        Dim strCompSignString As String
        Dim dtrCompFooter As DataRow
        Dim strReportName As String
        Dim StypeRows() As DataRow
        Dim intI_Master As Long
        Dim intI_MasterClosing As Integer
        Dim intI_Mater As Integer
        Dim intI_count As Integer
        Dim intI_Row As Integer

        Try
            strReportName = ""
            strRowString = ""
            strHeader_TotString = ""
            strSTypeString = ""
            strRowString = "<TR><TD Width = 35 Align =  Center> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "
            strQuery = ""
            strQuery = "Select * from VCritcalPath Where Criticalid=" & lngCritId
            strData = client.ExecuteQuery(strQuery).OuterXml
            strReportName = "Fabric Development" & lngCritId
            strHeader_TotString = "<Html><Body>" & _
             "<H4 Align=Center > <Font Face=Verdana> Fabric Development </Font> <br><br>" & _
             "<TABLE border=0 align=center cellspacing = 0 Width  =  600>"

            ''Master Record            
            Dim xdoc As New XmlDocument
            xdoc.LoadXml(strData)
            ds = cnvtToDs(xdoc)


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Critical path")
            Exit Sub
        End Try

        ' ds is rebuilt from the same reply text through GetDataSet, with the file name from
        ' CreateFileName passed along.
        dtFileName = CreateFileName("MasterReport")
        ds = GetDataSet(strData, dtFileName)
        Try
            If ds.Tables.Count <> 0 Then
                ''Compny with address

                dtrCompFooter = ds.Tables(0).Rows(0)
                strHeader_TotString = strHeader_TotString & _
                "<TR><TD Width = 300 Align =  left > <Font Face=Verdana size=1> Company : " & Trim(dtrCompFooter.Item("Company")) & "&nbsp;</FONT> </TD> "
                strHeader_TotString = strHeader_TotString & _
                "<TD Width = 300 Align =  left > <Font Face=Verdana size=1><b> Buyer : </b>" & Trim(dtrCompFooter.Item("Buyer")) & "&nbsp;</FONT></TD></TR> "
                strHeader_TotString = strHeader_TotString & _
               "<TR><TD Width = 300 Align =  left > <Font Face=Verdana size=1><b>  Style :</b> " & Trim(dtrCompFooter.Item("Style")) & "&nbsp;</FONT> </TD> "
                strHeader_TotString = strHeader_TotString & _
                "<TD Width = 300 Align =  left > <Font Face=Verdana size=1><b> OrderNo : " & Trim(dtrCompFooter.Item("OrderNo")) & "&nbsp;</FONT></TD></TR> "

                strHeader_TotString = strHeader_TotString & _
            "<TR><TD Width = 300 Align =  left > <Font Face=Verdana size=1><b>  CriticalNo : " & Trim(dtrCompFooter.Item("Criticalid")) & "</b>&nbsp;</FONT> </TD> "
                strHeader_TotString = strHeader_TotString & _
                "<TD Width = 300 Align =  left > <Font Face=Verdana size=1>  Date : " & Trim(dtrCompFooter.Item("EntryDDt")) & "&nbsp;</FONT></TD></TR> "


                strHeader_TotString = strHeader_TotString & "</TABLE><br>"

                strHeader_TotString = strHeader_TotString & "<TABLE border=1 Align=Center cellspacing = 0 Width  =  750><TR>" & _
                "<TD Width = 50 Align =  Center > <Font Face=Verdana size=1><b>  SNo  </b></FONT> </TD> " & _
                "<TD Width = 100 Align =  Center> <Font Face=Verdana size=1><b> Package Details </b></FONT> </TD> " & _
                "<TD colspan=2  Width = 150 Align =  Center> <Font Face=Verdana size=1 Color=Black><b> Fabric </b></FONT> </TD>" & _
                "<TD Width = 75 Align =  Center > <Font Face=Verdana size=1><b>  Critical Date   </b></FONT></TD> " & _
                "<TD Width = 75 Align =  Center> <Font Face=Verdana size=1><b> Due Date </b></FONT></TD> " & _
                "<TD Width = 75 Align =  Center> <Font Face=Verdana size=1 Color=Black><b> Completed </b></FONT> </TD>" & _
                "<TD Width = 225 Align =  Center> <Font Face=Verdana size=1 Color=Black><b> Comments </b></FONT> </TD></TR>"

                ' Rows are grouped by StypeId. intI_MasterClosing counts the rows already written,
                ' and a row opens a group only when its index equals that count. The group's size
                ' comes from a Select on StypeId, and its rows are taken as the next consecutive
                ' rows, so rows of one StypeId must come together. With StypeId 1, 1, 2: row 0
                ' opens a group of two, the count becomes 2, row 1 is skipped, and row 2 opens a
                ' group of one.
                For intI_Master = 0 To ds.Tables(0).Rows.Count - 1
                    If intI_Master = intI_MasterClosing Then
                        intI_count = intI_count + 1
                        ' The columns from the XML are strings, so the StypeId value is quoted in
                        ' the filter.
                        StypeRows = ds.Tables(0).Select("StypeId='" & Val(ds.Tables(0).Rows(intI_Master).Item("stypeId")) & "'")
                        intI_Mater = StypeRows.Length
                        With ds.Tables(0).Rows(intI_Master)

                            ' Each group gets a grey row with its serial number, package, fabric,
                            ' dates and completed flag, followed by a row of sub-headings for its
                            ' detail rows.
                            strSTypeString = strSTypeString & _
                             "<TR bgcolor=""#cccccc ="" > <TD Width = 35 NoWrap  align  = center><Font Face=Verdana size=1 Color=Black>" & Val(intI_count) & "</FONT> </TD>" & _
                              " <TD  ><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("PackDtl")) & "&nbsp;</FONT> </TD>" & _
                               " <TD  colspan=2 ><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("FabricDesc")) & " &nbsp;</FONT> </TD>" & _
                                " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("SentDDt")) & "&nbsp;</FONT> </TD>" & _
                                  " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ReqDDt")) & "&nbsp;</FONT> </TD>" & _
                                  " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Completed")) & " &nbsp;</FONT> </TD>" & _
                              " <TD   ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD></TR>" & _
                               " <TR><TD  Rowspan=1 Align=center ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD>" & _
                              " <TD  Rowspan=1 Align=center ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD>" & _
                                " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>DT</b></FONT></TD>" & _
                                " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>Sent/Recd</b></FONT> </TD>" & _
                                  " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>Approved</b></FONT> </TD>" & _
                                  " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>To</b></FONT></TD>" & _
                                  " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>Combo</b></FONT></TD>" & _
                          " <TD Rowspan=1 Align=center ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD></TR>"

                        End With
                        ' The first detail row of a group also opens two empty cells spanning
                        ' intI_Mater rows, so the detail cells line up under the sub-headings;
                        ' later rows carry only their six cells.
                        Dim Opened As Boolean = False
                        For intI_Row = intI_Master To intI_Master + StypeRows.Length - 1
                            intI_MasterClosing = intI_MasterClosing + 1
                            If Opened Then
                                strSTypeString = strSTypeString & _
                                  " <TR><TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("SDDt")) & "&nbsp;</FONT> </TD>" & _
                                          " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Type")) & "&nbsp;</FONT> </TD>" & _
                                            " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Approved")) & "&nbsp;</FONT> </TD>" & _
                                            " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Sto")) & "&nbsp;</FONT> </TD>" & _
                                            " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Combo")) & "&nbsp;</FONT> </TD>" & _
                                            " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Comments")) & "&nbsp;</FONT> </TD></TR>"

                            Else

                                Opened = True
                                strSTypeString = strSTypeString & _
                                  " <TR><TD  rowspan=" & intI_Mater & "><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>" & _
                                   " <TD  rowspan=" & intI_Mater & "><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>" & _
                                           " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("SDDt")) & "&nbsp;</FONT> </TD>" & _
                                           " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Type")) & "&nbsp;</FONT> </TD>" & _
                                             " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Approved")) & "&nbsp;</FONT> </TD>" & _
                                              " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Sto")) & "&nbsp;</FONT> </TD>" & _
                                             " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Combo")) & "&nbsp;</FONT> </TD>" & _
                                             " <TD   ><Font Face=Verdana size=1 Color=Black>" & Trim(ds.Tables(0).Rows(intI_Row).Item("Comments")) & "&nbsp;</FONT> </TD></TR>"

                            End If

                        Next
                    End If
                Next
                strSTypeString = strSTypeString & " </Table><P></P>"
                dtrCompFooter = Nothing
            Else
                MsgBox("Records Not found", MsgBoxStyle.Information, "Fabric Development")
                ' An existing Report.html is deleted so that an earlier report is not left to be
                ' shown.
                If (Dir(Application.CommonAppDataPath & "\" & "Report.html", FileAttribute.Normal) <> "") Then
                    Kill(System.Windows.Forms.Application.CommonAppDataPath & "\" & "Report.html")
                End If
                Exit Sub
            End If
            strCompSignString = " <Table border=0 Align=Center cellspacing = 0 Width  =  750>" & _
                         "<TR><TD align=left> Prepared By : <B>" & gblUserDet.strUserName & "</B></TD></TR>" & _
                         "</Table>"
            strTotString = strHeader_TotString & strSTypeString & strCompSignString
            strTotString = strTotString & "  </Body></Html>"
            If (Dir(Application.CommonAppDataPath & "\" & "Report.html", FileAttribute.Normal) <> "") Then
                Kill(System.Windows.Forms.Application.CommonAppDataPath & "\" & "Report.html")
            End If

            Dim objfile1 As FileStream
            Dim objWriter1 As StreamWriter
            Dim RepForm As frmReports
            ' FileMode.Create overwrites the file. The writer and the stream are closed before the
            ' viewer navigates to it, so the whole page is on disk first.
            objfile1 = New FileStream(Application.CommonAppDataPath & "\" & "Report.html", FileMode.Create)
            objWriter1 = New StreamWriter(objfile1)
            objWriter1.Write(strTotString)
            objWriter1.Close()
            objfile1.Close()
            RepForm = New frmReports()
            RepForm.WebControl.Navigate2(Application.CommonAppDataPath & "\" & "Report.html")
            RepForm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Critical Path")
        End Try
    End Sub
    '*************************************************
    'Purpose: Add All option to the combo_box
    'sample and patern are combined in drop down box 
    '*************************************************
    Public Function GetGenderRecords(ByRef objGender As ComboBox)
        '***** LOAD DIVISION NAME TO THE COMBO BOX ******************
        Try
            ' Adds "All" with item data 0, then each division from tblDivMst in name order, with
            ' its DivId as item data through the VB6 compatibility support. Items already in the
            ' box stay, so calling it on a filled combo adds the list again. The function declares
            ' no type and returns Nothing.
            Dim ds As New DataSet
            Dim strsql As String

            objGender.Items.Add("All")
            Support.SetItemData(objGender, objGender.Items.Count - 1, 0)

            strsql = "Select DivId,Division from tblDivMst Order by Division"
            ds = ExecuateQuery(strsql)
            If ds.Tables.Count = 0 Then Exit Function
            Dim intI As Integer
            Dim dr As DataRow
            For intI = 0 To ds.Tables(0).Rows.Count - 1
                dr = ds.Tables(0).Rows(intI)
                objGender.Items.Add(dr.Item("Division"))
                ' The column is asked for as "Divid". DataRow lookup by name falls back to a
                ' case-insensitive match, so it finds DivId.
                Support.SetItemData(objGender, objGender.Items.Count - 1, Val(dr.Item("Divid")))
                dr = Nothing
            Next
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Function

    '*****************************************************************
    'Purpose: will set the process id while selecting the processname
    'redundant
    '*****************************************************************
    Public Function SetValueMember(ByRef objGender As ComboBox)
        Try
            Dim ds As New DataSet
            Dim strsql As String
            ' Binds the combo to the process names of Type 'C', in name order. The columns come
            ' from the XML conversion as strings, so SelectedValue is the id as text.
            strsql = "Select ProdProcessId,ProdName from tblProdProcessMst Where Type='C' Order by ProdName"
            ds = ExecuateQuery(strsql)
            If ds.Tables.Count = 0 Then Exit Function

            objGender.DataSource = ds.Tables(0)
            objGender.ValueMember = "ProdProcessId"
            objGender.DisplayMember = "ProdName"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    '*****Purpose: Temporary purpose only------
    Public Function CreateXMlFile()
        ' Creates PicDs with a single row: ImageId 0, URL from strWebRef, OpType "Edit". PicDr
        ' keeps that row so UpdateXMlFile can change it; calling this again starts a new set and a
        ' new row.
        PicDs = New DataSet("ImageDS")
        PicDt = New DataTable("ImageDT")
        With PicDt
            .Columns.Add("ImageId", Type.GetType("System.Int64"))
            .Columns.Add("URL", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        PicDr = PicDt.NewRow
        PicDr.Item("ImageId") = 0
        PicDr.Item("URL") = strWebRef
        PicDr.Item("OpType") = "Edit"
        PicDt.Rows.Add(PicDr)
        PicDs.Tables.Add(PicDt)
    End Function
    Public Sub UpdateXMlFile(ByVal ImgId As Integer)
        ' Needs CreateXMlFile to have run first. The row is updated, the set is written to a fixed
        ' file at the root of drive C, and the program at ExePath is started without waiting for
        ' it.
        PicDr.Item("ImageId") = Val(ImgId)
        PicDr.Item("OpType") = "Edit"
        PicDs.AcceptChanges()
        PicDs.WriteXml("C:\Image.xml")
        Process.Start(ExePath)
    End Sub

    '*************************************************************
    'Purpose: This function will return the image id from the order image table for the order id passed  
    '*************************************************************
    Public Function GetImageId(ByVal OrderID As Integer) As Integer
        ' Returns the first ImageId recorded for the order, or 0 when the result is Nothing, has
        ' no table, or has no row.
        Dim ds As DataSet = New DataSet
        Dim strSql As String
        strSql = "Select ImageId from tblorderimagedtl where OrderId=" & OrderID
        ds = ModMain.ExecuteQuery(strSql)
        If ds Is Nothing Then Return 0
        If ds.Tables.Count = 0 Then Return 0
        If ds.Tables(0).Rows.Count = 0 Then Return 0
        Return Val(ds.Tables(0).Rows(0).Item(0))
    End Function
    Public Function UpdateCM_Template(ByVal NoofMachineRequired As Integer, ByVal OutputPerHour As Integer, ByVal CostPerHour As Double) As Boolean
        Dim strSql As String
        ' Drops the view ViewCMTemplate when it exists and recreates it through Exec as a one-row
        ' select of the three values as constants. (3, 40, 12.5) gives "Select 3 as
        ' NoofMachineRequired, 40 as OutputPerHour, 12.5 as CostPerHour". The numbers are pasted
        ' into the SQL text in their default string form.
        strSql = " if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[ViewCMTemplate]')) " & vbCrLf & _
                " Begin " & vbCrLf & _
                " drop View [dbo].[ViewCMTemplate]   " & vbCrLf & _
                " End  Exec('create View ViewCMTemplate  As  " & vbCrLf & _
                " Select " & NoofMachineRequired & " as  NoofMachineRequired, " & OutputPerHour & " as  OutputPerHour, " & CostPerHour & " as CostPerHour')"
        Return Not GetDSet(strSql).Tables.Contains("Error")
    End Function
    Public Sub RetParmeter(Optional ByVal lngCompanyId As Long = 0)
        Try
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            gblConfigDs = New DataSet("ParaMeters")
            ' Loads the parameters of all companies, ordered by Company_Id. If the query fails,
            ' ExecuateQuery returns an empty DataSet and gblConfigDs becomes that empty DataSet.
            gblConfigDs = ExecuateQuery("Select * From ELMEVEX_PARAMETERS_MST Order by Company_Id")

        Catch Excep As NullReferenceException
        Catch Ex As Exception
            MsgBox(Ex.ToString, MsgBoxStyle.Information, "Parameters Configuration")
        End Try
    End Sub

    '-------------------------------------------------------------------------
    'Purpose: User-wise Selection of Request/Search page filling for filters
    '-------------------------------------------------------------------------
    Public Sub RetUserParameter(Optional ByVal IngcompanyId As Long = 0)
        Try
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            gblUserConfigDs = New DataSet("UserParaMeters")
            ' Loads the rows of all companies, ordered by Company_Id. On failure gblUserConfigDs
            ' becomes an empty DataSet.
            gblUserConfigDs = ExecuateQuery("Select * From ELMEVEX_USER_PARAMETERS_MST Order by Company_Id")

        Catch Excep As NullReferenceException
        Catch Ex As Exception
            MsgBox(Ex.ToString, MsgBoxStyle.Information, "User Parameters Configuration")
        End Try

    End Sub

    '********************************************************
    'Purpose : Common Report generation program
    '********************************************************
    Public Function Report_Process(ByRef Obj As ReportDocument, ByVal Copies As Integer)

        ' Acts on the shared RepResult. Print sends Copies copies of Obj straight to the printer
        ' with collation off and shows any error. Preview shows Obj in a new frmCryReport without
        ' waiting. Cancel does nothing, and the function returns Nothing in every case.
        Select Case RepResult
            Case Result.Print
                Try
                    Obj.PrintToPrinter(Copies, False, 0, 0)
                Catch E As Exception
                    MsgBox(E.Message, MsgBoxStyle.Critical, "Report")
                End Try
            Case Result.Preview
                Dim objFrmPrev As frmCryReport
                objFrmPrev = New frmCryReport
                objFrmPrev.crv.ReportSource = Obj
                objFrmPrev.Show()
            Case Result.Cancel
        End Select

    End Function

    ''' <summary>
    ''' Prints a local report without preview: renders it as PDF into a temporary file and hands
    ''' that file to the system print command (lp), Copies copies.
    ''' </summary>
    Public Sub RDLC_Direct_Print(ByVal Report As Microsoft.Reporting.WinForms.LocalReport, ByVal Copies As Integer)
        ' The file name carries the time to the millisecond, so successive prints do not overwrite
        ' each other, and a Copies value below 1 is raised to 1. The call waits for lp to exit, so
        ' the caller is held until the job has been handed over. Render and write errors are not
        ' caught.
        Dim warnings As Microsoft.Reporting.WinForms.Warning() = Nothing
        Dim streamids As String() = Nothing
        Dim mimeType As String = Nothing, encoding As String = Nothing, extension As String = Nothing
        Dim bytes As Byte() = Report.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)
        Dim FileName As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "RDLC_Print_" & Format(Now, "yyyyMMddHHmmssfff") & ".pdf")
        System.IO.File.WriteAllBytes(FileName, bytes)
        Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start("lp", "-n " & Math.Max(1, Copies) & " """ & FileName & """")
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' A found voucher's print (the voucher screens' toolbar Print): after the print question, the procedure's rows
    ''' for the voucher (its Id as IdParam) go to the report viewer as Report (RDLC\Report.rdlc, data source
    ''' Report_Procedure), with the company and the voucher's values (name, value, name, value ...) as its parameters.
    ''' </summary>
    Public Sub VoucherPrint(ByVal Owner As Form, ByVal Id As Long, ByVal IdParam As String, ByVal Procedure As String, ByVal Report As String, ByVal ParamArray Values As String())
        ' An Id of 0 ends the call before any question is asked. The procedure's first table feeds
        ' the report, and a missing DataSet or table gives "No Record Found". Values are read in
        ' pairs, so {"No", "V12", "Date", "x"} adds No = V12 and Date = x after CompanyName. A
        ' final unpaired element is skipped, because the loop stops at Length - 2.
        If Id = 0 OrElse MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Owner.Text) = MsgBoxResult.No Then Exit Sub
        Dim Param As New WovenServ.SqlParameter With {.ParameterName = IdParam, .DbType = WovenServ.DbType.Int64, .Value = Id}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure(Procedure, New WovenServ.SqlParameter() {Param}).OuterXml, "")
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then MsgBox("No Record Found", MsgBoxStyle.Information, Owner.Text) : Exit Sub
        Dim Viewer As New frmRDLCReportViewer
        Viewer.ReportViewer1.LocalReport.ReportPath = Application.StartupPath & "\RDLC\" & Report & ".rdlc"
        ' The data source name must match the dataset name inside the RDLC file, or the report
        ' finds no data.
        Viewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource(Report & "_" & Procedure, Ds.Tables(0)))
        Dim Params As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        Dim Company As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = "CompanyName"}
        Company.Values.Add(gblCompDet.Company) : Params.Add(Company)
        For i As Integer = 0 To Values.Length - 2 Step 2
            Dim R As New Microsoft.Reporting.WinForms.ReportParameter With {.Name = Values(i)}
            R.Values.Add(Values(i + 1)) : Params.Add(R)
        Next
        Viewer.ReportViewer1.LocalReport.SetParameters(Params)
        Viewer.ReportViewer1.RefreshReport()
        Viewer.Show()
    End Sub

    Public Sub ToolbarWhenAddandPrint(ByVal tolbar As ToolBar)

        ' Shows positions 0, 5, 6, 7, 8 and 9 and hides 1 to 4. Position 10 is left as it was, and
        ' position 9 is skipped on a 9-button toolbar.
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then
                .Buttons(0).Visible = True           'New
            End If
            If Len(.Buttons(1).Tag) > 0 Then
                .Buttons(1).Visible = False          'Edit
            End If
            If Len(.Buttons(2).Tag) > 0 Then
                .Buttons(2).Visible = False          'Delete
            End If
            If Len(.Buttons(3).Tag) > 0 Then
                .Buttons(3).Visible = False         'Save
            End If
            If Len(.Buttons(4).Tag) > 0 Then
                .Buttons(4).Visible = False          'New
            End If
            If Len(.Buttons(5).Tag) > 0 Then
                .Buttons(5).Visible = True           'Exit
            End If
            If Len(.Buttons(6).Tag) > 0 Then
                .Buttons(6).Visible = True          'Cancel
            End If
            If Len(.Buttons(7).Tag) > 0 Then
                .Buttons(7).Visible = True           'Exit
            End If
            If Len(.Buttons(8).Tag) > 0 Then
                .Buttons(8).Visible = True           'Export
            End If
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then
                .Buttons(9).Visible = True           'Export
            End If

        End With
    End Sub
    ''' <summary>
    ''' Returns "#0" followed by a point and Digits zeros for Digits 0 to 10, so 3 gives "#0.000";
    ''' any other count returns Nothing. The result is declared Object, and the module's format
    ''' fields are computed from it at start-up.
    ''' </summary>
    Public Function Get_Decimal_Format(ByVal Digits As Integer)
        Dim Gen_Roundoff_Format As Object
        Select Case Digits
            Case 0
                Gen_Roundoff_Format = "#0"
            Case 1
                Gen_Roundoff_Format = "#0.0"
            Case 2
                Gen_Roundoff_Format = "#0.00"
            Case 3
                Gen_Roundoff_Format = "#0.000"
            Case 4
                Gen_Roundoff_Format = "#0.0000"
            Case 5
                Gen_Roundoff_Format = "#0.00000"
            Case 6
                Gen_Roundoff_Format = "#0.000000"
            Case 7
                Gen_Roundoff_Format = "#0.0000000"
            Case 8
                Gen_Roundoff_Format = "#0.00000000"
            Case 9
                Gen_Roundoff_Format = "#0.000000000"
            Case 10
                Gen_Roundoff_Format = "#0.0000000000"
        End Select
        Return Gen_Roundoff_Format
    End Function
    Public Function Get_AccLedgerName(ByVal AccParent As String)
        Dim Ds As New DataSet
        Dim strVoucherNo As String = ""
        Dim strsql As String = ""
        Dim strxmldata As String = ""
        Dim wservice As New WovenService()
        Dim strAcc_Head As String = ""
        ' Doubling single quotes keeps AccParent a single SQL literal: a'b becomes 'a''b'. Returns
        ' the AcName of the first matching row, or an empty string when there is none.
        strsql = " Select * from elmevex_Acc_Grp_Led where AcParent='" & Replace(AccParent, "'", "''") & "'"
        strxmldata = wservice.ExecuteQuery(strsql.ToString()).OuterXml
        Ds = GetDataSet(strxmldata)

        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                strAcc_Head = Ds.Tables(0).Rows(0)("AcName").ToString
            End If
        End If

        Return strAcc_Head
    End Function
    Public Function Chk_AccParent_Tax(ByVal GroupId As Integer) As Boolean
        Dim Ds As New DataSet
        Dim strsql As String = ""
        Dim strxmldata As String = ""
        Dim wservice As New WovenService()
        Dim strAcc_Head As String = ""
        Dim blnAccTax As Boolean = False

        ' True when the group or ledger GroupId has an AcLevel above 0 and its AcParent starts
        ' with the fixed 15-character code in the query. A failed service call throws to the
        ' caller.
        strsql = " Select * from elmevex_Acc_Grp_Led where Left(AcParent,15)='000010000700024' and AcLevel>0 and Grp_Led_Id=" & GroupId.ToString
        strxmldata = wservice.ExecuteQuery(strsql.ToString()).OuterXml
        Ds = GetDataSet(strxmldata)

        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                blnAccTax = True
            End If
        End If

        Return blnAccTax
    End Function
    Public Function Chk_AccPar_StockOpening(ByVal GroupId As Integer) As Boolean
        Dim Ds As New DataSet
        Dim strsql As String = ""
        Dim strxmldata As String = ""
        Dim wservice As New WovenService()
        Dim strAcc_Head As String = ""
        Dim blnAccTax As Boolean = False

        ' Same test as Chk_AccParent_Tax, with its own fixed 15-character parent prefix.
        strsql = "  Select * from elmevex_Acc_Grp_Led where   Left(AcParent,15)='000020001000027' and AcLevel>0 and Grp_Led_Id=" & GroupId.ToString
        strxmldata = wservice.ExecuteQuery(strsql.ToString()).OuterXml
        Ds = GetDataSet(strxmldata)

        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                blnAccTax = True
            End If
        End If

        Return blnAccTax
    End Function
    Public Function Chk_AccPar_Tax(ByVal GroupId As Integer) As Boolean
        Dim Ds As New DataSet
        Dim strsql As String = ""
        Dim strxmldata As String = ""
        Dim wservice As New WovenService()
        Dim strAcc_Head As String = ""
        Dim blnAccTax As Boolean = False

        ' Same test again, comparing only the first 10 characters of AcParent.
        strsql = " Select * from elmevex_Acc_Grp_Led where Left(AcParent,10)='0000300014' and AcLevel>0 and Grp_Led_Id=" & GroupId.ToString
        strxmldata = wservice.ExecuteQuery(strsql.ToString()).OuterXml
        Ds = GetDataSet(strxmldata)

        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                blnAccTax = True
            End If
        End If

        Return blnAccTax
    End Function
    Public Function Get_Tax_GrpIds() As String
        Dim Ds As New DataSet
        Dim strsql As String = ""
        Dim strxmldata As String = ""
        Dim wservice As New WovenService()
        Dim blnAccTax As Boolean = False
        Dim strTaxGrpIds As String = ""

        ' Although Grp_Led_Id is selected, the list is built from AcName. It joins with commas the
        ' names of all rows under the same parent prefix as Chk_AccParent_Tax. Names A and B give
        ' "A,B", and no rows give an empty string.
        strsql = " Select Grp_Led_Id,AcName from elmevex_Acc_Grp_Led where Left(AcParent,15)='000010000700024' and AcLevel>0 "
        strxmldata = wservice.ExecuteQuery(strsql.ToString()).OuterXml
        Ds = GetDataSet(strxmldata)

        If Ds.Tables.Count <> 0 Then
            If Ds.Tables(0).Rows.Count <> 0 Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    strTaxGrpIds = strTaxGrpIds & Ds.Tables(0).Rows(i)("AcName").ToString & ","
                Next
            End If
        End If
        If strTaxGrpIds.Length <> 0 Then
            ' Left drops the trailing comma that follows the last name.
            strTaxGrpIds = Left(strTaxGrpIds, strTaxGrpIds.Length - 1)
        End If
        Return strTaxGrpIds
    End Function

End Module
End Namespace
