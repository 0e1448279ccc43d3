' Picker helpers for master tables. Each function loads the shared column arrays (StrColName,
' StrColCap, StrColWidth) and the shared HelpQry text, opens a help form and calls
' PopulateControls, showing the form modally only when that call returns True. It then disposes
' the form and reads the choice back from the shared HelpDT table. Because these fields are
' shared, each call overwrites what the previous call set, and every function assigns them all
' before PopulateControls is called. All functions except CountryMasterNew copy row 0 of HelpDT
' into a new result structure and set Ret True; CountryMasterNew uses the multi-select form and
' copies every row.
Namespace ELMEVEX
Partial Public Class clsGblSearch

    ''' <summary>
    ''' Picks a production process from processhelpview and returns its name and id, with Ret True
    ''' only when HelpDT holds at least one row.
    ''' </summary>
    Public Function ProdProcHelp(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal StrDefText As String = "") As ProcessType

        ProdProcHelp = New ProcessType
        ' New Object(1) gives two slots, indices 0 and 1, one per column that the query selects;
        ' all three arrays must have the same length.
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "ProdProcessId"
        StrColName(1) = "ProdName"

        StrColCap(0) = "ProdProcessId"
        StrColCap(1) = "ProdName"

        ' A width of 0 keeps the id in the row the code reads back while giving it no display
        ' width; only ProdName gets 250.
        StrColWidth(0) = 0
        StrColWidth(1) = 250

        ' "where 1=1" lets StrCond be appended as is, so it must start with " and", e.g. " and
        ' ProdName like 'C%'" gives "... where  1=1  and ProdName like 'C%'".
        HelpQry = " Select distinct ProdProcessId, ProdName " & _
                 "   from processhelpview " & _
                 " where  1=1 "



        HelpQry = HelpQry & StrCond

        Dim HP As frmHelp
        HP = New frmHelp
        ' The first and third arguments are fixed at 1 here. HelpDT is read below whether or not
        ' the dialog was shown, and the form is disposed in both cases.
        If HP.PopulateControls(1, StrHelpCap, 1, Trim(StrDefText)) Then HP.ShowDialog()
        HP.Dispose()
        'STE7 20160618
        Try
            ' With no rows the function returns early, so Ret keeps whatever value the new
            ' ProcessType starts with.
            If HelpDT.Rows.Count = 0 Then
                Exit Function
            Else
                ProdProcHelp.Ret = True
                ' The row is read by position, so column 1 is ProdName and column 0 is
                ' ProdProcessId, in the order of the SELECT. Val turns the id text into a number
                ' and yields 0 for text that does not start with a digit.
                ProdProcHelp.Process = Trim(HelpDT.Rows(0)(1))
                ProdProcHelp.ProcessID = Val(HelpDT.Rows(0)(0))
            End If
        Catch ex As Exception
            ProdProcHelp.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Picks one country and returns its currency, symbol, exchange rate and integer and real part
    ''' names. An empty caption falls back to "Country(Master)".
    ''' </summary>
    Public Function CountryMaster(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As CountryType

        CountryMaster = New CountryType
        ' Seven slots, indices 0 to 6, in the same order as the SELECT list, because the result is
        ' copied back from HelpDT by column position.
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}

        StrColName(0) = "Curr"
        StrColName(1) = "CountryId"
        StrColName(2) = "Country"
        StrColName(3) = "Symbol"
        StrColName(4) = "Exchange"
        StrColName(5) = "IntegerPart"
        StrColName(6) = "RealPart"

        StrColCap(0) = "Currency"
        StrColCap(1) = "Country Id"
        StrColCap(2) = "Country"
        StrColCap(3) = "Symbol"
        StrColCap(4) = "Exchange"
        StrColCap(5) = "IntegerPart"
        StrColCap(6) = "RealPart"

        StrColWidth(0) = 110
        StrColWidth(1) = 0
        StrColWidth(2) = 125
        StrColWidth(3) = 125
        StrColWidth(4) = 110
        StrColWidth(5) = 100
        StrColWidth(6) = 100

        HelpQry = " Select Curr, CountryId, Country, Symbol, Exchange,IntegerPart,RealPart From   tblCountryMst"
        ' The base query has no WHERE, so a non-blank StrCond must bring its own, e.g. " Where
        ' Curr='USD'" gives "... From   tblCountryMst Where Curr='USD' Order by CountryId Desc".
        ' Blank text adds nothing.
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by CountryId Desc"

        Dim HP As frmHelp
        Dim FC As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Country(Master)"
        HP = New frmHelp
        ' Unlike the other pickers, this one passes the caller's FirstColumn through as the first
        ' argument of PopulateControls.
        If HP.PopulateControls(FC, StrHelpCap, 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()
        Try
            If HelpDT.Rows.Count = 0 Then Exit Function
            With CountryMaster
                .Ret = True
                .Currency = Trim(HelpDT.Rows(0)(0))
                .CountryId = Val(HelpDT.Rows(0)(1))
                .Country = Trim(HelpDT.Rows(0)(2))
                ' Appending "" before Trim turns a null database value into empty text, so Symbol,
                ' IntegerPart and RealPart can be empty; Currency and Country are read without it.
                .Symbol = Trim(HelpDT.Rows(0)(3) & "")
                .dblExchange = Val(HelpDT.Rows(0)(4))
                .IntegerPart = Trim(HelpDT.Rows(0)(5) & "")
                .RealPart = Trim(HelpDT.Rows(0)(6) & "")
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
            CountryMaster.Ret = False
        End Try

    End Function


    ''' <summary>
    ''' Every parameter is optional, so ColorMaster() lists all colours under the caption
    ''' "Color(Master)".
    ''' </summary>
    Public Function ColorMaster(Optional ByVal strDefText As String = "", Optional ByVal StrCond As String = "", Optional ByVal StrHelpCap As String = "", Optional ByVal FirstColumn As Long = 0) As ColorType

        ColorMaster = New ColorType
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}

        StrColName(0) = "ColorId"
        StrColName(1) = "ColorDesc"
        StrColName(2) = "ColorCode"

        StrColCap(0) = "ColorId"
        StrColCap(1) = "Color Description"
        StrColCap(2) = "Color Code"

        StrColWidth(0) = 0
        StrColWidth(1) = 200
        StrColWidth(2) = 150

        HelpQry = " Select ColorId,ColorDesc,ColorCode" & _
                  " From   tblColorMst Where 1=1 "

        ' Because of "Where 1=1", StrCond must start with " and", e.g. " and ColorCode like 'R%'".
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        HelpQry = HelpQry & " Order by ColorId Desc"

        Dim HP As frmHelp
        Dim FC As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Color(Master)"
        HP = New frmHelp
        ' The first argument is passed as the fixed value 1.
        If HP.PopulateControls(1, StrHelpCap, 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then Exit Function
            With ColorMaster
                .Ret = True
                ' The columns are copied by position: ColorId, ColorDesc, ColorCode. Only
                ' ColorCode gets the & "" treatment for nulls.
                .ColorId = Val(HelpDT.Rows(0)(0))
                .ColorDesc = Trim(HelpDT.Rows(0)(1))
                .ColorCode = Trim(HelpDT.Rows(0)(2) & "")
            End With
        Catch ex As Exception
            ColorMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Multi-select country picker that returns parallel arrays, one entry per row left in HelpDT,
    ''' in contrast to the single-row CountryMaster.
    ''' </summary>
    Public Function CountryMasterNew(ByVal StrCond As String, ByVal StrHelpCap As String, Optional ByVal strDefText As String = "", Optional ByVal FirstColumn As Long = 0) As CountryTypeNew

        CountryMasterNew = New CountryTypeNew
        StrColName = New Object(4) {}
        StrColCap = New Object(4) {}
        StrColWidth = New Object(4) {}

        StrColName(0) = "Country"
        StrColName(1) = "CountryId"
        StrColName(2) = "Curr"
        StrColName(3) = "Symbol"
        StrColName(4) = "Exchange"

        StrColCap(0) = "Country"
        StrColCap(1) = "Country Id"
        StrColCap(2) = "Currency"
        StrColCap(3) = "Symbol"
        StrColCap(4) = "Exchange"

        StrColWidth(0) = 110
        StrColWidth(1) = 0
        StrColWidth(2) = 125
        StrColWidth(3) = 125
        StrColWidth(4) = 110

        HelpQry = " Select Country, CountryId, Curr, Symbol, Exchange From   tblCountryMst"
        If Len(Trim(StrCond)) <> 0 Then HelpQry = HelpQry & StrCond
        ' Rows are sorted by name ascending here, while CountryMaster sorts by CountryId
        ' descending.
        HelpQry = HelpQry & " Order by Country Asc"

        ' frmHelpmulti is used instead of frmHelp. The code below reads every row of HelpDT, not
        ' only row 0.
        Dim HP As frmHelpmulti
        Dim FC As Long = FirstColumn
        If Len(StrHelpCap) = 0 Then StrHelpCap = "Country(Master)"
        HP = New frmHelpmulti
        If HP.PopulateControls(FC, StrHelpCap, 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()
        Try
            If HelpDT.Rows.Count = 0 Then
                Exit Function
            Else
                ' Each array is resized to Rows.Count - 1 as its upper bound, so 3 picked rows
                ' give indices 0 to 2 in all five arrays, which stay index-aligned.
                ReDim CountryMasterNew.Country(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.CountryId(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.Currency(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.Symbol(HelpDT.Rows.Count - 1)
                ReDim CountryMasterNew.dblExchange(HelpDT.Rows.Count - 1)
                For K1 As Integer = 0 To HelpDT.Rows.Count - 1
                    With CountryMasterNew
                        ' Ret is set True again on each pass. If a later row throws, the catch
                        ' resets it to False and the arrays keep only the rows copied so far.
                        .Ret = True
                        .Country(K1) = Trim(HelpDT.Rows(K1)(0))
                        .CountryId(K1) = Val(HelpDT.Rows(K1)(1))
                        .Currency(K1) = Trim(HelpDT.Rows(K1)(2))
                        .Symbol(K1) = Trim(HelpDT.Rows(K1)(3) & "")
                        .dblExchange(K1) = Val(HelpDT.Rows(K1)(4))
                    End With
                Next
            End If
        Catch ex As Exception
            CountryMasterNew.Ret = False
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Picks one component. It can be limited to one garment's components through tblGarCompMst,
    ''' filtered by CType and stripped of ids the caller already has.
    ''' </summary>
    Public Function ComponentMaster(Optional ByVal strDefText As String = "", Optional ByVal strComponentList As String = "", Optional ByVal blnWithGarment As Boolean = False, Optional ByVal intGarmentId As Integer = 0, Optional ByVal StrType As String = "'C'") As ComponentType

        ComponentMaster = New ComponentType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "ComponentId"
        StrColName(1) = "Component"

        StrColCap(0) = "ComponentId"
        StrColCap(1) = "Component"

        StrColWidth(0) = 0
        StrColWidth(1) = 520
        Dim StrWhere As String
        ' The joined garment query already has a Where, so the extra filter starts with " and";
        ' the plain query needs its own " Where".
        If blnWithGarment = False Then
            StrWhere = " Where"
        Else
            StrWhere = " and"
        End If
        ' StrType goes inside IN (...) as is, so the caller supplies quoted values, e.g. the
        ' default "'C'" or "'C','T'".
        StrWhere = StrWhere & " C.CType in (" & Trim(StrType) & ")"
        ' strComponentList is a comma-separated id list spliced into NOT IN, e.g. "3,7" excludes
        ' those two ids. Blank text adds no exclusion.
        If Trim(strComponentList) <> "" Then
            If blnWithGarment Then
                StrWhere = StrWhere & " And C.ComponentId Not in (" & Trim(strComponentList) & ")"
            Else
                StrWhere = StrWhere & " And C.ComponentId Not in (" & Trim(strComponentList) & ")"
            End If
        End If
        If blnWithGarment Then
            ' With garment 5, type 'C' and list "3,7", the query ends "... G.GarmentId = 5 and
            ' C.CType in ('C') And C.ComponentId Not in (3,7) Order By C.ComponentId Desc".
            HelpQry = " Select C.ComponentId, C.Component" & _
                      " From  tblGarCompMst G, tblComponentMst C" & _
                      " Where  C.ComponentId = G.ComponentId And G.GarmentId = " & Val(intGarmentId) & _
                      StrWhere & " Order By C.ComponentId Desc "
        Else
            HelpQry = " Select C.ComponentId, C.Component" & _
                      " From  tblComponentMst C " & StrWhere & _
                      " Order by C.ComponentId Desc "
        End If

        Dim HP As frmHelp
        HP = New frmHelp
        If HP.PopulateControls(1, "Component Master", 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()
        Try
            ' Unlike ProdProcHelp, the empty case here sets Ret False explicitly.
            If HelpDT.Rows.Count = 0 Then
                ComponentMaster.Ret = False
            Else
                With ComponentMaster
                    .Ret = True
                    .ComponentId = Val(HelpDT.Rows(0)(0))
                    .Component = Trim(HelpDT.Rows(0)(1))
                End With
            End If
        Catch ex As Exception
            ComponentMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Picks one row from tblDivMst with no caller filter, captioned as "Department".
    ''' </summary>
    Public Function DivisionMaster(Optional ByVal strDefText As String = "") As DivisionType

        DivisionMaster = New DivisionType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "DivId"
        StrColName(1) = "Division"

        StrColCap(0) = "DivId"
        StrColCap(1) = "Department"

        StrColWidth(0) = 0
        StrColWidth(1) = 520


        ' The query is fixed text ordered by newest DivId first, so no caller condition can reach
        ' it.
        HelpQry = " Select DivId, Division From  tblDivMst   Order by DivId Desc"

        Dim HP As FrmHelp
        HP = New FrmHelp
        If HP.PopulateControls(1, "Department Master", 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then
                DivisionMaster.Ret = False
            Else
                With DivisionMaster
                    .Ret = True
                    .DivId = Val(HelpDT.Rows(0)(0))
                    .Division = Trim(HelpDT.Rows(0)(1))
                End With
            End If
        Catch ex As Exception
            DivisionMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same fixed-query single pick as DivisionMaster, over TblStylishMst.
    ''' </summary>
    Public Function StylishMaster(Optional ByVal strDefText As String = "") As StylishType

        StylishMaster = New StylishType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "StylishId"
        StrColName(1) = "StylishDesc"

        StrColCap(0) = "StylishId"
        StrColCap(1) = "Stylish Description"

        StrColWidth(0) = 0
        StrColWidth(1) = 520


        HelpQry = " Select StylishId, StylishDesc From  TblStylishMst   Order by StylishId Desc "

        Dim HP As FrmHelp
        HP = New FrmHelp
        If HP.PopulateControls(1, "Stylish Help", 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then
                StylishMaster.Ret = False
            Else
                With StylishMaster
                    .Ret = True
                    .StylishId = Val(HelpDT.Rows(0)(0))
                    .StylishDesc = Trim(HelpDT.Rows(0)(1))
                End With
            End If
        Catch ex As Exception
            StylishMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Same fixed-query single pick, over tblSeasonMst, captioned "Season Selection".
    ''' </summary>
    Public Function SeasonMaster(Optional ByVal strDefText As String = "") As SeasonType

        SeasonMaster = New SeasonType
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}

        StrColName(0) = "SeasonId"
        StrColName(1) = "Season"

        StrColCap(0) = "SeasonId"
        StrColCap(1) = "Season"

        StrColWidth(0) = 0
        StrColWidth(1) = 520


        HelpQry = " Select SeasonId, Season From  tblSeasonMst   Order by SeasonId Desc "

        Dim HP As FrmHelp
        HP = New FrmHelp
        If HP.PopulateControls(1, "Season Selection", 1, Trim(strDefText)) Then HP.ShowDialog()
        HP.Dispose()

        Try
            If HelpDT.Rows.Count = 0 Then
                SeasonMaster.Ret = False
            Else
                With SeasonMaster
                    .Ret = True
                    .SeasonId = Val(HelpDT.Rows(0)(0))
                    .Season = Trim(HelpDT.Rows(0)(1))
                End With
            End If
        Catch ex As Exception
            SeasonMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Picks an item type from tblTypeMst. strType sets the column caption, the dialog title and,
    ''' when blnWithType is True, the Type filter.
    ''' </summary>
    Public Function ItemTypeMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "F", Optional ByVal blnActive As Boolean = True, Optional ByVal bothType As Boolean = False, Optional ByVal strCondition As String = "") As ItemType
        ItemTypeMaster = New ItemType
        Dim strActive As String
        Dim strAndType As String
        Dim StrHelpMstText As String
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}

        StrColName(0) = "TypeId"
        StrColName(1) = "ItemType"
        StrColName(2) = "Type"

        StrColCap(0) = "TypeId"
        ' strType can hold several quoted codes joined by "','" because it is later wrapped in one
        ' pair of quotes. Any unlisted value leaves this caption unset.
        Select Case strType
            Case "F"
                StrColCap(1) = "Fabric Type"
            Case "Y"
                StrColCap(1) = "Fabric Type"
            Case "T"
                StrColCap(1) = "Trim Type"
            Case "T', 'P"
                StrColCap(1) = "Trim Type"
            Case "T','O','P"
                StrColCap(1) = "Trim Type"
            Case "P"
                StrColCap(1) = "Item Desc"
            Case "O"
                StrColCap(1) = "Item Desc"
            Case "W"
                StrColCap(1) = "Weaven Type"
        End Select
        StrColCap(2) = "Type"

        StrColWidth(0) = 0
        StrColWidth(1) = 520
        StrColWidth(2) = 0
        ' blnActive becomes the Active='Y' or 'N' filter, so inactive rows are listed only when it
        ' is False.
        If blnActive Then
            strActive = "Y"
        Else
            strActive = "N"
        End If
        If blnWithType Then
            ' bothType overrides strType with a fixed ('T','P') list. When blnWithType is False,
            ' strAndType stays unset and adds nothing to the query.
            If bothType Then
                strAndType = " and Type in ('T','P')"
            Else
                ' strType "T','O','P" gives " and Type in ('T','O','P')", and "F" gives " and Type
                ' in ('F')".
                strAndType = " and Type in ('" & Trim(strType) & "')"

            End If

        End If

        ''STe3
        Select Case strType
            ' The dialog title follows strType separately from the column caption, so "O" shows
            ' "Item Description Master" and "Y" shows "Yarn Type".
            Case "F"
                StrHelpMstText = "Fabric Type"
            Case "T"
                StrHelpMstText = "Trim Type"
            Case "O", "T', 'P", "T','O','P"
                StrHelpMstText = "Item Description Master"
            Case "Y"
                StrHelpMstText = "Yarn Type"
            Case "P"
                StrHelpMstText = "Item Description Master"
            Case "W"
                StrHelpMstText = "Weaven Type"
        End Select


        ' strCondition is appended after the type filter, so it must start with " and". Example:
        ' active, type F and " and TypeId>10" give "Where Active='Y' and Type in ('F') and
        ' TypeId>10 Order by TypeId Desc".
        HelpQry = " Select TypeId, ItemType,Type From  tblTypeMst  Where Active='" & Trim(strActive) & "'" & strAndType & strCondition & " Order by TypeId Desc "

            Dim HP As FrmHelp
            HP = New FrmHelp
        If HP.PopulateControls(1, StrHelpMstText, 1, Trim(StrDefText)) Then HP.ShowDialog()
        HP.Dispose()

        Try
            ' With no rows, Ret keeps the default of the new ItemType.
            If HelpDT.Rows.Count = 0 Then
                Exit Function
            Else
                With ItemTypeMaster
                    .Ret = True
                    .TypeId = Val(HelpDT.Rows(0)(0))
                    ' The ItemType column text is stored in the member ah.
                    .ah = Trim(HelpDT.Rows(0)(1))
                    .Type = Trim(HelpDT.Rows(0)(2))
                End With
            End If
        Catch ex As Exception
            ItemTypeMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Picks a unit of measure from TblUOMmst. strType "F" selects plain UOM captions, and any
    ''' other value selects RateUOM captions.
    ''' </summary>
    Public Function UOMMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "F", Optional ByVal blnActive As Boolean = True) As UOMCode

        UOMMaster = New UOMCode
        StrColName = New Object(2) {}
        StrColCap = New Object(2) {}
        StrColWidth = New Object(2) {}

        StrColName(0) = "UOMID"
        StrColName(1) = "UOMCode"
        StrColName(2) = "UOMDesc"

        StrColCap(0) = "UOMID"
        ' Only the captions and the dialog title change with strType; the query and the width of
        ' each column stay the same.
        If strType = "F" Then
            StrColCap(1) = "UOM Code"
            StrColCap(2) = "UOM Desc"
        Else
            StrColCap(1) = "RateUOM Code"
            StrColCap(2) = "RateUOM Description"

        End If

        StrColWidth(0) = 0
        StrColWidth(1) = 520
        ' Only UOMCode has a visible width, yet UOMDesc is still read back into the result.
        StrColWidth(2) = 0

        Dim StrHelpText As String
        Dim StrWidthText As String
        If strType = "F" Then
            StrWidthText = "UOM Code"
        Else
            StrWidthText = "RateUOM Code"
        End If


        ' The query is fixed and ordered by code; the remaining parameters do not reach it.
        HelpQry = " Select UOMId,UOMCode,UOMDesc From  TblUOMmst Where 1=1 Order by UOMCode "

        Dim HP As FrmHelp
        HP = New FrmHelp
        If HP.PopulateControls(1, StrWidthText, 1, Trim(StrDefText)) Then HP.ShowDialog()
        HP.Dispose()

        Try
            ' With no rows, the early exit leaves Ret at the default of the new UOMCode.
            If HelpDT.Rows.Count = 0 Then
                Exit Function
            Else
                With UOMMaster
                    .Ret = True
                    .UOMId = Val(HelpDT.Rows(0)(0))
                    .Code = Trim(HelpDT.Rows(0)(1))
                    .UOMDesc = Trim(HelpDT.Rows(0)(2))
                End With
            End If
        Catch ex As Exception
            UOMMaster.Ret = False
            MsgBox(ex.ToString)
        End Try
    End Function
End Class
End Namespace
