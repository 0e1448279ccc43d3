#Region "Imports"

Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting

#End Region


Namespace ELMEVEX


Partial Public Class MdiMain
    Inherits System.Windows.Forms.Form


#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiMain))
        MenuItemReceiptRegister.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MenuItemReceiptRegister.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MenuItemReceiptRegister.Text = "Receipt Register"
        '
        'MenuItemPaymentRegister
        '
        MenuItemPaymentRegister.CheckedImageIndex = 0
        MenuItemPaymentRegister.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        MenuItemPaymentRegister.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MenuItemPaymentRegister.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        MenuItemPaymentRegister.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MenuItemPaymentRegister.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MenuItemPaymentRegister.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MenuItemPaymentRegister.FillMenuBarItem = False
        MenuItemPaymentRegister.Font = New System.Drawing.Font("Tahoma", 9.75!)
        MenuItemPaymentRegister.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MenuItemPaymentRegister.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MenuItemPaymentRegister.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MenuItemPaymentRegister.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MenuItemPaymentRegister.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MenuItemPaymentRegister.IconShadowColor = System.Drawing.Color.Gray
        MenuItemPaymentRegister.ImageIndex = 0
        MenuItemPaymentRegister.Index = 1
        MenuItemPaymentRegister.MakeCheckedMenuItemIconTransparent = False
        MenuItemPaymentRegister.MakeTransparentIcon = False
        MenuItemPaymentRegister.MenuBarItemBorderColor = System.Drawing.Color.Black
        MenuItemPaymentRegister.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        MenuItemPaymentRegister.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MenuItemPaymentRegister.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MenuItemPaymentRegister.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MenuItemPaymentRegister.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MenuItemPaymentRegister.MenuName = "MenuItemPaymentRegister"
        MenuItemPaymentRegister.OwnerDraw = True
        MenuItemPaymentRegister.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MenuItemPaymentRegister.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MenuItemPaymentRegister.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MenuItemPaymentRegister.ShowBorderAroundMenuBar = False
        MenuItemPaymentRegister.ShowHiliteOverSideBar = False
        MenuItemPaymentRegister.ShowShadowUnderMenuBar = True
        MenuItemPaymentRegister.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MenuItemPaymentRegister.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MenuItemPaymentRegister.Text = "Payment Register"
        '
        'MnuVATReturns
        '
        MnuVATReturns.CheckedImageIndex = 0
        MnuVATReturns.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuVATReturns.CheckedMenuItemBorderColor = System.Drawing.SystemColors.ControlText
        MnuVATReturns.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuVATReturns.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuVATReturns.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuVATReturns.CheckedMenuItemImage = CType(resources.GetObject("MnuVATReturns.CheckedMenuItemImage"), System.Drawing.Image)
        MnuVATReturns.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Standard
        MnuVATReturns.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.ActiveCaption
        MnuVATReturns.FillMenuBarItem = True
        MnuVATReturns.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuVATReturns.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuVATReturns.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuVATReturns.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuVATReturns.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuVATReturns.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuVATReturns.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVATReturns.IconShadowColor = System.Drawing.Color.Gray
        MnuVATReturns.ImageIndex = 0
        MnuVATReturns.Index = 21
        MnuVATReturns.MakeCheckedMenuItemIconTransparent = False
        MnuVATReturns.MakeTransparentIcon = False
        MnuVATReturns.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuVATReturns.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVATReturns.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuVATReturns.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuVATReturns.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuVATReturns.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuVATReturns.MenuName = "MnuVATReturns"
        MnuVATReturns.OwnerDraw = True
        MnuVATReturns.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuVATReturns.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuVATReturns.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuVATReturns.ShowBorderAroundMenuBar = False
        MnuVATReturns.ShowHiliteOverSideBar = False
        MnuVATReturns.ShowShadowUnderMenuBar = True
        MnuVATReturns.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVATReturns.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuVATReturns.Text = "VAT Returns"
        '
        'MnuExpenseReport
        '
        MnuExpenseReport.CheckedImageIndex = 0
        MnuExpenseReport.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuExpenseReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuExpenseReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuExpenseReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuExpenseReport.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuExpenseReport.CheckedMenuItemImage = CType(resources.GetObject("MnuExpenseReport.CheckedMenuItemImage"), System.Drawing.Image)
        MnuExpenseReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuExpenseReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuExpenseReport.FillMenuBarItem = True
        MnuExpenseReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuExpenseReport.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuExpenseReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuExpenseReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuExpenseReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuExpenseReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuExpenseReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuExpenseReport.IconShadowColor = System.Drawing.Color.Gray
        MnuExpenseReport.ImageIndex = 0
        MnuExpenseReport.Index = 22
        MnuExpenseReport.MakeCheckedMenuItemIconTransparent = False
        MnuExpenseReport.MakeTransparentIcon = False
        MnuExpenseReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuExpenseReport.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuExpenseReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuExpenseReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuExpenseReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuExpenseReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuExpenseReport.MenuName = "MnuExpenseReport"
        MnuExpenseReport.OwnerDraw = True
        MnuExpenseReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuExpenseReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuExpenseReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuExpenseReport.ShowBorderAroundMenuBar = False
        MnuExpenseReport.ShowHiliteOverSideBar = False
        MnuExpenseReport.ShowShadowUnderMenuBar = True
        MnuExpenseReport.SideBarColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuExpenseReport.SideBarEndColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuExpenseReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuExpenseReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuExpenseReport.Text = "Expense Report"
        '
        'MnuGSTRReport
        '
        MnuGSTRReport.CheckedImageIndex = 0
        MnuGSTRReport.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuGSTRReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.ControlText
        MnuGSTRReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuGSTRReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuGSTRReport.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuGSTRReport.CheckedMenuItemImage = CType(resources.GetObject("MnuGSTRReport.CheckedMenuItemImage"), System.Drawing.Image)
        MnuGSTRReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Standard
        MnuGSTRReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.ActiveCaption
        MnuGSTRReport.FillMenuBarItem = True
        MnuGSTRReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuGSTRReport.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuGSTRReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuGSTRReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuGSTRReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuGSTRReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuGSTRReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuGSTRReport.IconShadowColor = System.Drawing.Color.Gray
        MnuGSTRReport.ImageIndex = 0
        MnuGSTRReport.Index = 23
        MnuGSTRReport.MakeCheckedMenuItemIconTransparent = False
        MnuGSTRReport.MakeTransparentIcon = False
        MnuGSTRReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuGSTRReport.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuGSTRReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuGSTRReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuGSTRReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuGSTRReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuGSTRReport.MenuName = "MnuGSTRReport"
        MnuGSTRReport.OwnerDraw = True
        MnuGSTRReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuGSTRReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuGSTRReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuGSTRReport.ShowBorderAroundMenuBar = False
        MnuGSTRReport.ShowHiliteOverSideBar = False
        MnuGSTRReport.ShowShadowUnderMenuBar = True
        MnuGSTRReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuGSTRReport.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuGSTRReport.Text = "GSTR 2 (Purchase)"
        '
        'MnuGSTR1Report
        '
        MnuGSTR1Report.CheckedImageIndex = 0
        MnuGSTR1Report.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuGSTR1Report.CheckedMenuItemBorderColor = System.Drawing.SystemColors.ControlText
        MnuGSTR1Report.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuGSTR1Report.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuGSTR1Report.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuGSTR1Report.CheckedMenuItemImage = CType(resources.GetObject("MnuGSTR1Report.CheckedMenuItemImage"), System.Drawing.Image)
        MnuGSTR1Report.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Standard
        MnuGSTR1Report.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.ActiveCaption
        MnuGSTR1Report.FillMenuBarItem = True
        MnuGSTR1Report.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuGSTR1Report.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuGSTR1Report.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuGSTR1Report.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuGSTR1Report.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuGSTR1Report.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuGSTR1Report.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuGSTR1Report.IconShadowColor = System.Drawing.Color.Gray
        MnuGSTR1Report.ImageIndex = 0
        MnuGSTR1Report.Index = 24
        MnuGSTR1Report.MakeCheckedMenuItemIconTransparent = False
        MnuGSTR1Report.MakeTransparentIcon = False
        MnuGSTR1Report.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuGSTR1Report.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuGSTR1Report.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuGSTR1Report.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuGSTR1Report.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuGSTR1Report.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuGSTR1Report.MenuName = "MnuGSTR1Report"
        MnuGSTR1Report.OwnerDraw = True
        MnuGSTR1Report.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuGSTR1Report.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuGSTR1Report.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuGSTR1Report.ShowBorderAroundMenuBar = False
        MnuGSTR1Report.ShowHiliteOverSideBar = False
        MnuGSTR1Report.ShowShadowUnderMenuBar = True
        MnuGSTR1Report.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuGSTR1Report.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuGSTR1Report.Text = "GSTR 1 (Sales)"
        '
        'MnuVatRegister
        '
        MnuVatRegister.CheckedImageIndex = 0
        MnuVatRegister.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        MnuVatRegister.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuVatRegister.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(197, 194, 184)
        MnuVatRegister.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuVatRegister.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuVatRegister.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuVatRegister.FillMenuBarItem = False
        MnuVatRegister.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuVatRegister.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuVatRegister.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuVatRegister.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuVatRegister.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuVatRegister.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVatRegister.IconShadowColor = System.Drawing.Color.Gray
        MnuVatRegister.ImageIndex = 0
        MnuVatRegister.Index = 25
        MnuVatRegister.MakeCheckedMenuItemIconTransparent = False
        MnuVatRegister.MakeTransparentIcon = False
        MnuVatRegister.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuVatRegister.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        MnuVatRegister.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuVatRegister.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuVatRegister.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuVatRegister.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuVatRegister.MenuName = "MnuVatRegister"
        MnuVatRegister.OwnerDraw = True
        MnuVatRegister.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuVatRegister.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuVatRegister.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuVatRegister.ShowBorderAroundMenuBar = False
        MnuVatRegister.ShowHiliteOverSideBar = False
        MnuVatRegister.ShowShadowUnderMenuBar = True
        MnuVatRegister.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVatRegister.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuVatRegister.Text = "GST Register"
        '
        'MnuVatPR
        '
        MnuVatPR.CheckedImageIndex = 0
        MnuVatPR.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuVatPR.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuVatPR.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuVatPR.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuVatPR.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuVatPR.CheckedMenuItemImage = CType(resources.GetObject("MnuVatPR.CheckedMenuItemImage"), System.Drawing.Image)
        MnuVatPR.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuVatPR.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuVatPR.FillMenuBarItem = True
        MnuVatPR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuVatPR.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuVatPR.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuVatPR.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuVatPR.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuVatPR.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuVatPR.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVatPR.IconShadowColor = System.Drawing.Color.Gray
        MnuVatPR.ImageIndex = 0
        MnuVatPR.Index = 26
        MnuVatPR.MakeCheckedMenuItemIconTransparent = False
        MnuVatPR.MakeTransparentIcon = False
        MnuVatPR.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuVatPR.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVatPR.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuVatPR.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuVatPR.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuVatPR.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuVatPR.MenuName = "MnuVatPR"
        MnuVatPR.OwnerDraw = True
        MnuVatPR.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuVatPR.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuVatPR.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuVatPR.ShowBorderAroundMenuBar = False
        MnuVatPR.ShowHiliteOverSideBar = False
        MnuVatPR.ShowShadowUnderMenuBar = True
        MnuVatPR.SideBarColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVatPR.SideBarEndColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVatPR.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVatPR.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuVatPR.Text = "GST Purchase Register"
        '
        'MnuVAT_SR
        '
        MnuVAT_SR.CheckedImageIndex = 0
        MnuVAT_SR.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuVAT_SR.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuVAT_SR.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuVAT_SR.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuVAT_SR.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuVAT_SR.CheckedMenuItemImage = CType(resources.GetObject("MnuVAT_SR.CheckedMenuItemImage"), System.Drawing.Image)
        MnuVAT_SR.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuVAT_SR.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuVAT_SR.FillMenuBarItem = True
        MnuVAT_SR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuVAT_SR.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuVAT_SR.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuVAT_SR.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuVAT_SR.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuVAT_SR.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuVAT_SR.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVAT_SR.IconShadowColor = System.Drawing.Color.Gray
        MnuVAT_SR.ImageIndex = 0
        MnuVAT_SR.Index = 27
        MnuVAT_SR.MakeCheckedMenuItemIconTransparent = False
        MnuVAT_SR.MakeTransparentIcon = False
        MnuVAT_SR.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuVAT_SR.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVAT_SR.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuVAT_SR.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuVAT_SR.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuVAT_SR.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuVAT_SR.MenuName = "MnuVAT_SR"
        MnuVAT_SR.OwnerDraw = True
        MnuVAT_SR.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuVAT_SR.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuVAT_SR.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuVAT_SR.ShowBorderAroundMenuBar = False
        MnuVAT_SR.ShowHiliteOverSideBar = False
        MnuVAT_SR.ShowShadowUnderMenuBar = True
        MnuVAT_SR.SideBarColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVAT_SR.SideBarEndColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuVAT_SR.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuVAT_SR.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuVAT_SR.Text = "GST Sales Register"
        '
        'MnuSRR
        '
        MnuSRR.CheckedImageIndex = 0
        MnuSRR.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuSRR.CheckedMenuItemBorderColor = System.Drawing.SystemColors.ControlText
        MnuSRR.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuSRR.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuSRR.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuSRR.CheckedMenuItemImage = CType(resources.GetObject("MnuSRR.CheckedMenuItemImage"), System.Drawing.Image)
        MnuSRR.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Standard
        MnuSRR.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.ActiveCaption
        MnuSRR.FillMenuBarItem = True
        MnuSRR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuSRR.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuSRR.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuSRR.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuSRR.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuSRR.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuSRR.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuSRR.IconShadowColor = System.Drawing.Color.Gray
        MnuSRR.ImageIndex = 0
        MnuSRR.Index = 28
        MnuSRR.MakeCheckedMenuItemIconTransparent = False
        MnuSRR.MakeTransparentIcon = False
        MnuSRR.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuSRR.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuSRR.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuSRR.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuSRR.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuSRR.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuSRR.MenuName = "MnuSRR"
        MnuSRR.OwnerDraw = True
        MnuSRR.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuSRR.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuSRR.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuSRR.ShowBorderAroundMenuBar = False
        MnuSRR.ShowHiliteOverSideBar = False
        MnuSRR.ShowShadowUnderMenuBar = True
        MnuSRR.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuSRR.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuSRR.Text = "Credit Note Register"
        '
        'MnuPRR
        '
        MnuPRR.CheckedImageIndex = 0
        MnuPRR.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuPRR.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuPRR.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuPRR.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuPRR.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuPRR.CheckedMenuItemImage = CType(resources.GetObject("MnuPRR.CheckedMenuItemImage"), System.Drawing.Image)
        MnuPRR.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuPRR.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuPRR.FillMenuBarItem = True
        MnuPRR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuPRR.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuPRR.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuPRR.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuPRR.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuPRR.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuPRR.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuPRR.IconShadowColor = System.Drawing.Color.Gray
        MnuPRR.ImageIndex = 0
        MnuPRR.Index = 29
        MnuPRR.MakeCheckedMenuItemIconTransparent = False
        MnuPRR.MakeTransparentIcon = False
        MnuPRR.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuPRR.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuPRR.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuPRR.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuPRR.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuPRR.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuPRR.MenuName = "MnuPRR"
        MnuPRR.OwnerDraw = True
        MnuPRR.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuPRR.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuPRR.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuPRR.ShowBorderAroundMenuBar = False
        MnuPRR.ShowHiliteOverSideBar = False
        MnuPRR.ShowShadowUnderMenuBar = True
        MnuPRR.SideBarColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuPRR.SideBarEndColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuPRR.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuPRR.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuPRR.Text = "Debit Note Register"
        '
        'MnuJRR
        '
        MnuJRR.CheckedImageIndex = 0
        MnuJRR.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuJRR.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuJRR.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuJRR.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuJRR.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuJRR.CheckedMenuItemImage = CType(resources.GetObject("MnuJRR.CheckedMenuItemImage"), System.Drawing.Image)
        MnuJRR.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuJRR.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuJRR.FillMenuBarItem = True
        MnuJRR.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuJRR.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuJRR.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuJRR.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuJRR.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuJRR.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuJRR.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuJRR.IconShadowColor = System.Drawing.Color.Gray
        MnuJRR.ImageIndex = 0
        MnuJRR.Index = 30
        MnuJRR.MakeCheckedMenuItemIconTransparent = False
        MnuJRR.MakeTransparentIcon = False
        MnuJRR.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuJRR.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuJRR.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuJRR.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuJRR.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuJRR.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuJRR.MenuName = "MnuJRR"
        MnuJRR.OwnerDraw = True
        MnuJRR.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuJRR.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuJRR.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
        MnuJRR.ShowBorderAroundMenuBar = False
        MnuJRR.ShowHiliteOverSideBar = False
        MnuJRR.ShowShadowUnderMenuBar = True
        MnuJRR.SideBarColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuJRR.SideBarEndColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuJRR.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuJRR.SideBarStyle = UltimateMenus.ZAKMenuItem.SideBarDrawStyle.Gradient
        MnuJRR.Text = "Journal Register"
        '
        'MnuLedgerGroupwiseReport
        '
        MnuLedgerGroupwiseReport.CheckedImageIndex = 0
        MnuLedgerGroupwiseReport.CheckedMenuItemBackColor = System.Drawing.Color.Empty
        MnuLedgerGroupwiseReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        MnuLedgerGroupwiseReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.White
        MnuLedgerGroupwiseReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        MnuLedgerGroupwiseReport.CheckedMenuItemIconStyle = UltimateMenus.ZAKMenuItem.IconStyle.Custom
        MnuLedgerGroupwiseReport.CheckedMenuItemImage = CType(resources.GetObject("MnuLedgerGroupwiseReport.CheckedMenuItemImage"), System.Drawing.Image)
        MnuLedgerGroupwiseReport.CheckedMenuItemStyle = UltimateMenus.ZAKMenuItem.CheckedMenuStyles.Flat
        MnuLedgerGroupwiseReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        MnuLedgerGroupwiseReport.FillMenuBarItem = True
        MnuLedgerGroupwiseReport.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        MnuLedgerGroupwiseReport.HighLightFont = New System.Drawing.Font("Tahoma", 9.75!)
        MnuLedgerGroupwiseReport.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        MnuLedgerGroupwiseReport.HighLightScheme = UltimateMenus.ZAKMenuItem.HighLightColorDrawStyle.SolidColor
        MnuLedgerGroupwiseReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        MnuLedgerGroupwiseReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        MnuLedgerGroupwiseReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        MnuLedgerGroupwiseReport.IconShadowColor = System.Drawing.Color.Gray
        MnuLedgerGroupwiseReport.ImageIndex = 0
        MnuLedgerGroupwiseReport.Index = 31
        MnuLedgerGroupwiseReport.MakeCheckedMenuItemIconTransparent = False
        MnuLedgerGroupwiseReport.MakeTransparentIcon = False
        MnuLedgerGroupwiseReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        MnuLedgerGroupwiseReport.MenuBarItemFillColor = System.Drawing.SystemColors.GradientInactiveCaption
        MnuLedgerGroupwiseReport.MenuBarItemFillingStyle = UltimateMenus.ZAKMenuItem.MenuBarFillStyles.SolidColor
        MnuLedgerGroupwiseReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        MnuLedgerGroupwiseReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        MnuLedgerGroupwiseReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        MnuLedgerGroupwiseReport.MenuName = "MnuLedgerGroupwiseReport"
        MnuLedgerGroupwiseReport.OwnerDraw = True
        MnuLedgerGroupwiseReport.PreDefinedHiLiteColors = UltimateMenus.ZAKMenuItem.PreDefinedHighLightColors.XPStyle
        MnuLedgerGroupwiseReport.PreDefinedHiLiteGradientColors = UltimateMenus.ZAKMenuItem.PreDefinedGrHighLightColors.Custom
        MnuLedgerGroupwiseReport.PreDefinedSideBarGradientColour = UltimateMenus.ZAKMenuItem.PreDefinedSideBarGradientColors.OceanBlue
    End Sub

#End Region


End Class

End Namespace
