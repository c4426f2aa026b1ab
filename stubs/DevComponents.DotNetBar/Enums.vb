' Stand-in for DevComponents DotNetBar: its enumerations, with the members the project's files name.
Namespace DevComponents.DotNetBar
    Public Enum eBorderSide
        Bottom
    End Enum

    Public Enum eBorderType
        SingleLine
    End Enum

    ''' <summary>
    ''' Style.SetStyle hands its own ButtonStyle on as a number, so the members stand in the same order.
    ''' </summary>
    Public Enum eButtonColor
        Blue
        BlueWithBackground
        Orange
        OrangeWithBackground
        Magenta
        MagentaWithBackground
        Office2007WithBackground
        BlueOrb
        Flat
    End Enum

    ''' <summary>
    ''' Default shows an item's image alone where it has one; only some of the designers' buttons set ImageAndText.
    ''' </summary>
    Public Enum eButtonStyle
        [Default]
        ImageAndText
    End Enum

    Public Enum eColorSchemePart
        BarDockedBorder
        BarDockedText
        ItemBackground
        ItemBorderDockedFocused
        ItemText
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    ''' <summary>
    ''' Style.SetStyle sends its Info.PanelStyle (Square, Rounded, Diagonal from 0) shifted up by one.
    ''' </summary>
    Public Enum eCornerType
        Square = 1
        Diagonal = 3
    End Enum

    Public Enum eDockSide
        Bottom
        Document
    End Enum

    Public Enum eDotNetBarStyle
        VS2005
        Office2010
        OfficeMobile2014
        StyleManagerControlled
    End Enum

    Public Enum eGrabHandleStyle
        Caption
        ResizeHandle
    End Enum

    Public Enum eImagePosition
        Top
    End Enum

    Public Enum eLayoutType
        DockContainer
    End Enum

    Public Enum eOrientation
        Horizontal
        Vertical
    End Enum

    Public Enum eShortcut
        F1
        F2
        CtrlA
        CtrlB
        CtrlC
        CtrlE
        CtrlI
        CtrlJ
        CtrlL
        CtrlR
        CtrlU
        CtrlV
        CtrlX
        CtrlY
        CtrlZ
        Del
        Ins
    End Enum

    Public Enum eStyle
        Office2007Blue
        Office2007Silver
        Office2007Black
        Office2007VistaGlass
        Office2010Silver
        Office2010Blue
        Office2010Black
        Windows7Blue
        VisualStudio2010Blue
        Office2013
        VisualStudio2012Light
        VisualStudio2012Dark
        OfficeMobile2014
        Office2016
    End Enum

    Public Enum eSuperTabStyle
        Office2010BackstageBlue
    End Enum

    Public Enum eSymbolSet
        Material
    End Enum

    Public Enum eTabStripAlignment
        Far
        Left
    End Enum

    Public Enum eVerticalItemsAlignment
        Middle
    End Enum
End Namespace
