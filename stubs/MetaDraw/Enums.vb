' Stand-in for the BTIS.MetaDraw drawing control, written for these sample programs from their
' calls. Names that different programs use for one thing are aliases with one value.

Public Enum ObjHandle
    MDBackground = 0
    All = 1
    Group = 1
    Picture = 1
    MDCurrent = 1
    MDFileting = 1
    MDSelected = 2
    OH_BLIPS = 2
    Top = 3
    OH_HIGHEST = 3
    Defaults = 4
    MDFileProp = 10
End Enum

Public Enum ObjMove
    NextObj = 1
    MoveNext = 1
    mdNext = 1
    Up = 1
    MDPrevObj = 2
    moPrevious = 2
    RemoveOverlay = 3
    GetShadow = 4
    FirstSelected = 10
    NextSelected = 11
    Bottom = 14
    MoveFirst = 14
    MDFirst = 14
    MDLast = 15
    moLast = 15
End Enum

Public Enum ObjectTypes
    mdLine = 1
    Lines = 1
    mdRect = 2
    mdRoundRect = 3
    mdEllipse = 4
    Ovals = 4
    mdArc = 5
    Arcs = 5
    mdSector = 6
    mdChord = 7
    mdPolyline = 8
    mdPolygon = 9
    mdText = 10
    Text = 10
    mdImage = 11
    BTISMPLineObj = 14
    mdLink = 22
    sdCommandButton = 30
End Enum

Public Enum EditMode
    View = 0
    edView = 0
    MDView = 0
    edAction = 0
    None = 0
    mdNone = 0
    Rectangle = 2
    Ellipse = 4
    InsertText = 10
    DragResize = 11
    mdSelect = 11
    mdEditAll = 11
    emEMFSelect = 11
    [Object] = 11
    MDHotArea = 11
    VertexEdit = 12
    Rotate = 13
    EditText = 15
    Draw = 20
    [Erase] = 21
    Zoom = &H100
End Enum

<Flags()> Public Enum EditFlags
    mdEditMove = 1
    mdEditInsert = 2
    mdEditSize = 4
    EFAllowObjectPopup = 8
    InPlaceTools = 16
End Enum

Public Enum EventMasks
    All = &HFFFF
End Enum

<Flags()> Public Enum ModificationFlags
    None = 0
    MDFImagemapSegments = 1
    MDFSegmentText = 2
End Enum

Public Enum AutoScaleMode
    None = 0
    ASM_NONE = 0
    AutoScaleOff = 0
    asmDisabled = 0
    Fit = 1
    AutoScaleFit = 1
    asmScaleByRatio = 1
    FitOnLoad = 1
    sdAutoScale = 1
    mdAutoIn = 1
    Text = 1
    Center = 1
    FitBoth = 2
    Both = 2
    ASM_FIT_WIDTH_HEIGHT = 2
    mdFitToControl = 2
End Enum

Public Enum BackPictureAlignments
    mdpAlTopLeft = 0
    mdpAlTopRight = 1
    mdpAlMiddleCenter = 2
    mdpAlMiddleRight = 3
    mdpAlBottomRight = 4
    mdpAlStretch = 5
    mdpAlTileRight = 7
    mdpAlTopCenter = 8
    mdpAlMiddleLeft = 9
    mdpAlBottomLeft = 10
    mdpAlBottomCenter = 11
End Enum

Public Enum GradientStyle
    GradientNone = 0
    GradientLeftRight = 1
    GradientTopBottom = 2
    GradientHorizontal = 3
    GradientVertical = 4
    mdGradVertical = 4
End Enum

<Flags()> Public Enum PictureFlags
    None = 0
    mdpPoCenter = 1
    mdpPoFullDraw = 2
    mdpPoNoClip = 4
End Enum

Public Enum PictureSource
    PictureSource_This = 0
    File = 0
    mdpSrcFile = 0
    Source1 = 1
    psFile = 1
    sdMergeFile = 1
    mdpSrcBackPicture = 2
End Enum

Public Enum PictureType
    PictureType_MDPalette = 0
    MDpngFile = 1
End Enum

<Flags()> Public Enum ExportFlags
    None = 0
    SetSrcRect = 1
    Scale = 2
    MDMEPictureSave = 4
End Enum

Public Enum ChangeCoordsFlags
    None = 0
    mdpChgFromScroll = 1
End Enum

