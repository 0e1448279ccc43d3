' Stand-in for the UltimateMenus.ZAKMenuItem / IsstControls.IsstMenu menu items: a System.Windows.Forms
' MenuItem that draws its own caption (the designers set OwnerDraw = True), keeps the styling properties
' the designers set (only Font, HighLightFont, HighLightForeColor and HiliteGradientColor2 are used when
' drawing) and carries the MenuName that the user rights match on.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace UltimateMenus
    Public Class ZAKMenuItem
        Inherits MenuItem

        Public Property BackColor As Color
        Public Property CheckedImageIndex As Integer
        Public Property CheckedMenuItemBackColor As Color
        Public Property CheckedMenuItemBorderColor As Color
        Public Property CheckedMenuItemDisabledBackColor As Color
        Public Property CheckedMenuItemIconShadowColor As Color
        Public Property CheckedMenuItemIconStyle As IconStyle
        Public Property CheckedMenuItemImage As Image
        Public Property CheckedMenuItemStyle As CheckedMenuStyles
        Public Property CheckedMenuItemTickMarkColor As Color
        Public Property FillMenuBarItem As Boolean
        Public Property Font As Font
        Public Property HighLightFont As Font
        Public Property HighLightForeColor As Color
        Public Property HighLightScheme As HighLightColorDrawStyle
        Public Property HiliteBorderColor As Color
        Public Property HiliteGradientColor1 As Color
        Public Property HiliteGradientColor2 As Color
        Public Property HiLiteGradientStyle As LinearGradientMode
        Public Property IconShadowColor As Color
        Public Property Image As Image
        Public Property ImageIndex As Integer
        Public Property MakeCheckedMenuItemIconTransparent As Boolean
        Public Property MakeTransparentIcon As Boolean
        Public Property MenuBarItemBorderColor As Color
        Public Property MenuBarItemFillColor As Color
        Public Property MenuBarItemFillingStyle As MenuBarFillStyles
        Public Property MenuBarItemGradientColor1 As Color
        Public Property MenuBarItemGradientColor2 As Color
        Public Property MenuBarItemGradientStyle As LinearGradientMode
        Public Property PreDefinedHiLiteColors As PreDefinedHighLightColors
        Public Property PreDefinedHiLiteGradientColors As PreDefinedGrHighLightColors
        Public Property PreDefinedSideBarGradientColour As PreDefinedSideBarGradientColors
        Public Property ShowBorderAroundMenuBar As Boolean
        Public Property ShowHiliteOverSideBar As Boolean
        Public Property ShowShadowUnderMenuBar As Boolean
        Public Property SideBarColor As Color
        Public Property SideBarEndColor As Color
        Public Property SideBarGradientStyle As LinearGradientMode
        Public Property SideBarStyle As SideBarDrawStyle

        Private ReadOnly Property TopLevel As Boolean
            Get
                Return TypeOf Parent Is MainMenu
            End Get
        End Property

        Private Function ItemFont(selected As Boolean) As Font
            If selected AndAlso HighLightFont IsNot Nothing Then Return HighLightFont
            Return If(Font, SystemInformation.MenuFont)
        End Function

        Private Function ShortcutText() As String
            If Not ShowShortcut OrElse Shortcut = Shortcut.None Then Return ""
            Return TypeDescriptor.GetConverter(GetType(Keys)).ConvertToString(CType(Shortcut, Keys))
        End Function

        Protected Overrides Sub OnMeasureItem(e As MeasureItemEventArgs)
            If Text = "-" Then
                e.ItemHeight = 8 : e.ItemWidth = 20
            Else
                Dim sz = e.Graphics.MeasureString(Text.Replace("&", "") & "  " & ShortcutText(), ItemFont(False))
                e.ItemWidth = CInt(sz.Width) + If(TopLevel, 8, 40)
                e.ItemHeight = If(TopLevel, SystemInformation.MenuHeight, CInt(sz.Height) + 6)
            End If
            MyBase.OnMeasureItem(e)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            Dim g = e.Graphics, r = e.Bounds
            Dim sel = (e.State And (DrawItemState.Selected Or DrawItemState.HotLight)) <> 0 AndAlso Enabled
            Dim back = If(sel, If(HiliteGradientColor2.IsEmpty, SystemColors.Highlight, HiliteGradientColor2), SystemColors.Menu)
            Using b As New SolidBrush(back) : g.FillRectangle(b, r) : End Using
            If Text = "-" Then
                g.DrawLine(SystemPens.ControlDark, r.Left + 4, r.Top + r.Height \ 2, r.Right - 4, r.Top + r.Height \ 2)
            Else
                Dim fore = If(Not Enabled, SystemColors.GrayText, If(sel, If(HighLightForeColor.IsEmpty, SystemColors.HighlightText, HighLightForeColor), SystemColors.MenuText))
                Dim tr = New RectangleF(r.Left + If(TopLevel, 4, 22), r.Top, r.Width - If(TopLevel, 4, 30), r.Height)
                Using sf As New StringFormat With {.LineAlignment = StringAlignment.Center, .HotkeyPrefix = Drawing.Text.HotkeyPrefix.Show, .FormatFlags = StringFormatFlags.NoWrap}, b As New SolidBrush(fore)
                    g.DrawString(Text, ItemFont(sel), b, tr, sf)
                    If Checked Then g.DrawString(ChrW(&H2713), ItemFont(sel), b, New RectangleF(r.Left + 4, r.Top, 18, r.Height), sf)
                    sf.Alignment = StringAlignment.Far
                    If Not TopLevel Then g.DrawString(ShortcutText() & If(IsParent, " " & ChrW(&H25B8), ""), ItemFont(sel), b, tr, sf)
                End Using
            End If
            MyBase.OnDrawItem(e)
        End Sub

        Public Enum CheckedMenuStyles
            ActiveCaption
            BorderStyle
            CheckedIcon
            CheckedMarkStyle
            Corner
            DrawBackGround_Basic
            Flat
            Follow_XP_Style
            Follow_XP_Style_2
            FullFill
            Gradient
            GradientTick
            HiliteMenuItemStyle
            IconDisplayAsSunken
            IconWith3DBorderNoTick
            ImageCustom
            Office2000OnExpand
            Office2003
            Standard
            StandardBorderedTickMark
            StandardTickMark
            ThreeColorIconArea
            Tick
            TickMark
            TickMarkCheckBackcolorLogo
            TickMarkedEmptyBack
            TickMarkOnly
            TickTwoColorInMenuBarFont
            UserDefined
            XP
        End Enum
        Public Enum HighLightColorDrawStyle
            ClassicalHighLight
            Custom
            CustomColorStyle
            DarkToLight
            DefaultColours
            GradientBox
            GradientMod
            GradientScheme
            PreDefined
            PreDefinedHiLiteColors
            SolidColor
            Use_PreDefinedLightHighLightColors
            UsePreDefinedColourList
            UserDefined
            UserDefinedColors
            UseZAKHighLightDrawStyle
            WhiteBorderHighlightFill
            XPStyle
            ZAKMenu_HighLight_Color_Control_Color_Shaded
        End Enum
        Public Enum IconStyle
            BorderAndTickColorChanges
            Custom
            Emboss
            IconWith3DBorder
            MulticolourMono
            None
            Office2003
            RegularControlALT
            Rounded
            SunkenBorderWithColouredBackground
            SunkenColorTick
            TransparentBorder
            TransparentIcon
            uncheck
            UseCheckedItemImageAndAddBox
            XP
            xP2
            ZAKIcon_OfficeXPAlwaysThin
        End Enum
        Public Enum MenuBarFillStyles
            FillColor
            FillSolid
            GradientFill
            MenuBarColorStyle
            None
            SingleColorFill
            Solid
            SolidBrush
            SolidColor
            SolidColour
            SolidColourFilling
            SolidFill
            Use_Solid_Color
            UserDefined
            ZAKMenuBarItem_Fill_None
        End Enum
        Public Enum PreDefinedGrHighLightColors
            BGYOR
            Blue
            BlueGradientColor
            CornFlowerBlue
            CornflowerBluee
            Custom
            DarkToLight_Professional1
            DefaultColours
            ForestGreen
            GradientCreate1
            GrayGradient
            HLOrange
            LightBlue_Blue_Gradient
            OfficeXPStyle
            OpenXpXpBlue
            PrLightBlue
            SameAsSideBar
            WindowsXP
        End Enum
        Public Enum PreDefinedHighLightColors
            Blue
            BlueColors
            BlueGradient
            clWhiteSmoke
            Color_Professional1
            CornFlowerBlue
            CornflowerBluee
            Create3
            HLGrayish
            LightCornFlowerBlue
            Metallic_Black
            MidThemeColours
            OfficeXPColors
            OfficeXPStyle
            OpenXpXpBlue
            OrangeYellow
            WindowsXP
            XPStyle
        End Enum
        Public Enum PreDefinedSideBarGradientColors
            Blue
            BlueColor
            Color7
            Create6
            Custom_Colors_From_Properties
            Default2
            GoldGradient
            None
            OceanBlue
            OliveGreen_FrenchBlue_BoxGradient
            OrangeGradient
            SBDayToDayNight
            SkySunBlue
            SONY
            StyleBlue
            VBDotNet
            VS2003
            VS2005_Toolstrip
            XpGradientCocktailBlue
        End Enum
        Public Enum SideBarDrawStyle
            Blue_Orange_VerticalGradient
            DefaultOffice2010ColorStyle
            DrawGradient
            EndColorEnhanced
            Extrude
            Gradient
            GradientColorFill3
            GradientSideBar
            MultiColor
            SideBar3D
            SidelinedWithShadow
            ThreeDSystemLike
            UseGradientColours
            UseGradientDrawStyle
            UsePreDefinedColor
            VerticalGradient
            ZAK_XP
        End Enum
    End Class
End Namespace

Namespace IsstControls
    Public Class IsstMenu
        Inherits UltimateMenus.ZAKMenuItem

        ''' <summary>Name the user rights and shortcuts know the item by.</summary>
        Public Property MenuName As String
    End Class
End Namespace
