' Declares a block of consecutive Decimal identifiers and the value-type records that hold drawing
' data: line types, elements, colors, layers, lights, materials, text styles and widths, plus
' small point and rectangle shapes. Because this is one part of a partial module, every member
' here can be used unqualified anywhere in the project. The records carry only data, except two
' that own arrays. Those arrays stay Nothing until Initialize runs, so code must call Initialize
' on each new instance before indexing its array.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports Newtonsoft.Json.Linq

Partial Module DraOptModule

    ''' <summary>
    ''' The identifiers run without gaps from 1029 to 1058, giving thirty distinct values. A new
    ''' identifier should take 1059 so it cannot collide with an existing one. They are typed
    ''' Decimal, so comparing one with an Integer widens the Integer to Decimal. With Option Strict
    ''' Off, passing one where an Integer is expected narrows it implicitly.
    ''' </summary>
    Public Const ID_GOODBYE As Decimal = 1029
    Public Const ID_MOVE_POPUP As Decimal = 1030
    Public Const ID_KEY_COMMAND As Decimal = 1031
    Public Const ID_END_COMMAND As Decimal = 1032
    Public Const ID_DISPLAY_MESSAGE As Decimal = 1033
    Public Const ID_DESTROY_MDICHILD As Decimal = 1034
    Public Const ID_GCIN_START As Decimal = 1035

    ''' <summary>
    ''' The numbering continues directly from 1035 above, so the blank line separates nothing in
    ''' value.
    ''' </summary>
    Public Const ID_CLOSE_SLAYER As Decimal = 1036
    Public Const ID_CLOSE_SCOLOR As Decimal = 1037
    Public Const ID_CLOSE_SLTYPE As Decimal = 1038
    Public Const ID_DISPLAY_POINT As Decimal = 1039
    Public Const ID_UPDATE_STATUSBAR As Decimal = 1040
    Public Const ID_DIALOG_START As Decimal = 1041
    Public Const ID_SUN_DATA_GET As Decimal = 1042
    Public Const ID_UPDATE_COMMAND_UI As Decimal = 1043
    Public Const ID_PUSH_FLOAT_BAR As Decimal = 1044
    Public Const ID_POP_FLOAT_BAR As Decimal = 1045
    Public Const ID_CLOSE_SWIDTH As Decimal = 1046
    Public Const ID_DISPLAY_SNAP As Decimal = 1047
    Public Const ID_CLOSE_SSCALE As Decimal = 1048
    Public Const ID_CLOSE_SGROUP As Decimal = 1049
    Public Const ID_DISPLAY_SELECT As Decimal = 1050
    Public Const ID_PUSH_DISP_BAR As Decimal = 1051
    Public Const ID_POP_DISP_BAR As Decimal = 1052
    Public Const ID_HIDE_TOOLBAR As Decimal = 1053
    Public Const ID_SHOW_TOOLBAR As Decimal = 1054
    Public Const ID_CLOSE_SSNAP As Decimal = 1055
    Public Const ID_CLOSE_SSELECT As Decimal = 1056
    Public Const ID_SHARE_VIOLATION As Decimal = 1057
    ''' <summary>
    ''' This is the highest value in the block; any value above it is free.
    ''' </summary>
    Public Const ID_UPDATE_ATRPALETTE As Decimal = 1058

    ''' <summary>
    ''' Holds one line-type entry: numeric keys, a pen style, a pen definition table and a display
    ''' name. It is a Structure, so assigning it copies the scalar fields, but the copy shares the
    ''' same PenDefinition array object.
    ''' </summary>
    Structure ltype_tag
        Dim id As Integer
        Dim flag As Integer
        Dim PenStyle As Integer
        ''' <summary>
        ''' VBFixedArray(15) describes 16 slots, indices 0 to 15, for VB file I/O and Len. It does
        ''' not allocate anything, so the field is Nothing until Initialize runs.
        ''' </summary>
        <VBFixedArray(15)> Dim PenDefinition() As Integer
        Dim Name As String
        ''' <summary>
        ''' Allocates 16 slots, indices 0 to 15, matching the fixed size declared on the field.
        ''' Calling it again discards the current contents and starts with zeroed values.
        ''' </summary>
        Public Sub Initialize()
            ReDim PenDefinition(15)
        End Sub
    End Structure

    ''' <summary>
    ''' Holds one drawing element as a single flat record with fields for geometry, fill, arrows,
    ''' text, camera, light, transform and extents. Only some fields apply to a given element. All
    ''' fields start at 0, False or Nothing, so unused ones keep those defaults unless the caller
    ''' sets them.
    ''' </summary>
    Structure MPZ_tag
        Dim id As Integer
        Dim flag As Integer
        Dim layer As Integer
        Dim segment As Integer
        Dim color As Integer
        Dim ltype As Integer
        Dim width As Integer
        Dim page As Integer
        Dim ndata As Integer
        Dim Group As Integer
        Dim undo As Integer
        Dim dimension As Integer
        Dim X12 As Double
        Dim Y12 As Double
        Dim X22 As Double
        Dim Y22 As Double
        Dim z1 As Double
        Dim z2 As Double
        Dim Height2 As Double
        Dim Tilt As Double
        Dim Radius As Double
        Dim sdeg As Double
        Dim edeg As Double
        Dim fillcolor As Integer
        Dim fillrgb As Integer
        Dim maskrgb As Integer
        Dim paintmarker As Integer
        Dim tp As Integer
        Dim atrid As Integer
        Dim atrflag As Integer
        Dim atrflag2 As Integer
        Dim atrtype As Integer
        Dim atrlayer As Integer
        Dim arrowstyle1 As Integer
        Dim arrowdir1 As Integer
        Dim arrowstyle2 As Integer
        Dim arrowdir2 As Integer
        Dim textpos As Integer
        Dim oblique As Double
        Dim nline As Integer
        Dim ndivide As Integer
        Dim refno As Integer
        Dim n As Double
        Dim Arrow1Start1 As Double
        Dim Arrow1Start2 As Double
        Dim Arrow2Start1 As Double
        Dim Arrow2Start2 As Double
        ''' <summary>
        ''' Like owner and ts_Fontname, this string starts as Nothing rather than an empty string.
        ''' Code that reads it must allow for that.
        ''' </summary>
        Dim text As String
        Dim ts_takasa As Double
        Dim ts_haba As Double
        Dim ts_kankaku As Double
        Dim ts_katamuki As Double
        Dim ts_pitch As Double
        Dim ts_fonttype As Integer
        Dim ts_rectflag As Integer
        Dim ts_pitchflag As Integer
        Dim ts_pointflag As Integer
        Dim ts_scaleflag As Integer
        Dim ts_tateflag As Integer
        Dim ts_fitflag As Integer
        Dim ts_charset As Integer
        Dim ts_family As Integer
        Dim ts_italic As Integer
        Dim ts_bold As Integer
        Dim ts_underline As Integer
        Dim ts_strikeout As Integer
        Dim ts_prepost As Integer
        Dim ts_unit As Integer
        Dim ts_unitdisp As Integer
        Dim ts_item As Integer
        Dim ts_hi5 As Integer
        Dim ts_textflag As Integer
        Dim ts_dgsymbol As Integer
        Dim ts_decsymbol As Integer
        Dim ts_nodg As Integer
        Dim ts_nodec As Integer
        Dim ts_Fontname As String
        Dim ts_textflag2 As Integer
        Dim style As Integer
        Dim genten As Integer
        Dim Ratio As Double
        Dim cx1 As Double
        Dim cy1 As Double
        Dim cx2 As Double
        Dim cy2 As Double
        Dim cz1 As Double
        Dim cz2 As Double
        Dim kaiten As Double
        Dim nHole As Integer
        Dim cameraFocus As Double
        Dim cameraHead As Double
        Dim cameraPitch As Double
        Dim cameraBank As Double
        Dim lightcolor As Integer
        Dim lightcolord As Integer
        Dim lightcolore As Integer
        Dim lightcolors As Integer
        Dim lighta As Double
        Dim lightb As Double
        Dim lightkc As Double
        Dim lightkd As Double
        Dim lightkq As Double
        Dim pid1 As Integer
        Dim pid2 As Integer
        Dim xr As Double
        Dim yr As Double
        Dim xscale As Double
        Dim yscale As Double
        Dim zscale As Double
        Dim xrotate As Double
        Dim yrotate As Double
        Dim zrotate As Double
        Dim xsize As Double
        Dim ysize As Double
        Dim zsize As Double
        Dim nbytes As Integer
        Dim owner As String
        Dim ext1 As Double
        Dim ext2 As Double
        Dim offset As Double
        Dim s1arr1 As Double
        Dim s2arr1 As Double
        Dim s1arr2 As Double
        Dim s2arr2 As Double
        Dim s1arr1d As Double
        Dim s2arr1d As Double
        Dim s1arr2d As Double
        Dim s2arr2d As Double
        Dim xmin As Double
        Dim ymin As Double
        Dim zmin As Double
        Dim xmax As Double
        Dim ymax As Double
        Dim zmax As Double
        Dim hatchno As Integer
        Dim spacing As Double
        Dim angle1 As Double
        Dim angle2 As Double
        Dim length1 As Double
        Dim length2 As Double
        Dim rgb1 As Integer
        Dim rgb2 As Integer
        ''' <summary>
        ''' VBFixedArray(12) describes 13 elements, indices 0 to 12, for VB file I/O. The live array
        ''' that Initialize creates takes its length from KEY_CR instead.
        ''' </summary>
        <VBFixedArray(12)> Dim layerbit() As Integer

        ''' <summary>
        ''' Sizes layerbit to KEY_CR elements, indices 0 to KEY_CR - 1. Until this runs, layerbit is
        ''' Nothing and indexing it throws. Copies of the structure made afterwards share the same
        ''' array.
        ''' </summary>
        Public Sub Initialize()
            ReDim layerbit(KEY_CR - 1)
        End Sub

    End Structure
    ''' <summary>
    ''' Holds a single three-dimensional point in Double precision. Its default value is the origin
    ''' (0, 0, 0).
    ''' </summary>
    Structure DBLPOINT3
        Dim x As Double
        Dim y As Double
        Dim z As Double
    End Structure
    ''' <summary>
    ''' The field order follows the Win32 MOUSEHOOKSTRUCT: point, window handle, hit-test code,
    ''' extra info. VB structures use sequential layout by default, so this order sets the marshaled
    ''' layout. Reordering the fields would break interop.
    ''' </summary>
    Structure MOUSEHOOKSTRUCT
        Dim pt As POINTAPI
        Dim hwnd As Integer
        Dim wHitTestCode As Integer
        Dim dwExtraInfo As Integer
    End Structure
    ''' <summary>
    ''' Matches the Win32 POINT layout, two 32-bit integers x then y. MOUSEHOOKSTRUCT embeds it, so
    ''' the field order matters there too.
    ''' </summary>
    Structure POINTAPI
        Dim x As Integer
        Dim y As Integer
    End Structure
    ''' <summary>
    ''' A Double-precision counterpart of POINTAPI for two-dimensional coordinates. It is not laid
    ''' out for Win32 calls.
    ''' </summary>
    Structure POINTAPID
        Dim x As Double
        Dim y As Double
    End Structure
    ''' <summary>
    ''' Matches the Win32 RECT field order Left, Top, Right, Bottom. The order must stay as written
    ''' for marshaling.
    ''' </summary>
    Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure
    ''' <summary>
    ''' Pairs an id and ndata with two three-dimensional corners (x1, y1, z1) and (x2, y2, z2). The
    ''' structure itself does not ensure that the first corner is the smaller one.
    ''' </summary>
    Structure MpzBounds
        Dim id As Integer
        Dim ndata As Integer
        Dim x1 As Double
        Dim y1 As Double
        Dim z1 As Double
        Dim x2 As Double
        Dim y2 As Double
        Dim z2 As Double
    End Structure
    ''' <summary>
    ''' Holds one color entry with separate rgb_Renamed and rgbOutput integers alongside a pen
    ''' width. Name starts as Nothing.
    ''' </summary>
    Structure color_tag
        Dim id As Integer
        Dim flag As Integer
        Dim PenWidth As Integer
        Dim rgb_Renamed As Integer
        Dim rgbOutput As Integer
        Dim Name As String
    End Structure
    ''' <summary>
    ''' Holds one layer entry that refers to a color and a line type by number (ColorNo, LTypeNo),
    ''' not by containing them. It also has Double Height and Thickness values.
    ''' </summary>
    Structure layer_tag
        Dim id As Integer
        Dim flag As Integer
        Dim Priority As Integer
        Dim ColorNo As Integer
        Dim LTypeNo As Integer
        Dim Height As Double
        Dim Thickness As Double
        Dim Name As String
    End Structure
    ''' <summary>
    ''' Holds one light entry with two three-dimensional positions (x0..z0 and x1..z1), color
    ''' integers and Double coefficients. A new instance has Enable and Shadow set to False.
    ''' </summary>
    Structure light_tag
        Dim flag As Integer
        Dim Name As String
        Dim LightId As Integer
        ''' <summary>
        ''' Boolean fields default to False, so a light created without setting this is off.
        ''' </summary>
        Dim Enable As Boolean
        Dim Shadow As Boolean
        Dim Diffuse As Integer
        Dim Specular As Integer
        Dim ShadowCoefficient As Double
        Dim Ambient As Double
        Dim x0 As Double
        Dim y0 As Double
        Dim z0 As Double
        Dim x1 As Double
        Dim y1 As Double
        Dim z1 As Double
        Dim AttenuationA As Double
        Dim AttenuationB As Double
        Dim kc As Double
        Dim kl As Double
        Dim kq As Double
        Dim Intense As Double
    End Structure
    ''' <summary>
    ''' Holds one material. Each of the four map groups (tex, alpha, bump, reflect) has its own
    ''' Enable flag, path, width, height, sphere values and flag integer. Each Enable defaults to
    ''' False and each path to Nothing.
    ''' </summary>
    Structure material_tag
        Dim flag As Integer
        Dim Name As String
        Dim Diffuse As Integer
        Dim Specular As Integer
        Dim SpecularPow As Double
        Dim Ambient As Double
        Dim Emission As Integer
        Dim Permeate As Double
        Dim Reflect As Double
        Dim Shadow As Boolean
        Dim Refract As Double
        Dim rotate As Integer
        Dim OrgCoordX As Double
        Dim OrgCoordY As Double
        Dim OrgCoordZ As Double
        Dim texEnable As Boolean
        Dim texPath As String
        Dim texWidth As Double
        Dim texHeight As Double
        Dim texSphereX As Double
        Dim texSphereY As Double
        Dim texFlag As Integer
        Dim alphaEnable As Boolean
        Dim alphaPath As String
        Dim alphaWidth As Double
        Dim alphaHeight As Double
        Dim alphaSphereX As Double
        Dim alphaSphereY As Double
        Dim alphaFlag As Integer
        Dim bumpEnable As Boolean
        Dim bumpPath As String
        Dim bumpWidth As Double
        Dim bumpHeight As Double
        Dim bumpSphereX As Double
        Dim bumpSphereY As Double
        Dim bumpFlag As Integer
        Dim reflectEnable As Boolean
        Dim reflectPath As String
        Dim reflectWidth As Double
        Dim reflectHeight As Double
        Dim reflectSphereX As Double
        Dim reflectSphereY As Double
        Dim reflectFlag As Integer
    End Structure
    ''' <summary>
    ''' Carries the same text settings as the ts_ fields of MPZ_tag under names without the prefix,
    ''' plus StyleName, flag and Description. Copying between them has to be done field by field.
    ''' </summary>
    Structure textstyle_tag
        Dim StyleName As String
        Dim takasa As Double
        Dim haba As Double
        Dim kankaku As Double
        Dim katamuki As Double
        Dim pitch As Double
        Dim fonttype As Integer
        Dim rectflag As Integer
        Dim pitchflag As Integer
        Dim pointflag As Integer
        Dim scaleflag As Integer
        Dim tateflag As Integer
        Dim charset As Integer
        Dim family As Integer
        Dim italic As Integer
        Dim bold As Integer
        Dim underline As Integer
        Dim strikeout As Integer
        Dim unit As Integer
        Dim unitdisp As Integer
        Dim item As Integer
        Dim hi5 As Integer
        Dim textflag As Integer
        Dim dgsymbol As Integer
        Dim decsymbol As Integer
        Dim nodg As Integer
        Dim nodec As Integer
        Dim Fontname As String
        Dim fitflag As Integer
        Dim flag As Integer
        Dim Description As String
    End Structure
    ''' <summary>
    ''' Holds one width entry with two integers, PenWidth and PenWidthDot, kept side by side. Name
    ''' starts as Nothing.
    ''' </summary>
    Structure width_tag
        Dim id As Integer
        Dim flag As Integer
        Dim PenWidth As Integer
        Dim PenWidthDot As Integer
        Dim Name As String
    End Structure

End Module