Public Enum ChangeType
    DrawCompleted = 1
    ObjectCount = 2
    CurrentObject = 3
    CurrentObjectUI = 4
    CurrentRect = 4
    CurrentChanged = 5
End Enum

Public Enum CoordType
    Logic = 0
    MetaDrawLogic = 0
    mdModelCoord = 0
    sdDevice = 1
    Twips = 2
End Enum

Public Enum HotSpot
    Enter = 0
    hsEnter = 0
    MDHotSpotEnter = 0
    [Exit] = 1
    hsExit = 1
    MDHotSpotExit = 1
    Over = 2
    mdHotSpotOver = 2
End Enum

<Flags()> Public Enum ObjHotSpot
    None = 0
    ohClass = 1
    ohCurrPoint = 2
    ohCurrTags = 4
    ohAll = 15
End Enum

<Flags()> Public Enum ObjStatus
    None = 0
    ShowHandles = 1
    MDHotArea = 2
    MDWhiteFill = 4
End Enum

Public Enum ObjShadow
    None = 0
    Normal = 1
    sdShadowRight = 2
End Enum

<Flags()> Public Enum MoveFlags
    None = 0
    PointRefCenter = 1
    DontMoveMark = 2
    FromTemplate = 4
    ControlOrigin = 8
    mfAbsoluteXY = &H10
    sdByMouse = &H20
    sdByMousePic = &H40
    Rotate = &H100
    Size = &H200
End Enum

Public Enum SetParamsFlags
    mdNone = 0
End Enum

Public Enum TextHAlign
    mdTextHLeft = 0
    Center = 1
    sdHAlignCenter = 1
    Right = 2
End Enum

Public Enum TextVAlign
    VATop = 0
    tvaDefault = 0
    Constant = 0
    Center = 1
    VCenter = 1
    Middle = 1
    VA_CENTER = 1
    mdVAlignCenter = 1
    sdVAlignCenter = 1
    Bottom = 2
    VABTM = 2
    sdVAlignBottom = 2
    Base = 3
End Enum

<Flags()> Public Enum TextStyle
    Standard = 0
    Boxed = 1
    Multi = 2
    mdTextFrame = 2
    sdTextBold = &H10
    sdTextItalic = &H20
End Enum

Public Enum FillStyle
    FSSolid = 0
    fsStcTransparent = 1
    fsStcHorizontalLine = 2
    fsStcVerticalLine = 3
    fsStcUpwardDiagonal = 4
    fsStcDownwardDiagonal = 5
    fsStcCross = 6
    fsStcDiagonalCross = 7
    fsStc25Percent = 8
    fsStc50Percent = 9
    fsStc75Percent = 10
End Enum

Public Enum LineStyle
    Solid = 0
    Dash = 1
    Dot = 2
    DashDot = 3
    DashDotDot = 4
    Transparent = 5
End Enum

Public Enum BackStyle
    BSTransparent = 0
    BSOpaque = 1
End Enum

Public Enum LinkStyle
    None = 0
    Rectangle = 1
    Diamond = 2
    Octagon = 3
    Ellipse = 4
    OpenArrow = 5
    StealthArrow = 6
    FillArrow = 7
    Output = 8
End Enum

<Flags()> Public Enum LinkFlags
    None = 0
    AttachToVertex = 1
End Enum

Public Enum MousePointer
    [Default] = 0
    Custom18 = 18
End Enum

Public Enum HitTestFlags
    htNone = 0
End Enum

Public Enum Actions
    ZeroSelection = 1
    mdCenterView = 2
    MDObjErase = 3
End Enum

''' <summary>Constants that 013_Links uses unqualified.</summary>
Public Module Constants
    Public Const mdAllObjects As Integer = ObjHandle.All
    Public Const mdAll As Integer = ObjHandle.MDSelected
    Public Const mdMaxObjects As Integer = 10
    Public Const mdNone As Integer = 0
    Public Const mdLink As Integer = ObjectTypes.mdLink
    Public Const mdStart As Integer = 0
    Public Const mdEnd As Integer = 1
    Public Const mdTwips As Integer = CoordType.Twips
    Public Const mdCurrentRect As Integer = ChangeType.CurrentRect
    Public Const mdNext As Integer = ObjMove.NextObj
    Public Const mdFirst As Integer = ObjMove.NextObj
    Public Const mdFirstSelected As Integer = ObjMove.FirstSelected
End Module
