' Opens modal lookup dialogs for enquiries, patterns and samples and returns the chosen row as a
' typed record. It also provides a key filter for numeric text boxes. Each lookup method first
' fills the shared StrColName, StrColCap and StrColWidth arrays and the HelpQry SQL text. It then
' builds a frmHelp, shows it only when PopulateControls returns True, and disposes it. Finally it
' copies row 0 of the shared HelpDT into its return value. Because every lookup writes the same
' shared fields, lookups must not overlap, and strCond is pasted straight into the WHERE clause.
Option Strict Off
Option Explicit On
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Returns the chosen enquiry with Ret True, and leaves Ret unset when HelpDT has no rows.
    ''' strCond is appended after the join conditions, for example " And E.BuyerID=5".
    ''' blnChkBuyerLog further limits rows to gblUserDet.strBuyerIds and shows lblLog on the form.
    ''' </summary>
    Public Function EnqHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal blnChkBuyerLog As Boolean = False) As EnqType
        ' New Object(22) gives slots 0 to 22, and only 0 to 21 are filled. Entry i of the three
        ' arrays describes the same column, so keep them in step with each other and with the
        ' SELECT list.
        StrColName = New Object(22) {}
        StrColCap = New Object(22) {}
        StrColWidth = New Object(22) {}

        StrColName(0) = "EnqSno"
        StrColName(1) = " EnqNo "
        StrColName(2) = " EnqDt "
        StrColName(3) = " OrderNo"
        StrColName(4) = " Style"
        StrColName(5) = " ArtNo"
        StrColName(6) = " Garment"
        StrColName(7) = " GarmentID"
        StrColName(8) = " Co.Country"
        StrColName(9) = " CountryID"
        StrColName(10) = " Buyer "
        StrColName(11) = " BuyerID "
        StrColName(12) = " Company "
        StrColName(13) = " CompanyID "
        StrColName(14) = "AppxDelDt"
        StrColName(15) = "Appxqty"
        StrColName(16) = "QtyUnit"
        StrColName(17) = "Fsource"
        StrColName(18) = "Tsource"
        StrColName(19) = "Remarks"
        StrColName(20) = "Fabric"
        StrColName(21) = "Status"


        StrColCap(0) = "EnqNo"
        StrColCap(1) = "EnqNo"
        StrColCap(2) = "EnqDt"
        StrColCap(3) = " OrderNo"
        StrColCap(4) = " Style"
        StrColCap(5) = " Art No."
        StrColCap(6) = " Garment"
        StrColCap(7) = " GarmentID"
        StrColCap(8) = " Country"
        StrColCap(9) = " CountryID"
        StrColCap(10) = " Buyer "
        StrColCap(11) = " BuyerID "
        StrColCap(12) = " Company "
        StrColCap(13) = " CompanyID "
        StrColCap(14) = "AppxDelDt"
        StrColCap(15) = "Appxqty"
        StrColCap(16) = "QtyUnit"
        StrColCap(17) = "Fabric Source"
        StrColCap(18) = "Trim source"
        StrColCap(19) = "Remarks"
        StrColCap(20) = "Fabric"
        StrColCap(21) = "Status"

        ' IDs and the detail fields get width 0, but they are still selected, so they come back in
        ' HelpDT for the result below.
        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        StrColWidth(3) = 100
        StrColWidth(4) = 70
        StrColWidth(5) = 100
        StrColWidth(6) = 80
        StrColWidth(7) = 0
        StrColWidth(8) = 80
        StrColWidth(9) = 0
        ' A strCond that mentions BuyerID zeroes the Buyer name width; " And E.BuyerID=5"
        ' lowercases to text containing "buyerid". This test runs before the buyer-log clause is
        ' appended, so that clause alone never zeroes the column.
        If InStr(LCase(strCond), LCase("BuyerID")) <> 0 Then
            StrColWidth(10) = 0
        Else
            StrColWidth(10) = 80
        End If
        StrColWidth(11) = 0
        ' The same rule applies to CompanyID, with the match made case-insensitive through LCase
        ' on both sides.
        If InStr(LCase(strCond), LCase("CompanyID")) <> 0 Then
            StrColWidth(12) = 0
        Else
            StrColWidth(12) = 80
        End If
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 0
        StrColWidth(17) = 0
        StrColWidth(18) = 0
        StrColWidth(19) = 0
        StrColWidth(20) = 0
        StrColWidth(21) = 0
        ' strBuyerIds is pasted right after "in", so it has to hold a bracketed SQL list such as
        ' (3,7) for the query to parse.
        If blnChkBuyerLog = True Then strCond = strCond & " And B.BuyerId in " & gblUserDet.strBuyerIds


        ' Convert style 103 returns EnqDt as dd/mm/yyyy text. strCond lands between the last join
        ' condition and Order by, so it must start with a space and And. An empty strCond leaves
        ' only the joins.
        HelpQry = "  Select E.EnqsNo,E.EnqNo as EnqNo,convert(char(10),E.EnqDt,103) as EnqDt,OrderNo, Style,ArtNo,G.Garment,G.GarmentID, Co.Country,Co.CountryID,B.Buyer as Buyer,B.BuyerID as BuyerID,C.Company as Company,C.CompanyId as CompanyID, E.AppxDelDt,E.AppxQty,E.Qtyunit,E.FSource,E.TSource,E.Remarks,E.Fabric,E.status   From tblEnqHdr E,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G,TblCountryMst Co    Where C.CompanyID=E.CompanyId And B.BuyerID=E.BuyerID And Co.CountryID=E.CountryID And G.GarmentID=E.GarmentID " & strCond & " Order by E.EnqNo Desc"

        Dim frmHelp1 As New frmHelp
        ' lblLog is visible only when the buyer-log filter was added to the query.
        If blnChkBuyerLog = True Then
            frmHelp1.lblLog.Visible = True
        Else
            frmHelp1.lblLog.Visible = False
        End If
        ' The dialog opens only when PopulateControls returns True. The form is disposed and
        ' HelpDT is read in either case, so whatever HelpDT holds at this point decides the
        ' result.
        If frmHelp1.PopulateControls(0, "Enquiry Help", 1, Trim(StrDefText), True) Then
            frmHelp1.ShowDialog()
        End If
        frmHelp1.Dispose()
        ' The Try also catches HelpDT being Nothing and any cast failure. On an error Ret becomes
        ' False, but fields copied before the failure keep their values.
        Try
            If HelpDT.Rows.Count <> 0 Then
                EnqHelp.Ret = True
                ' EnqSNo is read by name and turned into a number by Val. The other columns are
                ' read by position, so changing the SELECT order shifts every field below.
                EnqHelp.EnqsNo = Val(HelpDT.Rows(0).Item("EnqSNo"))
                EnqHelp.EnqNo = HelpDT.Rows(0)(1)
                EnqHelp.EnqDt = HelpDT.Rows(0)(2)
                EnqHelp.Company = HelpDT.Rows(0)(12)
                EnqHelp.CompanyID = HelpDT.Rows(0)(13)
                EnqHelp.Buyer = HelpDT.Rows(0)(10)
                EnqHelp.BuyerID = HelpDT.Rows(0)(11)
                EnqHelp.Garment = HelpDT.Rows(0)(6)
                EnqHelp.GarmentId = HelpDT.Rows(0)(7)
                ' Appending "" turns a DBNull OrderNo or Style into an empty string. Fields copied
                ' without it receive the raw value, NULL included.
                EnqHelp.OrderNo = HelpDT.Rows(0)(3) & ""
                EnqHelp.Style = HelpDT.Rows(0)(4) & ""
                EnqHelp.Country = HelpDT.Rows(0)(8)
                EnqHelp.CountryId = HelpDT.Rows(0)(9)


                ' AppxDelDt is not converted in the query, so the & "" here turns the raw date
                ' into text in the current culture's format.
                EnqHelp.ApxdelDt = HelpDT.Rows(0)(14) & ""
                EnqHelp.ApxQty = HelpDT.Rows(0)(15)
                EnqHelp.QtyUnit = HelpDT.Rows(0)(16)
                EnqHelp.FSource = HelpDT.Rows(0)(17) & ""
                EnqHelp.Tsource = HelpDT.Rows(0)(18) & ""
                EnqHelp.Remarks = HelpDT.Rows(0)(19) & ""
                EnqHelp.Fabric = HelpDT.Rows(0)(20) & ""
                EnqHelp.status = HelpDT.Rows(0)(21)
            End If
        Catch ex As Exception
            EnqHelp.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Same flow as EnqHelp, for patterns. The reads use column names, so the SELECT order can
    ''' change as long as the aliases stay the same.
    ''' </summary>
    Public Function PatHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As PatType
        StrColName = New Object(11) {}
        StrColCap = New Object(11) {}
        StrColWidth = New Object(11) {}

        StrColName(0) = "PatternNo"
        StrColName(1) = "PatternDate"
        StrColName(2) = "Company"
        StrColName(3) = "CompanyID"
        StrColName(4) = "Buyer"
        StrColName(5) = "BuyerID"
        StrColName(6) = "Garment"
        StrColName(7) = "GarmentID"
        StrColName(8) = "OrderNo"
        StrColName(9) = "Style"
        StrColName(10) = "Country"
        StrColName(11) = "CountryID"

        StrColCap(0) = "PatNo"
        StrColCap(1) = "PatDt"
        StrColCap(2) = "Company"
        StrColCap(3) = "CompanyID"
        StrColCap(4) = "Buyer"
        StrColCap(5) = "BuyerID"
        StrColCap(6) = "Garment"
        StrColCap(7) = "GarmentId"
        StrColCap(8) = "OrderNo"
        StrColCap(9) = "Style"
        StrColCap(10) = "Country"
        StrColCap(11) = "CountryID"
        StrColWidth(0) = 60
        StrColWidth(1) = 70

        ' The test looks for "CompID", matching the P.CompId join column. A filter such as " And
        ' P.CompId=2" therefore zeroes the Company width.
        If InStr(LCase(strCond), LCase("CompID")) <> 0 Then
            StrColWidth(2) = 0
        Else
            StrColWidth(2) = 100
        End If

        StrColWidth(3) = 0
        ' Same case-insensitive rule for the Buyer name column.
        If InStr(LCase(strCond), LCase("BuyerID")) <> 0 Then
            StrColWidth(4) = 0
        Else
            StrColWidth(4) = 100
        End If
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        ' The 1=1 lets each following condition, strCond included, start with And. PatternDate is
        ' returned unconverted, unlike the enquiry and sample dates.
        HelpQry = " Select P.PatternNo as PatternNo,P.PatternDate as PatternDate,C.Company as Company,C.CompanyId as CompanyID,B.Buyer as Buyer,B.BuyerID as BuyerID,G.Garment,G.GarmentID, OrderNo, Style,Co.Country,Co.CountryID " & _
         " from tblPatternHdr P,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G,TblCountryMst Co   Where 1=1 And C.CompanyID=P.CompId And B.BuyerID=P.BuyerID And Co.CountryID=P.CountryID And G.GarmentID=P.GarmentID " & strCond & " Order by P.PatternNo Desc"


        Dim frmHelp1 As New frmHelp
        If frmHelp1.PopulateControls(0, "Pattern Help", 1, Trim(StrDefText), True) Then
            frmHelp1.ShowDialog()
        End If
        frmHelp1.Dispose()

        Try
            ' When no row came back, Ret is not touched here.
            If HelpDT.Rows.Count <> 0 Then
                PatHelp.Ret = True
                PatHelp.PatNo = HelpDT.Rows(0)("PatternNo")
                PatHelp.PatDt = HelpDT.Rows(0)("PatternDate")
                PatHelp.Company = HelpDT.Rows(0)("Company")
                PatHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                PatHelp.Buyer = HelpDT.Rows(0)("Buyer")
                PatHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                PatHelp.Garment = HelpDT.Rows(0)("Garment")
                PatHelp.GarmentId = HelpDT.Rows(0)("GarmentId")
                PatHelp.OrderNo = HelpDT.Rows(0)("OrderNo") & ""
                PatHelp.Style = HelpDT.Rows(0)("Style") & ""
                PatHelp.Country = HelpDT.Rows(0)("Country")
                PatHelp.CountryId = HelpDT.Rows(0)("CountryId")
            End If
        Catch ex As Exception
            PatHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Sample lookup. It returns the serial SamplesNo alongside SampNo, and the sample type.
    ''' </summary>
    Public Function SampleHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As SampleType
        StrColName = New Object(17) {}
        StrColCap = New Object(17) {}
        StrColWidth = New Object(17) {}

        StrColName(0) = "SamplesNo"
        StrColName(1) = "SampNo"
        StrColName(2) = "SampDate"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyID"
        StrColName(5) = "Buyer"
        StrColName(6) = "BuyerID"
        StrColName(7) = "Garment"
        StrColName(8) = "GarmentID"
        StrColName(9) = "OrderNo"
        StrColName(10) = "Style"
        StrColName(11) = "ArtNo"
        StrColName(12) = "SampleType"

        StrColCap(0) = "SampNo"
        StrColCap(1) = "SampNo"
        StrColCap(2) = "SampDt"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "BuyerID"
        StrColCap(7) = "Garment"
        StrColCap(8) = "GarmentId"
        StrColCap(9) = "OrderNo"
        StrColCap(10) = "Style"
        StrColCap(11) = "ArtNo"
        StrColCap(12) = "SampleType"

        StrColWidth(0) = 60
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        ' Unlike EnqHelp, these tests search strCond as written, without LCase first.
        If InStr(strCond, "CompID") <> 0 Then
            StrColWidth(3) = 0
        Else
            StrColWidth(3) = 100
        End If
        StrColWidth(4) = 0
        If InStr(strCond, "BuyerID") <> 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 100
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 100
        ' The joins to TblUsermst, tblSeasonMst, tblUomMst and tblGenMst add no columns, but they
        ' are inner joins. A sample whose UserId, SeasonId, UOMId or SuppId has no match is left
        ' out. The text ends at K.AccId with no trailing space, so "And x=1" would produce
        ' K.AccIdAnd; strCond must begin with a space.
        HelpQry = " Select S.SamplesNo,S.SampNo,Convert(Varchar(10),S.SampDate,103)as SampDate," & _
        "C.Company as Company,C.CompanyId as CompanyID, B.Buyer as Buyer,B.BuyerID as BuyerID," & _
        "G.Garment,G.GarmentID,S.OrderNo, S.Style,S.ArtNo,S.SampleType   from " & _
        "tblSampleHdr S,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G,  TblUsermst U,tblSeasonMst Ses,tblUomMst Uom,tblGenMst as K " & _
        " Where 1=1 And C.CompanyID=S.CompId And B.BuyerID=S.BuyerID  And G.GarmentID=S.GarmentID and S.UserId=U.UserId " & _
        "  and S.SeasonId=Ses.SeasonId and S.UOMId=Uom.UomId and S.SuppId=K.AccId"
        ' strCond is appended only when non-empty; " Order by" carries its own leading space.
        If Len(strCond) > 0 Then
            HelpQry = HelpQry + strCond
        End If
        HelpQry = HelpQry + " Order by S.SampNo Desc"
        Dim frmHelp1 As New frmHelp
        If frmHelp1.PopulateControls(0, "Sample Help", 1, Trim(StrDefText), True) Then
            frmHelp1.ShowDialog()
        End If
        frmHelp1.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                SampleHelp.Ret = True
                ' SamplesNo goes through Val to a number. SampleType is copied into SampTye
                ' without the "" guard.
                SampleHelp.SampSNo = Val(HelpDT.Rows(0)("SamplesNo"))
                SampleHelp.SampNo = HelpDT.Rows(0)("SampNo")
                SampleHelp.SampDt = HelpDT.Rows(0)("SampDate")
                SampleHelp.Company = HelpDT.Rows(0)("Company")
                SampleHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                SampleHelp.Buyer = HelpDT.Rows(0)("Buyer")
                SampleHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                SampleHelp.Garment = HelpDT.Rows(0)("Garment")
                SampleHelp.GarmentId = HelpDT.Rows(0)("GarmentId")

                SampleHelp.OrderNo = HelpDT.Rows(0)("OrderNo") & ""
                SampleHelp.Style = HelpDT.Rows(0)("Style") & ""
                SampleHelp.ArtNo = HelpDT.Rows(0)("ArtNo") & ""
                SampleHelp.SampTye = HelpDT.Rows(0)("SampleType")
            End If
        Catch ex As Exception
            SampleHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Lists only samples that have at least one tblSampleAssort row, and also returns country and
    ''' job details.
    ''' </summary>
    Public Function SampleAssortHelp(Optional ByVal StrDefText As String = "", Optional ByVal strCond As String = "") As SampleType
        StrColName = New Object(16) {}
        StrColCap = New Object(16) {}
        StrColWidth = New Object(16) {}

        StrColName(0) = "SamplesNo"
        StrColName(1) = "SampNo"
        StrColName(2) = "SampDate"
        StrColName(3) = "Company"
        StrColName(4) = "CompanyID"
        StrColName(5) = "Buyer"
        StrColName(6) = "BuyerID"
        StrColName(7) = "Garment"
        StrColName(8) = "GarmentID"
        StrColName(9) = "OrderNo"
        StrColName(10) = "Style"
        StrColName(11) = "ArtNo"
        StrColName(12) = "Country"
        StrColName(13) = "CountryID"
        StrColName(14) = "JobNo"
        StrColName(15) = "JobDt"

        StrColCap(0) = "SamplesNo"
        StrColCap(1) = "SampNo"
        StrColCap(2) = "SampDt"
        StrColCap(3) = "Company"
        StrColCap(4) = "CompanyID"
        StrColCap(5) = "Buyer"
        StrColCap(6) = "BuyerID"
        StrColCap(7) = "Garment"
        StrColCap(8) = "GarmentId"
        StrColCap(9) = "OrderNo"
        StrColCap(10) = "Style"
        StrColCap(11) = "ArtNo"
        StrColCap(12) = "Country"
        StrColCap(13) = "CountryID"
        StrColCap(14) = "JobNo"
        StrColCap(15) = "JobDt"

        ' Here SamplesNo is shown at width 100 and SampNo at 0. Company always shows, because
        ' strCond is checked only for BuyerID.
        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 70
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        If InStr(LCase(strCond), LCase("BuyerID")) <> 0 Then
            StrColWidth(5) = 0
        Else
            StrColWidth(5) = 100
        End If
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        StrColWidth(8) = 0
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        ' Distinct folds the repeats that appear when one SampNo has several assort rows. The text
        ' ends with a space, so strCond can begin directly with And.
        HelpQry = " Select Distinct S.SamplesNo,S.SampNo,Convert(Varchar(10),S.SampDate,103)as SampDate," & _
        "C.Company as Company,C.CompanyId as CompanyID,B.Buyer as Buyer,B.BuyerID as BuyerID,G.Garment,G.GarmentID," & _
        " S.OrderNo, S.Style,S.ArtNo,Co.Country,Co.CountryID,S.JobNo,convert(varchar(10),s.JobDate,103) as JobDt from " & _
        "tblSampleHdr S,tblCompanyMst C,TblBuyerMst B,tblGarmentMst G,TblCountryMst Co,tblSampleAssort A " & _
        "  Where 1=1 And C.CompanyID=S.CompId And B.BuyerID=S.BuyerID And Co.CountryID=S.CountryID And G.GarmentID=S.GarmentID And A.SampNo=S.SampNo "
        If Len(strCond) > 0 Then
            HelpQry = HelpQry + strCond
        End If
        HelpQry = HelpQry + " Order by S.SampNo Desc"
        Dim frmHelp1 As New frmHelp
        If frmHelp1.PopulateControls(0, "Sample Help", 1, Trim(StrDefText), True) Then
            frmHelp1.ShowDialog()
        End If
        frmHelp1.Dispose()
        Try
            If HelpDT.Rows.Count <> 0 Then
                SampleAssortHelp.Ret = True
                ' SamplesNo is assigned as it comes, without Val as in SampleHelp.
                SampleAssortHelp.SampSNo = HelpDT.Rows(0)("SamplesNo")
                SampleAssortHelp.SampNo = HelpDT.Rows(0)("SampNo")
                SampleAssortHelp.SampDt = HelpDT.Rows(0)("SampDate")
                SampleAssortHelp.Company = HelpDT.Rows(0)("Company")
                SampleAssortHelp.CompanyID = HelpDT.Rows(0)("CompanyID")
                SampleAssortHelp.Buyer = HelpDT.Rows(0)("Buyer")
                SampleAssortHelp.BuyerID = HelpDT.Rows(0)("BuyerID")
                SampleAssortHelp.Garment = HelpDT.Rows(0)("Garment")
                SampleAssortHelp.GarmentId = HelpDT.Rows(0)("GarmentId")

                SampleAssortHelp.OrderNo = HelpDT.Rows(0)("OrderNo") & ""
                SampleAssortHelp.Style = HelpDT.Rows(0)("Style") & ""
                SampleAssortHelp.Country = HelpDT.Rows(0)("Country")
                SampleAssortHelp.CountryId = HelpDT.Rows(0)("CountryId")
                SampleAssortHelp.ArtNo = HelpDT.Rows(0)("ArtNo") & ""
                SampleAssortHelp.JobNo = HelpDT.Rows(0)("JobNo")
                ' The "JobDT" lookup finds the JobDt alias because DataRow column names ignore
                ' case when unambiguous. A NULL JobDate stays NULL through Convert, and & "" with
                ' Trim turns it into an empty string.
                SampleAssortHelp.jobDt = Trim(HelpDT.Rows(0)("JobDT") & "")
            End If
        Catch ex As Exception
            SampleAssortHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Acts as a KeyPress filter: it returns True when the key should be rejected and False to let
    ''' it through. e.Handled is set in only one branch, so the caller has to act on the result.
    ''' inputStr is the text before this key, and Decimals is the number of digits allowed after the
    ''' point.
    ''' </summary>
    Public Function CheckNumber(ByVal inputStr As String, ByVal Decimals As Short, ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean

        Dim strValid As Object
        strValid = "1234567890."

        ' Backspace (code 8) assigns nothing, so the function returns its default False and the
        ' key passes.
        If Asc(e.KeyChar) = 8 Then
            'allow the back space
        ElseIf InStr(CStr(strValid), e.KeyChar) < 1 Then
            CheckNumber = True
        ElseIf Decimals = 0 And e.KeyChar = "." Then
            CheckNumber = True
        ElseIf e.KeyChar = "." And InStr(inputStr, ".") > 0 Then
            CheckNumber = True
        Else
            If e.KeyChar = "-" Then
                If InStr(inputStr, "-") > 0 Then
                    CheckNumber = True
                    e.Handled = True
                    Exit Function
                End If
            End If
            ' Counts the digits after the existing point. With "12.34" and Decimals 2, "34" has
            ' length 2, which is more than 1, so a further key is rejected. "12.3" gives 1, so it
            ' passes. The caret position is not consulted.
            If InStr(inputStr, ".") > 0 Then
                If Trim(Len(Mid(inputStr, InStr(inputStr, ".") + 1))) > Decimals - 1 Then
                    CheckNumber = True
                    Exit Function
                End If
            End If
            ' All remaining digits, and a first point, are accepted.
            CheckNumber = False
        End If

    End Function

End Class
End Namespace
