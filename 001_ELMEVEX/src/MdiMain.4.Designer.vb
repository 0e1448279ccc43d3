Namespace ELMEVEX
Partial Class MdiMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.MenuItemMaster.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItemCompany, Me.MenuItemCompanyLog, Me.MenuItemBranch, Me.MenuItemBranchLog, Me.MenuItemDepartment, Me.MenuItemDesignation, Me.MenuItemCurrency, Me.MenuItemTax, Me.MenuItemUOM, Me.MenuItemBrand, Me.MenuItemProductCategory, Me.MenuItemProductDetail, Me.MenuItemProductPriceUpdate, Me.MenuItemMOQ, Me.MenuItemCustomerBranch, Me.MenuItemCustomerLog, Me.MenuItemTemplate, Me.MenuItemPromotional, Me.MenuItemSalesManMaster, Me.MenuItemGroup, Me.MenuItemDealerCommission, Me.MenuItemCustomer, Me.MnuCusMaster, Me.MnuSuppMaster, Me.MenuItemOPBranchWise, Me.MenuItemOpeningSerial, Me.MnuWarehouse, Me.MnuBundleMst, Me.MnuCity, Me.MenuItemInvoiceAgeSlab, Me.MenuItemCollectionSlip, Me.MenuItemUpdateCustomerMaster, Me.MnuCustomerdetailupdate, Me.MenuItemTransporterMaster, Me.MenuItemDriverMaster, Me.MenuItemFormSalesEventMaster, Me.MenuItemGSTLimitationForEwayBill})
        '
        'MenuItemMaster
        '
        Me.MenuItemMaster.MenuName = "MenuItemMaster"
        Me.MenuItemMaster.OwnerDraw = True
        Me.MenuItemMaster.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemMaster.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemMaster.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemMaster.ShowBorderAroundMenuBar = False
        Me.MenuItemMaster.ShowHiliteOverSideBar = False
        Me.MenuItemMaster.ShowShadowUnderMenuBar = True
        Me.MenuItemMaster.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemMaster.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemMaster.Text = "|     Masters      |  "
        '
        'MenuItemCompany
        '
        Me.MenuItemCompany.CheckedImageIndex = 0
        Me.MenuItemCompany.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemCompany.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemCompany.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemCompany.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCompany.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemCompany.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemCompany.FillMenuBarItem = False
        Me.MenuItemCompany.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemCompany.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemCompany.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemCompany.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemCompany.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemCompany.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCompany.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCompany.ImageIndex = 0
        Me.MenuItemCompany.Index = 0
        Me.MenuItemCompany.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemCompany.MakeTransparentIcon = False
        Me.MenuItemCompany.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemCompany.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemCompany.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemCompany.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemCompany.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemCompany.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemCompany.MenuName = "MenuItemCompany"
        Me.MenuItemCompany.OwnerDraw = True
        Me.MenuItemCompany.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemCompany.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemCompany.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemCompany.ShowBorderAroundMenuBar = False
        Me.MenuItemCompany.ShowHiliteOverSideBar = False
        Me.MenuItemCompany.ShowShadowUnderMenuBar = True
        Me.MenuItemCompany.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCompany.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemCompany.Text = "Company"
        '
        'MenuItemCompanyLog
        '
        Me.MenuItemCompanyLog.CheckedImageIndex = 0
        Me.MenuItemCompanyLog.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemCompanyLog.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemCompanyLog.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemCompanyLog.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCompanyLog.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemCompanyLog.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemCompanyLog.FillMenuBarItem = False
        Me.MenuItemCompanyLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemCompanyLog.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemCompanyLog.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemCompanyLog.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemCompanyLog.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemCompanyLog.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCompanyLog.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCompanyLog.ImageIndex = 0
        Me.MenuItemCompanyLog.Index = 1
        Me.MenuItemCompanyLog.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemCompanyLog.MakeTransparentIcon = False
        Me.MenuItemCompanyLog.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemCompanyLog.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemCompanyLog.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemCompanyLog.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemCompanyLog.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemCompanyLog.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemCompanyLog.MenuName = "MenuItemCompanyLog"
        Me.MenuItemCompanyLog.OwnerDraw = True
        Me.MenuItemCompanyLog.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemCompanyLog.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemCompanyLog.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemCompanyLog.ShowBorderAroundMenuBar = False
        Me.MenuItemCompanyLog.ShowHiliteOverSideBar = False
        Me.MenuItemCompanyLog.ShowShadowUnderMenuBar = True
        Me.MenuItemCompanyLog.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCompanyLog.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemCompanyLog.Text = "Company Log"
        '
        'MenuItemBranch
        '
        Me.MenuItemBranch.CheckedImageIndex = 0
        Me.MenuItemBranch.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemBranch.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemBranch.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemBranch.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBranch.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemBranch.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemBranch.FillMenuBarItem = False
        Me.MenuItemBranch.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemBranch.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemBranch.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemBranch.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemBranch.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemBranch.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBranch.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBranch.ImageIndex = 0
        Me.MenuItemBranch.Index = 2
        Me.MenuItemBranch.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemBranch.MakeTransparentIcon = False
        Me.MenuItemBranch.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemBranch.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemBranch.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemBranch.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemBranch.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemBranch.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemBranch.MenuName = "MenuItemBranch"
        Me.MenuItemBranch.OwnerDraw = True
        Me.MenuItemBranch.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemBranch.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemBranch.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemBranch.ShowBorderAroundMenuBar = False
        Me.MenuItemBranch.ShowHiliteOverSideBar = False
        Me.MenuItemBranch.ShowShadowUnderMenuBar = True
        Me.MenuItemBranch.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBranch.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemBranch.Text = "Company Branch"
        '
        'MenuItemBranchLog
        '
        Me.MenuItemBranchLog.CheckedImageIndex = 0
        Me.MenuItemBranchLog.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemBranchLog.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemBranchLog.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemBranchLog.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBranchLog.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemBranchLog.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemBranchLog.FillMenuBarItem = False
        Me.MenuItemBranchLog.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemBranchLog.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemBranchLog.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemBranchLog.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemBranchLog.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemBranchLog.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBranchLog.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBranchLog.ImageIndex = 0
        Me.MenuItemBranchLog.Index = 3
        Me.MenuItemBranchLog.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemBranchLog.MakeTransparentIcon = False
        Me.MenuItemBranchLog.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemBranchLog.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemBranchLog.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemBranchLog.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemBranchLog.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemBranchLog.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemBranchLog.MenuName = "MenuItemBranchLog"
        Me.MenuItemBranchLog.OwnerDraw = True
        Me.MenuItemBranchLog.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemBranchLog.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemBranchLog.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemBranchLog.ShowBorderAroundMenuBar = False
        Me.MenuItemBranchLog.ShowHiliteOverSideBar = False
        Me.MenuItemBranchLog.ShowShadowUnderMenuBar = True
        Me.MenuItemBranchLog.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBranchLog.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemBranchLog.Text = "Branch Log"
        '
        'MenuItemDepartment
        '
        Me.MenuItemDepartment.CheckedImageIndex = 0
        Me.MenuItemDepartment.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemDepartment.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemDepartment.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemDepartment.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDepartment.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemDepartment.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemDepartment.FillMenuBarItem = False
        Me.MenuItemDepartment.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemDepartment.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemDepartment.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemDepartment.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemDepartment.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemDepartment.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDepartment.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDepartment.ImageIndex = 0
        Me.MenuItemDepartment.Index = 4
        Me.MenuItemDepartment.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemDepartment.MakeTransparentIcon = False
        Me.MenuItemDepartment.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemDepartment.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemDepartment.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemDepartment.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemDepartment.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemDepartment.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemDepartment.MenuName = "MenuItemDepartment"
        Me.MenuItemDepartment.OwnerDraw = True
        Me.MenuItemDepartment.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemDepartment.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemDepartment.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemDepartment.ShowBorderAroundMenuBar = False
        Me.MenuItemDepartment.ShowHiliteOverSideBar = False
        Me.MenuItemDepartment.ShowShadowUnderMenuBar = True
        Me.MenuItemDepartment.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDepartment.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemDepartment.Text = "Department"
        '
        'MenuItemDesignation
        '
        Me.MenuItemDesignation.CheckedImageIndex = 0
        Me.MenuItemDesignation.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemDesignation.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemDesignation.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemDesignation.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDesignation.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemDesignation.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemDesignation.FillMenuBarItem = False
        Me.MenuItemDesignation.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemDesignation.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemDesignation.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemDesignation.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemDesignation.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemDesignation.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDesignation.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemDesignation.ImageIndex = 0
        Me.MenuItemDesignation.Index = 5
        Me.MenuItemDesignation.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemDesignation.MakeTransparentIcon = False
        Me.MenuItemDesignation.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemDesignation.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemDesignation.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemDesignation.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemDesignation.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemDesignation.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemDesignation.MenuName = "MenuItemDesignation"
        Me.MenuItemDesignation.OwnerDraw = True
        Me.MenuItemDesignation.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemDesignation.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemDesignation.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemDesignation.ShowBorderAroundMenuBar = False
        Me.MenuItemDesignation.ShowHiliteOverSideBar = False
        Me.MenuItemDesignation.ShowShadowUnderMenuBar = True
        Me.MenuItemDesignation.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemDesignation.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemDesignation.Text = "Designation"
        '
        'MenuItemCurrency
        '
        Me.MenuItemCurrency.CheckedImageIndex = 0
        Me.MenuItemCurrency.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemCurrency.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemCurrency.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemCurrency.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCurrency.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemCurrency.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemCurrency.FillMenuBarItem = False
        Me.MenuItemCurrency.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemCurrency.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemCurrency.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemCurrency.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemCurrency.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemCurrency.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCurrency.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemCurrency.ImageIndex = 0
        Me.MenuItemCurrency.Index = 6
        Me.MenuItemCurrency.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemCurrency.MakeTransparentIcon = False
        Me.MenuItemCurrency.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemCurrency.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemCurrency.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemCurrency.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemCurrency.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemCurrency.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemCurrency.MenuName = "MenuItemCurrency"
        Me.MenuItemCurrency.OwnerDraw = True
        Me.MenuItemCurrency.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemCurrency.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemCurrency.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemCurrency.ShowBorderAroundMenuBar = False
        Me.MenuItemCurrency.ShowHiliteOverSideBar = False
        Me.MenuItemCurrency.ShowShadowUnderMenuBar = True
        Me.MenuItemCurrency.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemCurrency.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemCurrency.Text = "Currency"
        '
        'MenuItemTax
        '
        Me.MenuItemTax.CheckedImageIndex = 0
        Me.MenuItemTax.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemTax.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemTax.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemTax.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemTax.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemTax.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemTax.FillMenuBarItem = False
        Me.MenuItemTax.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemTax.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemTax.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemTax.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemTax.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemTax.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemTax.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemTax.ImageIndex = 0
        Me.MenuItemTax.Index = 7
        Me.MenuItemTax.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemTax.MakeTransparentIcon = False
        Me.MenuItemTax.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemTax.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemTax.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemTax.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemTax.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemTax.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemTax.MenuName = "MenuItemTax"
        Me.MenuItemTax.OwnerDraw = True
        Me.MenuItemTax.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemTax.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemTax.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemTax.ShowBorderAroundMenuBar = False
        Me.MenuItemTax.ShowHiliteOverSideBar = False
        Me.MenuItemTax.ShowShadowUnderMenuBar = True
        Me.MenuItemTax.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemTax.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemTax.Text = "Tax"
        '
        'MenuItemUOM
        '
        Me.MenuItemUOM.CheckedImageIndex = 0
        Me.MenuItemUOM.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemUOM.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemUOM.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemUOM.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemUOM.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemUOM.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemUOM.FillMenuBarItem = False
        Me.MenuItemUOM.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemUOM.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemUOM.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemUOM.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemUOM.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemUOM.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemUOM.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemUOM.ImageIndex = 0
        Me.MenuItemUOM.Index = 8
        Me.MenuItemUOM.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemUOM.MakeTransparentIcon = False
        Me.MenuItemUOM.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemUOM.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemUOM.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemUOM.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemUOM.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemUOM.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemUOM.MenuName = "MenuItemUOM"
        Me.MenuItemUOM.OwnerDraw = True
        Me.MenuItemUOM.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemUOM.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemUOM.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemUOM.ShowBorderAroundMenuBar = False
        Me.MenuItemUOM.ShowHiliteOverSideBar = False
        Me.MenuItemUOM.ShowShadowUnderMenuBar = True
        Me.MenuItemUOM.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemUOM.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemUOM.Text = "UOM"
        '
        'MenuItemBrand
        '
        Me.MenuItemBrand.CheckedImageIndex = 0
        Me.MenuItemBrand.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemBrand.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemBrand.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemBrand.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBrand.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemBrand.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemBrand.FillMenuBarItem = False
        Me.MenuItemBrand.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemBrand.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemBrand.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemBrand.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemBrand.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemBrand.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBrand.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemBrand.ImageIndex = 0
        Me.MenuItemBrand.Index = 9
        Me.MenuItemBrand.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemBrand.MakeTransparentIcon = False
        Me.MenuItemBrand.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemBrand.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemBrand.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemBrand.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemBrand.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemBrand.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemBrand.MenuName = "MenuItemBrand"
        Me.MenuItemBrand.OwnerDraw = True
        Me.MenuItemBrand.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemBrand.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemBrand.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemBrand.ShowBorderAroundMenuBar = False
        Me.MenuItemBrand.ShowHiliteOverSideBar = False
        Me.MenuItemBrand.ShowShadowUnderMenuBar = True
        Me.MenuItemBrand.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemBrand.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemBrand.Text = "Brand"
        '
        'MenuItemProductCategory
        '
        Me.MenuItemProductCategory.CheckedImageIndex = 0
        Me.MenuItemProductCategory.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductCategory.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductCategory.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemProductCategory.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemProductCategory.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemProductCategory.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductCategory.FillMenuBarItem = False
        Me.MenuItemProductCategory.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemProductCategory.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemProductCategory.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemProductCategory.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemProductCategory.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemProductCategory.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemProductCategory.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemProductCategory.ImageIndex = 0
        Me.MenuItemProductCategory.Index = 10
        Me.MenuItemProductCategory.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemProductCategory.MakeTransparentIcon = False
        Me.MenuItemProductCategory.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemProductCategory.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemProductCategory.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemProductCategory.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemProductCategory.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemProductCategory.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemProductCategory.MenuName = "MenuItemProductCategory"
        Me.MenuItemProductCategory.OwnerDraw = True
        Me.MenuItemProductCategory.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemProductCategory.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemProductCategory.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemProductCategory.ShowBorderAroundMenuBar = False
        Me.MenuItemProductCategory.ShowHiliteOverSideBar = False
        Me.MenuItemProductCategory.ShowShadowUnderMenuBar = True
        Me.MenuItemProductCategory.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemProductCategory.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemProductCategory.Text = "Product Category"
        '
        'MenuItemProductDetail
        '
        Me.MenuItemProductDetail.CheckedImageIndex = 0
        Me.MenuItemProductDetail.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductDetail.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductDetail.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemProductDetail.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemProductDetail.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemProductDetail.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductDetail.FillMenuBarItem = False
        Me.MenuItemProductDetail.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuItemProductDetail.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItemProductDetail.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.DarkToLight
        Me.MenuItemProductDetail.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItemProductDetail.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItemProductDetail.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemProductDetail.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemProductDetail.ImageIndex = 0
        Me.MenuItemProductDetail.Index = 11
        Me.MenuItemProductDetail.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItemProductDetail.MakeTransparentIcon = False
        Me.MenuItemProductDetail.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItemProductDetail.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItemProductDetail.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.FillColor
        Me.MenuItemProductDetail.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItemProductDetail.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItemProductDetail.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItemProductDetail.MenuName = "MenuItemProductDetail"
        Me.MenuItemProductDetail.OwnerDraw = True
        Me.MenuItemProductDetail.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.HLGrayish
        Me.MenuItemProductDetail.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.HLOrange
        Me.MenuItemProductDetail.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.SONY
        Me.MenuItemProductDetail.ShowBorderAroundMenuBar = False
        Me.MenuItemProductDetail.ShowHiliteOverSideBar = False
        Me.MenuItemProductDetail.ShowShadowUnderMenuBar = True
        Me.MenuItemProductDetail.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItemProductDetail.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.ThreeDSystemLike
        Me.MenuItemProductDetail.Text = "Product Detail"
        '
        'MenuItemProductPriceUpdate
        '
        Me.MenuItemProductPriceUpdate.CheckedImageIndex = 0
        Me.MenuItemProductPriceUpdate.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductPriceUpdate.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductPriceUpdate.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItemProductPriceUpdate.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItemProductPriceUpdate.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.TickMarkedEmptyBack
        Me.MenuItemProductPriceUpdate.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItemProductPriceUpdate.FillMenuBarItem = False
    End Sub

End Class
End Namespace
