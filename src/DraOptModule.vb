' Defines the shared codes of a drawing program: numbers for object kinds, flag bits for each
' kind, table limits, and identifiers for commands, dialogs, mouse states and settings. It also
' holds a few public state fields and the declarations of native routines. Constants come in two
' shapes: exclusive codes, compared with =, and bit flags, combined with Or and tested with And.
' The Win32 declarations are public. Every routine from DRAGEN12/DRAGEN1264 is declared twice as a
' Private pair under one exported name, with a 32 or 64 suffix. Inputs go in ByVal; results come
' back through ByRef parameters, In/Out arrays, or StringBuilder buffers that the caller must size
' first.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Text

Partial Module DraOptModule

    ''' <summary>
    ''' Object kind codes are exclusive values, not bits. The numbering has gaps: nothing between 13
    ''' and 18, at 21, between 27 and 32, or between 32 and 48. Code that walks a numeric range must
    ''' therefore skip unassigned values rather than treat every integer as a kind.
    ''' </summary>
    Public Const OBJ_POINT As Short = 1
    Public Const OBJ_LINE As Short = 2
    Public Const OBJ_CIRCLE As Short = 3
    Public Const OBJ_ARC As Short = 4
    Public Const OBJ_TEXT As Short = 5
    Public Const OBJ_BLOCK As Short = 6
    Public Const OBJ_ELLIPSE As Short = 7
    Public Const OBJ_EARC As Short = 8
    Public Const OBJ_POLYGON As Short = 9
    Public Const OBJ_POLYLINE As Short = 10
    Public Const OBJ_2DHOLE As Short = 11
    Public Const OBJ_EXTPOLY As Short = 12
    Public Const OBJ_HATCH As Short = 13
    ''' <summary>
    ''' The three-dimensional kinds resume at 18 after the unassigned span 14 to 17.
    ''' </summary>
    Public Const OBJ_3DPOLY As Short = 18
    Public Const OBJ_3DLINE As Short = 19
    Public Const OBJ_NUMTEXT As Short = 20
    Public Const OBJ_3DHOLE As Short = 22
    Public Const OBJ_SYMBOL As Short = 23
    Public Const OBJ_OVERLAY As Short = 24
    Public Const OBJ_IMAGE As Short = 25
    Public Const OBJ_DIM As Short = 26
    Public Const OBJ_LEADER As Short = 27
    Public Const OBJ_RECTITEM As Short = 32
    ''' <summary>
    ''' Codes 48 to 51 form a further block. The SEARCH_ masks further down cannot be derived from
    ''' these codes by a fixed shift; see the comment there.
    ''' </summary>
    Public Const OBJ_PACKAGE As Short = 48
    Public Const OBJ_CAMERA As Short = 49
    Public Const OBJ_LIGHT As Short = 50
    Public Const OBJ_PROPERTY As Short = 51
    ''' <summary>
    ''' A second series of kind codes runs from 65 to 80. The highest OBJ_ code is 51, so any value
    ''' of 65 or more cannot be an OBJ_ code. OBJ2_TEXT (69) and OBJ_TEXT (5) are distinct codes.
    ''' </summary>
    Public Const OBJ2_DIML As Short = 65
    Public Const OBJ2_DIMA As Short = 66
    Public Const OBJ2_EXTL As Short = 67
    Public Const OBJ2_ARRP As Short = 68
    Public Const OBJ2_TEXT As Short = 69
    Public Const OBJ2_LEADL As Short = 70
    Public Const OBJ2_RECT As Short = 71
    Public Const OBJ2_ELLIPSE As Short = 72
    Public Const OBJ2_EXTLAYER As Short = 73
    Public Const OBJ2_EXTPATH As Short = 74
    Public Const OBJ2_HATCHUSER As Short = 75
    Public Const OBJ2_HATCHPAT1 As Short = 76
    Public Const OBJ2_HATCHPAT2 As Short = 77
    Public Const OBJ2_HATCHPAT3 As Short = 78
    Public Const OBJ2_HATCHGRAD As Short = 79
    Public Const OBJ2_ARRD As Short = 80
    ''' <summary>
    ''' The enum members take their values from the constants above: DP_T = 5 and DP_TS = 69.
    ''' Changing either constant renumbers the enum. The enum's underlying type is Integer by
    ''' default while the constants are Short, and the widening happens implicitly.
    ''' </summary>
    Public Enum enumDraDataType
        DP_T = OBJ_TEXT
        DP_TS = OBJ2_TEXT
    End Enum
    ''' <summary>
    ''' Two marker values, 254 and 255, declared as Integer. They share their numbers with BYLAYER
    ''' and BYBLOCK further down, so a raw 254 or 255 means something only together with the field
    ''' it was read from.
    ''' </summary>
    Public Const CMARK As Integer = 254
    Public Const EMARK As Integer = 255
    ''' <summary>
    ''' Point marker styles, numbered 0 to 9 with no gaps. This numbering differs from the POINT_
    ''' constants near the end of the module: the X mark is 3 here but POINT_X is 4. Values from one
    ''' set must not be used where the other is expected.
    ''' </summary>
    Public Const POINT_TYPE_DEPEND As Short = 0
    Public Const POINT_TYPE_DOT As Short = 1
    Public Const POINT_TYPE_PLUS As Short = 2
    Public Const POINT_TYPE_X As Short = 3
    Public Const POINT_TYPE_CIRCLE As Short = 4
    Public Const POINT_TYPE_SQUARE As Short = 5
    Public Const POINT_TYPE_CIRCLEPLUS As Short = 6
    Public Const POINT_TYPE_SQUAREPLUS As Short = 7
    Public Const POINT_TYPE_ASTERISK As Short = 8
    Public Const POINT_TYPE_TRIANGLE As Short = 9
    ''' <summary>
    ''' Polyline kinds 0 to 4 are exclusive, one per polyline, and are compared with =. The
    ''' POLYFLAG_ values that follow are single bits and combine. For example, a closed filled
    ''' polyline carries POLYFLAG_CLOSE Or POLYFLAG_FILL = 1 Or 4 = 5, and (5 And POLYFLAG_FILL)
    ''' &lt;&gt; 0 tests the fill bit.
    ''' </summary>
    Public Const POLYLINE_NORMAL As Short = 0
    Public Const POLYLINE_REFERENCE As Short = 1
    Public Const POLYLINE_SPLINE2 As Short = 2
    Public Const POLYLINE_SPLINE3 As Short = 3
    Public Const POLYLINE_BEZIER As Short = 4
    Public Const POLYFLAG_CLOSE As Integer = 1
    Public Const POLYFLAG_FILLONLY As Integer = 2
    Public Const POLYFLAG_FILL As Integer = 4
    Public Const POLYFLAG_FILLCUSTOM As Integer = 8
    Public Const POLYFLAG_SPLINE_PASS As Integer = 16
    ''' <summary>
    ''' Circle and ellipse flags reuse the fill bit values 2, 4 and 8 from POLYFLAG_ and leave value
    ''' 1 unnamed. Among the fill-flag sets, only POLYFLAG_ and EXTPOLYFLAG_ give value 1 a meaning
    ''' (closing).
    ''' </summary>
    Public Const CIRCLEFLAG_FILLONLY As Integer = 2
    Public Const CIRCLEFLAG_FILL As Integer = 4
    Public Const CIRCLEFLAG_FILLCUSTOM As Integer = 8
    Public Const ELLIPSEFLAG_FILLONLY As Integer = 2
    Public Const ELLIPSEFLAG_FILL As Integer = 4
    Public Const ELLIPSEFLAG_FILLCUSTOM As Integer = 8
    ''' <summary>
    ''' Package kinds 0 to 5 are exclusive. The PACKFLAG_ values are bits, so a 3D, closed, named
    ''' package carries 1 Or 2 Or 4 = 7.
    ''' </summary>
    Public Const PACKAGE_NORMAL As Short = 0
    Public Const PACKAGE_REFERENCE As Short = 1
    Public Const PACKAGE_PROPERTY As Short = 2
    Public Const PACKAGE_DIM As Short = 3
    Public Const PACKAGE_LEADER As Short = 4
    Public Const PACKAGE_EXTPOLY As Short = 5
    Public Const PACKFLAG_3D As Integer = 1
    Public Const PACKFLAG_CLOSE As Integer = 2
    Public Const PACKFLAG_HASNAME As Integer = 4
    ''' <summary>
    ''' Symbol flags use the bits 1, 8 and 16, leaving 2 and 4 unnamed in this set. The SYMBOLLAYER_
    ''' codes that follow are exclusive modes, not bits.
    ''' </summary>
    Public Const SYMBOL_NORMAL As Short = 0
    Public Const SYMBOLFLAG_RECT As Integer = 1
    Public Const SYMBOLFLAG_NOSNAP As Integer = 8
    Public Const SYMBOLFLAG_INCLUDE As Integer = 16
    ''' <summary>
    ''' Here ALL is 0 and ORIGINAL is 1, the reverse of the OVERLAYLAYER_ pair below (ORIGINAL 0,
    ''' ALL 1). CUSTOM 2 and SYNCHRO 3 agree between the two sets. Copying a value from a symbol
    ''' setting to an overlay setting therefore needs 0 and 1 swapped.
    ''' </summary>
    Public Const SYMBOLLAYER_ALL As Short = 0
    Public Const SYMBOLLAYER_ORIGINAL As Short = 1
    Public Const SYMBOLLAYER_CUSTOM As Short = 2
    Public Const SYMBOLLAYER_SYNCHRO As Short = 3
    ''' <summary>
    ''' Overlay flags name each of the bits 1 through 16, so any combination fits in the low five
    ''' bits. For example, an overlay that is both hidden and not printed carries 1 Or 2 = 3.
    ''' </summary>
    Public Const OVERLAY_NORMAL As Short = 0
    Public Const OVERLAYFLAG_INVISIBLE As Integer = 1
    Public Const OVERLAYFLAG_NOPRINT As Integer = 2
    Public Const OVERLAYFLAG_GRAY As Integer = 4
    Public Const OVERLAYFLAG_NOSNAP As Integer = 8
    Public Const OVERLAYFLAG_INCLUDE As Integer = 16
    Public Const OVERLAYLAYER_ORIGINAL As Short = 0
    Public Const OVERLAYLAYER_ALL As Short = 1
    Public Const OVERLAYLAYER_CUSTOM As Short = 2
    Public Const OVERLAYLAYER_SYNCHRO As Short = 3
    ''' <summary>
    ''' IMAGE_NORMAL is the only image kind named. The RECT, USEALPHA, USEMASKCOLOR and FASTDRAW
    ''' flags take the four low bits 1, 2, 4 and 8.
    ''' </summary>
    Public Const IMAGE_NORMAL As Short = 0
    Public Const IMAGEFLAG_RECT As Integer = 1
    Public Const IMAGEFLAG_USEALPHA As Integer = 2
    Public Const IMAGEFLAG_USEMASKCOLOR As Integer = 4
    Public Const IMAGEFLAG_FASTDRAW As Integer = 8
    Public Const IMAGEFLAG_INCLUDE As Short = 8
    ''' <summary>
    ''' Dimension kinds run from 1 to 7. No dimension kind has the value 0, so a zeroed field is not
    ''' a valid kind in this set.
    ''' </summary>
    Public Const DIM_ALIGNED As Short = 1
    Public Const DIM_LINEAR As Short = 2
    Public Const DIM_ANGLE As Short = 3
    Public Const DIM_RADIUS As Short = 4
    Public Const DIM_DIAMETER As Short = 5
    Public Const DIM_PERIMETER As Short = 6
    Public Const DIM_COORDINATE As Short = 7
    ''' <summary>
    ''' Dimension flags use bits 1 through 128, one per name. Hiding both extension lines sets
    ''' DIMFLAG_NOEXT1 Or DIMFLAG_NOEXT2 = 8 Or 16 = 24. Testing one of them needs And, because the
    ''' comparison 24 = DIMFLAG_NOEXT1 is False.
    ''' </summary>
    Public Const DIMFLAG_NOASSOCIATE As Integer = 1
    Public Const DIMFLAG_NODIM As Integer = 2
    Public Const DIMFLAG_NOTEXT As Integer = 4
    Public Const DIMFLAG_NOEXT1 As Integer = 8
    Public Const DIMFLAG_NOEXT2 As Integer = 16
    Public Const DIMFLAG_FREETEXTPOS As Integer = 32
    Public Const DIMFLAG_TEXT_TUSOKU As Integer = 64
    Public Const DIMFLAG_OUTPUTSIZE As Integer = 128
    ''' <summary>
    ''' Arrowhead styles are exclusive values 0 to 12 with no gaps. ARROW_NO is 0, so a zeroed field
    ''' means no arrowhead.
    ''' </summary>
    Public Const ARROW_NO As Short = 0
    Public Const ARROW_DIMENTION_ORIGIN As Short = 1
    Public Const ARROW_DOT_BLANKED As Short = 2
    Public Const ARROW_DOT_FILLED As Short = 3
    Public Const ARROW_ARROW_OPEN As Short = 4
    Public Const ARROW_ARROW_UNFILED As Short = 5
    Public Const ARROW_ARROW_BLANKED As Short = 6
    Public Const ARROW_ARROW_FILLED As Short = 7
    Public Const ARROW_BOX_UNFILLED As Short = 8
    Public Const ARROW_BOX_BLANKED As Short = 9
    Public Const ARROW_BOX_FILLED As Short = 10
    Public Const ARROW_SLASH As Short = 11
    Public Const ARROW_INTEGRAL As Short = 12
    ''' <summary>
    ''' Dimension arrow direction: three exclusive values, with 0 meaning none.
    ''' </summary>
    Public Const DIMARROWDIR_NO As Short = 0
    Public Const DIMARROWDIR_INSIDE As Short = 1
    Public Const DIMARROWDIR_OUTSIDE As Short = 2
    ''' <summary>
    ''' Each position is a vertical part (16, 32 or 48) plus a horizontal part (1 to 5); both parts
    ''' are named separately below. For example, CENTERMIDDLE is 32 + 3 = 35 and RIGHTOUTTOP is 48 +
    ''' 5 = 53. Every named position includes a vertical part, so none is below 17.
    ''' </summary>
    Public Const DIMTEXTPOS_LEFTOUTBOTTOM As Integer = 17
    Public Const DIMTEXTPOS_LEFTBOTTOM As Integer = 18
    Public Const DIMTEXTPOS_CENTERBOTTOM As Integer = 19
    Public Const DIMTEXTPOS_RIGHTBOTTOM As Integer = 20
    Public Const DIMTEXTPOS_RIGHTOUTBOTTOM As Integer = 21
    Public Const DIMTEXTPOS_LEFTOUTMIDDLE As Integer = 33
    Public Const DIMTEXTPOS_LEFTMIDDLE As Integer = 34
    Public Const DIMTEXTPOS_CENTERMIDDLE As Integer = 35
    Public Const DIMTEXTPOS_RIGHTMIDDLE As Integer = 36
    Public Const DIMTEXTPOS_RIGHTOUTMIDDLE As Integer = 37
    Public Const DIMTEXTPOS_LEFTOUTTOP As Integer = 49
    Public Const DIMTEXTPOS_LEFTTOP As Integer = 50
    Public Const DIMTEXTPOS_CENTERTOP As Integer = 51
    Public Const DIMTEXTPOS_RIGHTTOP As Integer = 52
    Public Const DIMTEXTPOS_RIGHTOUTTOP As Integer = 53
    ''' <summary>
    ''' The vertical parts are multiples of 16 and sit in bits 16 to 128, so they never overlap the
    ''' horizontal parts, which stay below 16.
    ''' </summary>
    Public Const DIMTEXTPOS_VERT_BOTTOM As Integer = 16
    Public Const DIMTEXTPOS_VERT_MIDDLE As Integer = 32
    Public Const DIMTEXTPOS_VERT_TOP As Integer = 48
    Public Const DIMTEXTPOS_HORI_LEFTOUT As Integer = 1
    Public Const DIMTEXTPOS_HORI_LEFT As Integer = 2
    Public Const DIMTEXTPOS_HORI_CENTER As Integer = 3
    Public Const DIMTEXTPOS_HORI_RIGHT As Integer = 4
    Public Const DIMTEXTPOS_HORI_RIGHTOUT As Integer = 5
    ''' <summary>
    ''' To split a position, value And DIMTEXTPOS_HORI_MASK (15) keeps the horizontal part and value
    ''' And DIMTEXTPOS_VERT_MASK (240) keeps the vertical part. Traced for 35: 35 And 15 = 3, which
    ''' is HORI_CENTER, and 35 And 240 = 32, which is VERT_MIDDLE.
    ''' </summary>
    Public Const DIMTEXTPOS_HORI_MASK As Integer = 15
    Public Const DIMTEXTPOS_VERT_MASK As Integer = 240
    ''' <summary>
    ''' Leader kinds are exclusive values starting at 1. The LEADFLAG_ bits are 1, 2, 4 and then
    ''' 128. LEADFLAG_OUTPUTSIZE has the same value, 128, as DIMFLAG_OUTPUTSIZE, so one And test
    ''' reads that bit in either flag word.
    ''' </summary>
    Public Const LEAD_NORMAL As Short = 1
    Public Const LEAD_BOX As Short = 2
    Public Const LEAD_ELLIPSE As Short = 3
    Public Const LEADFLAG_NOTEXT As Integer = 1
    Public Const LEADFLAG_AUTOENCLOSE As Integer = 2
    Public Const LEADFLAG_AUTOCLIP As Integer = 4
    Public Const LEADFLAG_OUTPUTSIZE As Integer = 128
    ''' <summary>
    ''' Extended polyline flags repeat the POLYFLAG_ values 1, 2, 4 and 8 name for name. Testing a
    ''' flag word with either set's constants therefore gives the same result.
    ''' </summary>
    Public Const EXTPOLY_NORMAL As Short = 0
    Public Const EXTPOLYFLAG_CLOSE As Integer = 1
    Public Const EXTPOLYFLAG_FILLONLY As Integer = 2
    Public Const EXTPOLYFLAG_FILL As Integer = 4
    Public Const EXTPOLYFLAG_FILLCUSTOM As Integer = 8
    ''' <summary>
    ''' Hatch kinds are exclusive values 0 to 2.
    ''' </summary>
    Public Const HATCH_USER As Short = 0
    Public Const HATCH_PATTERN As Short = 1
    Public Const HATCH_GRADATION As Short = 2
    ''' <summary>
    ''' Text anchor codes follow value = row * 4 + column. Rows are 0 bottom, 1 middle, 2 top;
    ''' columns are 0 left, 1 center, 2 right; 3 and 7 are unused. For TEXT_RIGHTMIDDLE = 6, 6 \ 4 =
    ''' 1 gives the middle row and 6 And 3 = 2 gives the right column. This layout is not the
    ''' DIMTEXTPOS_ one, where center-middle is 35, not 5.
    ''' </summary>
    Public Const TEXT_LEFTBOTTOM As Short = 0
    Public Const TEXT_CENTERBOTTOM As Short = 1
    Public Const TEXT_RIGHTBOTTOM As Short = 2
    Public Const TEXT_LEFTMIDDLE As Short = 4
    Public Const TEXT_CENTERMIDDLE As Short = 5
    Public Const TEXT_RIGHTMIDDLE As Short = 6
    Public Const TEXT_LEFTTOP As Short = 8
    Public Const TEXT_CENTERTOP As Short = 9
    Public Const TEXT_RIGHTTOP As Short = 10
    ''' <summary>
    ''' Property value types run 0 to 4, and the property lifetimes below them run 0 to 2. The two
    ''' sets share the numbers 0 to 2, so a stored number means something only together with the
    ''' field it came from.
    ''' </summary>
    Public Const PROPERTY_STRING As Short = 0
    Public Const PROPERTY_NUMBER As Short = 1
    Public Const PROPERTY_DATE As Short = 2
    Public Const PROPERTY_BOOL As Short = 3
    Public Const PROPERTY_BINARY As Short = 4
    Public Const PROPERTY_PERMANENT As Short = 0
    Public Const PROPERTY_TEMPORALY As Short = 1
    Public Const PROPERTY_PACKAGELINK As Short = 2
    ''' <summary>
    ''' Names of two property sets. The second name begins with the full text of the first, so a
    ''' prefix comparison against PSET_SYSTEM also matches PSET_DRAWING.
    ''' </summary>
    Public Const PSET_SYSTEM As String = "DRACAD_SYSTEM"
    Public Const PSET_DRAWING As String = "DRACAD_SYSTEM_DRAWING_PSET"
    ''' <summary>
    ''' MAX_ATTRIB_USED is one less than MAX_ATTRIB (255 against 256). Swapping one for the other as
    ''' a loop bound changes the last index covered.
    ''' </summary>
    Public Const MAX_ATTRIB As Short = 256
    Public Const MAX_ATTRIB_USED As Short = 255
    ''' <summary>
    ''' Layer limits of 200, 255 and 256 entries, plus a size of 1024. Picking a different limit
    ''' changes how many entries a loop covers: 0 To MAX_LAYER2 - 1 covers 256 entries, while 0 To
    ''' MAX_LAYER - 1 covers 200.
    ''' </summary>
    Public Const MAX_LAYER As Short = 200
    Public Const MAX_LAYERv4 As Short = 255
    Public Const MAX_LAYER2 As Short = 256
    Public Const MAX_LAYER2SIZE As Short = 1024
    ''' <summary>
    ''' Color, line type and width table sizes. The v3 and v4 forms are smaller limits kept
    ''' alongside the current ones: 32 and 252 colors against 256, and 16 line types against 32.
    ''' </summary>
    Public Const MAX_COLORv3 As Short = 32
    Public Const MAX_COLORv4 As Short = 252
    Public Const MAX_COLOR As Short = 256
    Public Const MAX_LTYPEv3 As Short = 16
    Public Const MAX_LTYPE As Short = 32
    Public Const MAX_WIDTH As Short = 16
    ''' <summary>
    ''' Declared Integer because 65535 exceeds Short.MaxValue (32767); assigning it to a Short
    ''' variable overflows.
    ''' </summary>
    Public Const MAX_GROUP As Integer = 65535
    ''' <summary>
    ''' MAX_SEGMENT (15) is the largest value that fits in four bits, which is the width
    ''' SEGMENT_MASK and SEGMENT_SHIFT below give a segment.
    ''' </summary>
    Public Const MAX_SEGMENT As Short = 15
    ''' <summary>
    ''' The two masks split one 16-bit word: the low 12 bits (&amp;HFFF) hold the layer and the top
    ''' four bits (&amp;HF000) hold the segment. Packing segment 3 with layer 100 gives (3 &lt;&lt;
    ''' 12) Or 100 = 12288 + 100 = 12388. Unpacking, 12388 And 4095 = 100 and (12388 And 61440)
    ''' &gt;&gt; 12 = 3. With a segment of 8 or more the packed value exceeds 32767, so it needs an
    ''' Integer, not a Short.
    ''' </summary>
    Public Const LAYER2_MASK As Integer = 4095
    Public Const SEGMENT_MASK As Integer = 61440
    Public Const SEGMENT_SHIFT As Short = 12
    Public Const MAX_LAYER_NAME As Short = 256
    Public Const MAX_ATTRIB_NAME As Short = 31
    Public Const MAX_PEN_DEFINE As Short = 13
    Public Const MAX_PEN_DEFINE_00 As Short = 15
    Public Const ACU_PEN_WIDTH As Short = 100
    Public Const ACU_PEN_STYLE As Short = 100
    ''' <summary>
    ''' Layer state bits: visible is 1, locked 2 and used 4, so a visible locked layer carries 3.
    ''' </summary>
    Public Const LAYER_VISIBLE As Integer = 1
    Public Const LAYER_LOCK As Integer = 2
    Public Const LAYER_USED As Integer = 4
    ''' <summary>
    ''' These line types start at 1. The Windows pen styles PS_SOLID to PS_DASHDOTDOT below run 0 to
    ''' 4 in the same order, so for these five the same-named pen style is the line type minus 1.
    ''' For example, LINETYPE_DASH 2 corresponds to PS_DASH 1.
    ''' </summary>
    Public Const LINETYPE_SOLID As Short = 1
    Public Const LINETYPE_DASH As Short = 2
    Public Const LINETYPE_DOT As Short = 3
    Public Const LINETYPE_DASHDOT As Short = 4
    Public Const LINETYPE_DASHDOTDOT As Short = 5
    ''' <summary>
    ''' Per-object flag bits 1 to 16. Clearing the selection with flags And Not FLAG_SELECT leaves
    ''' the other bits unchanged.
    ''' </summary>
    Public Const FLAG_SELECT As Integer = 1
    Public Const FLAG_INVISIBLE As Integer = 2
    Public Const FLAG_NOSNAP As Integer = 4
    Public Const FLAG_POLY As Integer = 8
    Public Const FLAG_ARC_REVERSE As Integer = 16
    ''' <summary>
    ''' Layer-zero flags are bits 1 to 16. VISIBLE and INVISIBLE are separate bits, so both can be
    ''' set at once, and testing one says nothing about the other.
    ''' </summary>
    Public Const LAYER0FLAG_NEW As Integer = 1
    Public Const LAYER0FLAG_VISIBLE As Integer = 2
    Public Const LAYER0FLAG_INVISIBLE As Integer = 4
    Public Const LAYER0FLAG_INVERT As Integer = 8
    Public Const LAYER0FLAG_LIST As Integer = 16
    ''' <summary>
    ''' Display unit indices 0 to 6, listed in the same order as the DISPLAY_VALUE_ factors that
    ''' follow.
    ''' </summary>
    Public Const DISPLAY_UNIT_MM As Short = 0
    Public Const DISPLAY_UNIT_CM As Short = 1
    Public Const DISPLAY_UNIT_M As Short = 2
    Public Const DISPLAY_UNIT_KM As Short = 3
    Public Const DISPLAY_UNIT_INCH As Short = 4
    Public Const DISPLAY_UNIT_FEET As Short = 5
    Public Const DISPLAY_UNIT_YARD As Short = 6
    ''' <summary>
    ''' Each factor turns millimetres into its display unit by multiplication: 250 mm * 0.1 = 25 cm,
    ''' and 1000 mm * 0.03937 = 39.37 in. The imperial factors are rounded, so results carry a small
    ''' error: 25.4 mm * 0.03937 = 0.999998 in rather than exactly 1. Dividing by the factor
    ''' converts back to millimetres.
    ''' </summary>
    Public Const DISPLAY_VALUE_MM As Double = 1.0
    Public Const DISPLAY_VALUE_CM As Double = 0.1
    Public Const DISPLAY_VALUE_M As Double = 0.001
    Public Const DISPLAY_VALUE_KM As Double = 0.000001
    Public Const DISPLAY_VALUE_INCH As Double = 0.03937
    Public Const DISPLAY_VALUE_FEET As Double = 0.003281
    Public Const DISPLAY_VALUE_YARD As Double = 0.0010936
    Public Const MAX_TEXT_STYLE As Short = 32
    Public Const MAX_SYS_TEXT_STYLE As Short = 128
    Public Const MAX_LAYER_STORE As Short = 32
    Public Const MAX_BLOCK_NAME As Short = 32
    ''' <summary>
    ''' BLOCKFLAG_3D is 1 but TEXTFLAG2_3D is 2, so a 3D test must use the constant from the set its
    ''' flag word belongs to.
    ''' </summary>
    Public Const BLOCKFLAG_3D As Integer = 1
    Public Const TEXTFLAG2_OPAQUE As Integer = 1
    Public Const TEXTFLAG2_3D As Integer = 2
    ''' <summary>
    ''' Text formatting bits 1 to 32, one per name, so any subset fits in the low six bits. They
    ''' form a separate flag word from the TEXTFLAG2_ bits above.
    ''' </summary>
    Public Const TEXTFLAG_DELZERO As Integer = 1
    Public Const TEXTFLAG_ROUND As Integer = 2
    Public Const TEXTFLAG_DGDISP As Integer = 4
    Public Const TEXTFLAG_FORMAT As Integer = 8
    Public Const TEXTFLAG_HANKAKU As Integer = 16
    Public Const TEXTFLAG_PROPORTIONAL As Integer = 32
    ''' <summary>
    ''' The two fit modes are bits 1 and 2, so both can be set at once, giving 3.
    ''' </summary>
    Public Const TEXTFIT_WFIX As Integer = 1
    Public Const TEXTFIT_PFIX As Integer = 2
    ''' <summary>
    ''' Numeric text units are grouped by value: 1 and 2 for degree and second, 16 to 25 for the
    ''' length names, 32 to 38 for the squared names, 48 to 52 as a further block, and 64 to 73 for
    ''' the cubed and capacity names. The upper bits give the block: NUMTEXT_UNIT_CM (18) And
    ''' &amp;HF0 = 16, and NUMTEXT_UNIT_L (71) And &amp;HF0 = 64.
    ''' </summary>
    Public Const NUMTEXT_UNIT_DEGREE As Integer = 2
    Public Const NUMTEXT_UNIT_SECOND As Integer = 1
    Public Const NUMTEXT_UNIT_KM As Integer = 16
    Public Const NUMTEXT_UNIT_M As Integer = 17
    Public Const NUMTEXT_UNIT_CM As Integer = 18
    Public Const NUMTEXT_UNIT_MM As Integer = 19
    Public Const NUMTEXT_UNIT_FEET As Integer = 20
    Public Const NUMTEXT_UNIT_INCH As Integer = 21
    Public Const NUMTEXT_UNIT_YARD As Integer = 22
    Public Const NUMTEXT_UNIT_KEN As Integer = 23
    Public Const NUMTEXT_UNIT_SYAKU As Integer = 24
    Public Const NUMTEXT_UNIT_SUN As Integer = 25
    Public Const NUMTEXT_UNIT_KM2 As Integer = 32
    Public Const NUMTEXT_UNIT_M2 As Integer = 33
    Public Const NUMTEXT_UNIT_CM2 As Integer = 34
    Public Const NUMTEXT_UNIT_MM2 As Integer = 35
    Public Const NUMTEXT_UNIT_FEET2 As Integer = 36
    Public Const NUMTEXT_UNIT_INCH2 As Integer = 37
    Public Const NUMTEXT_UNIT_YARD2 As Integer = 38
    Public Const NUMTEXT_UNIT_TUBO As Integer = 48
    Public Const NUMTEXT_UNIT_HECTARE As Integer = 49
    Public Const NUMTEXT_UNIT_ARE As Integer = 50
    Public Const NUMTEXT_UNIT_ACRE As Integer = 51
    Public Const NUMTEXT_UNIT_JOU As Integer = 52
    Public Const NUMTEXT_UNIT_KM3 As Integer = 64
    Public Const NUMTEXT_UNIT_M3 As Integer = 65
    Public Const NUMTEXT_UNIT_CM3 As Integer = 66
    Public Const NUMTEXT_UNIT_MM3 As Integer = 67
    Public Const NUMTEXT_UNIT_FEET3 As Integer = 68
    Public Const NUMTEXT_UNIT_INCH3 As Integer = 69
    Public Const NUMTEXT_UNIT_YARD3 As Integer = 70
    Public Const NUMTEXT_UNIT_L As Integer = 71
    Public Const NUMTEXT_UNIT_ML As Integer = 72
    Public Const NUMTEXT_UNIT_CC As Integer = 73
    ''' <summary>
    ''' Numeric text item kinds are exclusive values 1 to 6.
    ''' </summary>
    Public Const NUMTEXT_ITEM_LENGTH As Integer = 1
    Public Const NUMTEXT_ITEM_AREA As Integer = 2
    Public Const NUMTEXT_ITEM_ANGLE As Integer = 3
    Public Const NUMTEXT_ITEM_RADIUS As Integer = 4
    Public Const NUMTEXT_ITEM_DIAMETER As Integer = 5
    Public Const NUMTEXT_ITEM_VOLUME As Integer = 6
    ''' <summary>
    ''' NUMTEXT_PREPOST is NUMTEXT_PRE Or NUMTEXT_POST (1 Or 2 = 3). An And test against either bit
    ''' is therefore also true for PREPOST.
    ''' </summary>
    Public Const NUMTEXT_PRE As Integer = 1
    Public Const NUMTEXT_POST As Integer = 2
    Public Const NUMTEXT_PREPOST As Integer = 3
    ''' <summary>
    ''' View store and view history limits: 32 stored views and 16 history entries.
    ''' </summary>
    Public Const MAX_VIEW_STORE As Short = 32
    Public Const MAX_VIEW_PREV As Short = 16
    Public Const MAX_VIEW_NAME As Short = 32
    Public Const MAX_ATTRIB_SET As Short = 32
    Public Const MAX_ATTRIB_SET_APP As Short = 256
    Public Const MAX_ATTRIB_SET_NAME As Short = 257
    Public Const MAX_FILE_BROWSE As Short = 100
    Public Const MAX_OVERLAY As Short = 10
    ''' <summary>
    ''' BYLAYER (254) and BYBLOCK (255) fit in a byte. COLOR_BYLAYER (257) and COLOR_BYBLOCK (258)
    ''' sit just past MAX_COLOR (256) and do not fit in a byte. FILLCOLORRGB and FILLCOLORBACK share
    ''' the numbers 257 and 258 with them, so those numbers are meaningful only within the field
    ''' they are read from.
    ''' </summary>
    Public Const BYBLOCK As Integer = 255
    Public Const BYLAYER As Integer = 254
    Public Const FILLCOLORRGB_OLD As Integer = 253
    Public Const FILLCOLORRGB As Integer = 257
    Public Const FILLCOLORBACK As Integer = 258
    Public Const COLOR_BYLAYER As Integer = 257
    Public Const COLOR_BYBLOCK As Integer = 258
    ''' <summary>
    ''' Line type and width follow the same scheme as color: the BYLAYER and BYBLOCK codes sit just
    ''' past the table limit. MAX_LTYPE 32 is followed by 33 and 34, and MAX_WIDTH 16 by 17 and 18.
    ''' The _OBJECT forms instead use 0 for BYLAYER and 255 for BYBLOCK.
    ''' </summary>
    Public Const LTYPE_BYLAYER As Integer = 33
    Public Const LTYPE_BYBLOCK As Integer = 34
    Public Const LTYPE_BYLAYER_OBJECT As Integer = 0
    Public Const LTYPE_BYBLOCK_OBJECT As Integer = 255
    Public Const WIDTH_BYLAYER As Integer = 17
    Public Const WIDTH_BYBLOCK As Integer = 18
    Public Const WIDTH_BYLAYER_OBJECT As Integer = 0
    Public Const WIDTH_BYBLOCK_OBJECT As Integer = 255
    ''' <summary>
    ''' Light and material limits are 200 each. The light kinds are bits 1, 2 and 4, so several can
    ''' share one word, e.g. point and spot give 6.
    ''' </summary>
    Public Const MAX_LIGHT As Short = 200
    Public Const ID_LIGHT_PARALLEL As Integer = 1
    Public Const ID_LIGHT_POINT As Integer = 2
    Public Const ID_LIGHT_SPOT As Integer = 4
    Public Const MAX_MATERIAL As Short = 200
    ''' <summary>
    ''' Texture flags use bits 1, 2 and 4 for reversing and rotating, plus four wrap bits from 16 to
    ''' 128. TEX_WRAP (240) is 16 Or 32 Or 64 Or 128, so flags And TEX_WRAP isolates the wrap
    ''' choice. For flags = 2 Or 32 = 34 that gives 32, which is TEX_WRAP_XZ.
    ''' </summary>
    Public Const TEX_UL_REVERSE As Integer = 1
    Public Const TEX_LR_REVERSE As Integer = 2
    Public Const TEX_ROTATE As Integer = 4
    Public Const TEX_WRAP As Integer = 240
    Public Const TEX_WRAP_XY As Integer = 16
    Public Const TEX_WRAP_XZ As Integer = 32
    Public Const TEX_WRAP_YZ As Integer = 64
    Public Const TEX_WRAP_SPHERE As Integer = 128
    ''' <summary>
    ''' MATFLAG_NORMAL and MATFLAG_SHADE are both 0, so And-testing either one always gives 0.
    ''' Shading is read from the MATFLAG_NOSHADE bit, and a clear bit corresponds to these zero
    ''' values.
    ''' </summary>
    Public Const MATFLAG_NORMAL As Integer = 0
    Public Const MATFLAG_SHADE As Integer = 0
    Public Const MATFLAG_NOSHADE As Integer = 1
    ''' <summary>
    ''' Fog kinds take bits 1, 2 and 4. The environment options that follow take bits 1 to 128, one
    ''' per name.
    ''' </summary>
    Public Const FOG_LINEAR As Integer = 1
    Public Const FOG_EXP As Integer = 2
    Public Const FOG_EXP2 As Integer = 4
    Public Const ENVIRONMENT_SPHERE As Integer = 1
    Public Const ENVIRONMENT_COLUMN As Integer = 2
    Public Const ENVIRONMENT_FLAT As Integer = 4
    Public Const ENVIRONMENT_CUBE As Integer = 8
    Public Const ENVIRONMENT_COLOR As Integer = 16
    Public Const ENVIRONMENT_GCOLOR As Integer = 32
    Public Const ENVIRONMENT_BACK As Integer = 64
    Public Const ENVIRONMENT_PICTURE As Integer = 128
    ''' <summary>
    ''' Drawing-mode selectors for color, line type and width. Each set starts at 1, so 0 is not a
    ''' valid mode in any of them.
    ''' </summary>
    Public Const DRAW_COLOR_OBJECT As Short = 1
    Public Const DRAW_COLOR_NO As Short = 2
    Public Const DRAW_COLOR_BACK As Short = 3
    Public Const DRAW_COLOR_SELECT As Short = 4
    Public Const DRAW_COLOR_CURSOR As Short = 5
    Public Const DRAW_COLOR_RGB As Short = 6
    Public Const DRAW_COLOR_LOCK As Short = 7
    Public Const DRAW_COLOR_OVERLAY As Short = 8
    Public Const DRAW_COLOR_DRAG As Short = 9
    Public Const DRAW_LTYPE_OBJECT As Short = 1
    Public Const DRAW_LTYPE_NO As Short = 2
    Public Const DRAW_LTYPE_WINDOWS As Short = 3
    Public Const DRAW_LTYPE_DEFINED As Short = 4
    Public Const DRAW_WIDTH_OBJECT As Short = 1
    Public Const DRAW_WIDTH_NO As Short = 2
    Public Const DRAW_WIDTH_DOT As Short = 3
    Public Const DRAW_WIDTH_MM As Short = 4
    ''' <summary>
    ''' Pi to 14 decimals. It differs from Math.PI by about 3.2E-15, so mixing the two in one
    ''' equality test can make equal angles compare unequal. Degrees become radians as degrees * PAI
    ''' / 180; 90 degrees gives about 1.5707963267949.
    ''' </summary>
    Public Const PAI As Double = 3.14159265358979
    Public Const N_SELNO As Short = 10
    Public Const MAX_COMMAND As Short = 400
    ''' <summary>
    ''' Three exclusive values, 0 to 2, with 0 meaning none.
    ''' </summary>
    Public Const OP_NON As Short = 0
    Public Const OP_DRACAD As Short = 1
    Public Const OP_WINDOWS As Short = 2
    ''' <summary>
    ''' Command codes run from 0 to 33. For the same names from 3 (ZOOM_WINDOW) to 26
    ''' (LAYER_UNLOCK), the DIALOG_ codes below use the same numbers, so a command code there equals
    ''' its dialog code. Outside that span they diverge: 1 and 2 are SELECT and FROMDRAWING here but
    ''' ENVIRON and SCALESET there. Likewise, VIEW_SETGRID is 30 here but 28 there.
    ''' </summary>
    Public Const COMMAND__IDLE As Short = 0
    Public Const COMMAND_SELECT As Short = 1
    Public Const COMMAND_FROMDRAWING As Short = 2
    Public Const COMMAND_ZOOM_WINDOW As Short = 3
    Public Const COMMAND_ZOOM_PAN As Short = 4
    Public Const COMMAND_ZOOM_IN As Short = 5
    Public Const COMMAND_ZOOM_OUT As Short = 6
    Public Const COMMAND_VIEW_STORE As Short = 7
    Public Const COMMAND_VIEW_RECALL As Short = 8
    Public Const COMMAND_VIEW_PREVIOUS As Short = 9
    Public Const COMMAND_DELETE_PRIMITIVE As Short = 10
    Public Const COMMAND_ATRB_LAYERSET As Short = 11
    Public Const COMMAND_ATRB_COLORSET As Short = 12
    Public Const COMMAND_ATRB_LINESTYLE As Short = 13
    Public Const COMMAND_ATRB_LINEWIDTH As Short = 14
    Public Const COMMAND_ATTRIB_SET As Short = 15
    Public Const COMMAND_ATTRIB_ACTIVE As Short = 16
    Public Const COMMAND_ATTRIB_LIST As Short = 17
    Public Const COMMAND_LAYER_ON As Short = 18
    Public Const COMMAND_LAYER_OFF As Short = 19
    Public Const COMMAND_LAYER_ON_KEY As Short = 20
    Public Const COMMAND_LAYER_OFF_KEY As Short = 21
    Public Const COMMAND_LAYER_ON_ALL As Short = 22
    Public Const COMMAND_LAYER_OFF_ALL As Short = 23
    Public Const COMMAND_LAYER_INVERT As Short = 24
    Public Const COMMAND_LAYER_LOCK As Short = 25
    Public Const COMMAND_LAYER_UNLOCK As Short = 26
    Public Const COMMAND_GRID_ORG As Short = 27
    Public Const COMMAND_VIEW_NAVI As Short = 28
    Public Const COMMAND_VIEW_ZBUF_PART As Short = 29
    Public Const COMMAND_VIEW_SETGRID As Short = 30
    Public Const COMMAND_VIEW_SETWP As Short = 31
    Public Const COMMAND_VIEW_VPOINT As Short = 32
    Public Const COMMAND_CHANGE_LP As Short = 33
    ''' <summary>
    ''' MOUSE_IDLE is 0, and the other mouse states occupy 32762 to 32767 at the very top of the
    ''' Short range. MOUSE_GCIN equals Short.MaxValue, so all of them still fit in a Short despite
    ''' being declared Integer.
    ''' </summary>
    Public Const MOUSE_IDLE As Short = 0
    Public Const MOUSE_DIALOG As Integer = 32762
    Public Const MOUSE_FROMDRAWING As Integer = 32763
    Public Const MOUSE_OLE As Integer = 32764
    Public Const MOUSE_SELECT As Integer = 32765
    Public Const MOUSE_COMMAND As Integer = 32766
    Public Const MOUSE_GCIN As Integer = 32767
    Public Const DIALOG_NON As Short = 0
    Public Const DIALOG_ENVIRON As Short = 1
    Public Const DIALOG_SCALESET As Short = 2
    Public Const DIALOG_ZOOM_WINDOW As Short = 3
    Public Const DIALOG_ZOOM_PAN As Short = 4
    Public Const DIALOG_ZOOM_IN As Short = 5
    Public Const DIALOG_ZOOM_OUT As Short = 6
    Public Const DIALOG_VIEW_STORE As Short = 7
    Public Const DIALOG_VIEW_RECALL As Short = 8
    Public Const DIALOG_VIEW_PREVIOUS As Short = 9
    Public Const DIALOG_DELETE_PRIMITIVE As Short = 10
    Public Const DIALOG_ATRB_LAYERSET As Short = 11
    Public Const DIALOG_ATRB_COLORSET As Short = 12
    Public Const DIALOG_ATRB_LINESTYLE As Short = 13
    Public Const DIALOG_ATRB_LINEWIDTH As Short = 14
    Public Const DIALOG_ATTRIB_SET As Short = 15
    Public Const DIALOG_ATTRIB_ACTIVE As Short = 16
    Public Const DIALOG_ATTRIB_LIST As Short = 17
    Public Const DIALOG_LAYER_ON As Short = 18
    Public Const DIALOG_LAYER_OFF As Short = 19
    Public Const DIALOG_LAYER_ON_KEY As Short = 20
    Public Const DIALOG_LAYER_OFF_KEY As Short = 21
    Public Const DIALOG_LAYER_ON_ALL As Short = 22
    Public Const DIALOG_LAYER_OFF_ALL As Short = 23
    Public Const DIALOG_LAYER_INVERT As Short = 24
    Public Const DIALOG_LAYER_LOCK As Short = 25
    Public Const DIALOG_LAYER_UNLOCK As Short = 26
    Public Const DIALOG_OPT_KEY_ASSIGN As Short = 27
    Public Const DIALOG_VIEW_SETGRID As Short = 28
    Public Const DIALOG_VIEW_SETWP As Short = 29
    ''' <summary>
    ''' Two exclusive draft targets, 0 and 1; the drag limits after them are a count of 1024 and a
    ''' value of 10.
    ''' </summary>
    Public Const DRAFT_OBJECT As Short = 0
    Public Const DRAFT_CURSOR As Short = 1
    Public Const MAX_DRAG As Short = 1024
    Public Const CHECK_DRAG As Short = 10
    ''' <summary>
    ''' Converts points to millimetres. One point is 1/72 inch, so the factor is 25.4 / 72 =
    ''' 0.352777.... A 12 pt size is 12 * PTtoMM = 4.2333 mm, and millimetres convert back to points
    ''' as mm / PTtoMM.
    ''' </summary>
    Public Const PTtoMM As Double = 0.3527777777777778
    ''' <summary>
    ''' Snap modes 0 to 13 are exclusive, with SNAP_ORTHO set apart at 99. A range check such as
    ''' mode &lt;= SNAP_GRID therefore leaves ortho out.
    ''' </summary>
    Public Const SNAP_FREE As Short = 0
    Public Const SNAP_ENDPOINT As Short = 1
    Public Const SNAP_PERPEND As Short = 2
    Public Const SNAP_LINE As Short = 3
    Public Const SNAP_INTERSECTION As Short = 4
    Public Const SNAP_MIDPOINT As Short = 5
    Public Const SNAP_CENTER As Short = 6
    Public Const SNAP_TANGENT As Short = 7
    Public Const SNAP_ENDINTER As Short = 8
    Public Const SNAP_MULTI As Short = 9
    Public Const SNAP_ENDLINE As Short = 10
    Public Const SNAP_PERPEND_FACE As Short = 11
    Public Const SNAP_GRAVITY_FACE As Short = 12
    Public Const SNAP_GRID As Short = 13
    Public Const SNAP_ORTHO As Short = 99
    Public Const FONT_DRA As Short = 0
    Public Const FONT_TRUETYPE As Short = 1
    ''' <summary>
    ''' Paper sizes run 0 to 16, with PAPER_FREE as 0. The A sizes follow the rule PAPER_An = n + 1
    ''' (A4 is 5), and the B sizes follow PAPER_Bn = n + 8 (B4 is 12).
    ''' </summary>
    Public Const PAPER_FREE As Short = 0
    Public Const PAPER_A0 As Short = 1
    Public Const PAPER_A1 As Short = 2
    Public Const PAPER_A2 As Short = 3
    Public Const PAPER_A3 As Short = 4
    Public Const PAPER_A4 As Short = 5
    Public Const PAPER_A5 As Short = 6
    Public Const PAPER_A6 As Short = 7
    Public Const PAPER_B0 As Short = 8
    Public Const PAPER_B1 As Short = 9
    Public Const PAPER_B2 As Short = 10
    Public Const PAPER_B3 As Short = 11
    Public Const PAPER_B4 As Short = 12
    Public Const PAPER_B5 As Short = 13
    Public Const PAPER_B6 As Short = 14
    Public Const PAPER_LETTER As Short = 15
    Public Const PAPER_LEAGAL As Short = 16
    ''' <summary>
    ''' Windows virtual-key codes: Esc 27, Enter 13, Tab 9, Space 32, Shift 16, Ctrl 17. Letter keys
    ''' use the upper-case character code, so KEY_V = Asc("V") = 86.
    ''' </summary>
    Public Const KEY_ESC As Integer = 27
    Public Const KEY_CR As Integer = 13
    Public Const KEY_TAB As Integer = 9
    Public Const KEY_SPACE As Integer = 32
    Public Const KEY_SHIFT As Integer = 16
    Public Const KEY_CONTROL As Integer = 17
    Public Const KEY_V As Integer = 86
    Public Const KEY_B As Integer = 66
    Public Const KEY_N As Integer = 78
    ''' <summary>
    ''' Cursor shapes 0 to 14 and, below, rubber-band styles 0 to 15 are exclusive codes. Each set
    ''' has a user slot at 99, outside its contiguous range, so a check against the highest built-in
    ''' value excludes the user slot.
    ''' </summary>
    Public Const CU_NON As Short = 0
    Public Const CU_CROSS As Short = 1
    Public Const CU_SHORTCROSS As Short = 2
    Public Const CU_BOXLEFT As Short = 3
    Public Const CU_BOXCENTER As Short = 4
    Public Const CU_FINGER As Short = 5
    Public Const CU_MOUSE As Short = 6
    Public Const CU_ARROW As Short = 7
    Public Const CU_CROSS_CRT As Short = 8
    Public Const CU_SHORTCROSS_CRT As Short = 9
    Public Const CU_BOXLEFT_CRT As Short = 10
    Public Const CU_BOXCENTER_CRT As Short = 11
    Public Const CU_BOX_SHORTCROSS As Short = 12
    Public Const CU_CROSS_3D As Short = 13
    Public Const CU_SHORTCROSS_3D As Short = 14
    Public Const CU_USER As Short = 99
    Public Const RB_NON As Short = 0
    Public Const RB_RUBBER As Short = 1
    Public Const RB_RECT As Short = 2
    Public Const RB_WINDOW As Short = 3
    Public Const RB_VERT As Short = 4
    Public Const RB_HORIZON As Short = 5
    Public Const RB_ORTHO As Short = 6
    Public Const RB_MID As Short = 7
    Public Const RB_RECT_CRT As Short = 8
    Public Const RB_WINDOW_CRT As Short = 9
    Public Const RB_RUBBER_3D As Short = 10
    Public Const RB_RECT_3D As Short = 11
    Public Const RB_MID_3D As Short = 12
    Public Const RB_RUBBER_VIEW As Short = 13
    Public Const RB_RECT_VIEW As Short = 14
    Public Const RB_WINDOW_VIEW As Short = 15
    Public Const RB_USER As Short = 99
    Public Const RNUMBER As Short = 6
    Public Const GNUMBER As Short = 6
    Public Const BNUMBER As Short = 6
    Public Const GRAYNUMBER As Short = 16
    ''' <summary>
    ''' Selection modes are exclusive values 0 to 11. SELECT_ALL is 0, so a zeroed field already
    ''' means the all mode.
    ''' </summary>
    Public Const SELECT_ALL As Short = 0
    Public Const SELECT_ONE As Short = 1
    Public Const SELECT_WINDOW As Short = 2
    Public Const SELECT_CROSS As Short = 3
    Public Const SELECT_CROSSLINE As Short = 4
    Public Const SELECT_GROUP As Short = 5
    Public Const SELECT_LAYER As Short = 6
    Public Const SELECT_COLOR As Short = 7
    Public Const SELECT_LTYPE As Short = 8
    Public Const SELECT_WIDTH As Short = 9
    Public Const SELECT_TYPE As Short = 10
    Public Const SELECT_MATERIAL As Short = 11
    ''' <summary>
    ''' The 3D view kinds start at 1, while the INIT_AXON_ directions that follow start at 0.
    ''' </summary>
    Public Const VIEW3D_PLAN As Short = 1
    Public Const VIEW3D_ELEV_E As Short = 2
    Public Const VIEW3D_ELEV_S As Short = 3
    Public Const VIEW3D_ELEV_W As Short = 4
    Public Const VIEW3D_ELEV_N As Short = 5
    Public Const VIEW3D_AXON As Short = 6
    Public Const VIEW3D_PERS As Short = 7
    Public Const VIEW3D_WP As Short = 8
    Public Const INIT_AXON_FR As Short = 0
    Public Const INIT_AXON_SW As Short = 1
    Public Const INIT_AXON_NW As Short = 2
    Public Const INIT_AXON_NE As Short = 3
    Public Const INIT_AXON_SE As Short = 4
    Public Const INIT_AXON_WP As Short = 5
    Public Const MAX_BUF As Short = 16
    Public Const AREACHK_WINDOW As Short = 0
    Public Const AREACHK_CROSS As Short = 1
    Public Const AREACHK_LINE As Short = 2
    ''' <summary>
    ''' Attribute identifiers are exclusive values 1 to 11.
    ''' </summary>
    Public Const ATTRIB_GROUP As Short = 1
    Public Const ATTRIB_SEGMENT As Short = 2
    Public Const ATTRIB_LAYER As Short = 3
    Public Const ATTRIB_COLOR As Short = 4
    Public Const ATTRIB_LTYPE As Short = 5
    Public Const ATTRIB_WIDTH As Short = 6
    Public Const ATTRIB_ID As Short = 7
    Public Const ATTRIB_FLAG As Short = 8
    Public Const ATTRIB_PAGE As Short = 9
    Public Const ATTRIB_DIM As Short = 10
    Public Const ATTRIB_FILLCOLOR As Short = 11
    ''' <summary>
    ''' A search mask has one bit per object kind; Or several together to search several kinds at
    ''' once. For kind codes 1 to 8, 12, 13 and 18 to 20 the bit equals 2 ^ (OBJ_ code - 1); for
    ''' example OBJ_HATCH 13 gives 4096. The rest break that rule: SEARCH_POLYLINE is 256, the bit
    ''' OBJ_POLYGON (9) would give, and OBJ_3DHOLE (22) would give 2097152, which is SEARCH_PACKAGE.
    ''' Build masks from these names, not from kind codes.
    ''' </summary>
    Public Const SEARCH_POINT As Integer = 1
    Public Const SEARCH_LINE As Integer = 2
    Public Const SEARCH_CIRCLE As Integer = 4
    Public Const SEARCH_ARC As Integer = 8
    Public Const SEARCH_TEXT As Integer = 16
    Public Const SEARCH_BLOCK As Integer = 32
    Public Const SEARCH_ELLIPSE As Integer = 64
    Public Const SEARCH_E_ARC As Integer = 128
    Public Const SEARCH_POLYLINE As Integer = 256
    Public Const SEARCH_DIM As Integer = 512
    Public Const SEARCH_LEADER As Integer = 1024
    Public Const SEARCH_EXTPOLY As Integer = 2048
    Public Const SEARCH_HATCH As Integer = 4096
    Public Const SEARCH_3DPOLY As Integer = 131072
    Public Const SEARCH_3DLINE As Integer = 262144
    Public Const SEARCH_NUMTEXT As Integer = 524288
    Public Const SEARCH_RECTITEM As Integer = 1048576
    Public Const SEARCH_PACKAGE As Integer = 2097152
    Public Const SEARCH_3DHOLE As Integer = 8388608
    Public Const SEARCH_CAMERA As Integer = 16777216
    Public Const SEARCH_LIGHT As Integer = 33554432
    Public Const SEARCH_SYMBOL As Integer = 67108864
    Public Const SEARCH_OVERLAY As Integer = 134217728
    Public Const SEARCH_IMAGE As Integer = 268435456
    ''' <summary>
    ''' In Visual Basic, &amp;H80000000 is the Integer -2147483648, the sign bit. Any mask that
    ''' includes it is negative, so a test such as mask &gt; 0 fails; use (mask And SEARCH_PROPERTY)
    ''' &lt;&gt; 0 instead.
    ''' </summary>
    Public Const SEARCH_PROPERTY As Integer = &H80000000
    ''' <summary>
    ''' Container bits run from 1 to 64. SC_ALL is -1, with every bit set, so (SC_ALL And x) = x for
    ''' each of them.
    ''' </summary>
    Public Const SC_NO As Integer = 0
    Public Const SC_PACKAGE As Integer = 1
    Public Const SC_POLYLINE As Integer = 2
    Public Const SC_3DPOLY As Integer = 4
    Public Const SC_3DHOLE As Integer = 8
    Public Const SC_SYMBOL As Integer = 16
    Public Const SC_OVERLAY As Integer = 32
    Public Const SC_EXTPOLY As Integer = 64
    ''' <summary>
    ''' Unlike its neighbours, SC_ALLPOLY is a Boolean. With Option Strict Off it converts
    ''' implicitly wherever an Integer is expected, and True converts to -1, the same number as
    ''' SC_ALL.
    ''' </summary>
    Public Const SC_ALLPOLY As Boolean = True
    Public Const SC_ALL As Integer = -1
    Public Const MAX_OPTION_COMMAND As Short = 640
    Public Const OPTCOM_COMMAND As Short = 1
    Public Const OPTCOM_GROUP As Short = 2
    ''' <summary>
    ''' OS version codes are exclusive values 0 to 3, with 0 for unknown.
    ''' </summary>
    Public Const OSVER_UNKNOWN As Short = 0
    Public Const OSVER_WIN95 As Short = 1
    Public Const OSVER_WINNT4 As Short = 2
    Public Const OSVER_WINNT3 As Short = 3
    Public Const MAX_KEY_ASSIGN_FUNCTION As Short = 25
    Public Const MAX_KEY_ASSIGN_DATA As Short = 256
    Public Const MAX_COMMAND_NAME_USER As Short = 32
    Public Const MAX_JUMP_FILELIST As Short = 64
    ''' <summary>
    ''' Auto-snap bits 1 to 128 follow the snap modes: for SNAP_ENDPOINT (1) through SNAP_TANGENT
    ''' (7) the bit is 2 ^ (mode - 1), so SNAP_CENTER 6 gives 32. AUTOSNAP_GRID (128) breaks the
    ''' pattern because SNAP_GRID is 13, so grid has to be mapped by name.
    ''' </summary>
    Public Const AUTOSNAP_ENDPOINT As Short = 1
    Public Const AUTOSNAP_PERPEND As Short = 2
    Public Const AUTOSNAP_LINE As Short = 4
    Public Const AUTOSNAP_INTERSECTION As Short = 8
    Public Const AUTOSNAP_MIDPOINT As Short = 16
    Public Const AUTOSNAP_CENTER As Short = 32
    Public Const AUTOSNAP_TANGENT As Short = 64
    Public Const AUTOSNAP_GRID As Short = 128
    ''' <summary>
    ''' Work-plane codes 1 to 5 equal the VIEW3D_ codes with the same plan and elevation names
    ''' (VIEW3D_PLAN 1 through VIEW3D_ELEV_N 5). WP_FREE is 0, a value no VIEW3D_ code uses.
    ''' </summary>
    Public Const WP_FREE As Short = 0
    Public Const WP_PLAN As Short = 1
    Public Const WP_ELVE_E As Short = 2
    Public Const WP_ELVE_S As Short = 3
    Public Const WP_ELVE_W As Short = 4
    Public Const WP_ELVE_N As Short = 5
    ''' <summary>
    ''' Point symbols 0 to 5 are a separate numbering from POINT_TYPE_ above: the X is 4 here but 3
    ''' there.
    ''' </summary>
    Public Const POINT_NON As Short = 0
    Public Const POINT_DOT As Short = 1
    Public Const POINT_CROSS As Short = 2
    Public Const POINT_CIRCLE As Short = 3
    Public Const POINT_X As Short = 4
    Public Const POINT_CROSSCIRCLE As Short = 5
    ''' <summary>
    ''' Windows GDI brush styles. BS_NULL and BS_HOLLOW are both 1, so one of them cannot be told
    ''' from the other once stored.
    ''' </summary>
    Public Const BS_SOLID As Short = 0
    Public Const BS_NULL As Short = 1
    Public Const BS_HOLLOW As Short = 1
    Public Const BS_HATCHED As Short = 2
    Public Const BS_PATTERN As Short = 3
    Public Const BS_INDEXED As Short = 4
    Public Const BS_DIBPATTERN As Short = 5
    Public Const BS_DIBPATTERNPT As Short = 6
    Public Const BS_PATTERN8X8 As Short = 7
    Public Const BS_DIBPATTERN8X8 As Short = 8
    Public Const BS_MONOPATTERN As Short = 9
    ''' <summary>
    ''' Windows GDI hatch styles, exclusive values 0 to 5.
    ''' </summary>
    Public Const HS_HORIZONTAL As Short = 0
    Public Const HS_VERTICAL As Short = 1
    Public Const HS_FDIAGONAL As Short = 2
    Public Const HS_BDIAGONAL As Short = 3
    Public Const HS_CROSS As Short = 4
    Public Const HS_DIAGCROSS As Short = 5
    ''' <summary>
    ''' Windows GDI pen styles. PS_STYLE_MASK (15) keeps only the style part of a pen value that has
    ''' other bits combined into it.
    ''' </summary>
    Public Const PS_SOLID As Short = 0
    Public Const PS_DASH As Short = 1
    Public Const PS_DOT As Short = 2
    Public Const PS_DASHDOT As Short = 3
    Public Const PS_DASHDOTDOT As Short = 4
    Public Const PS_NULL As Short = 5
    Public Const PS_INSIDEFRAME As Short = 6
    Public Const PS_USERSTYLE As Short = 7
    Public Const PS_ALTERNATE As Short = 8
    Public Const PS_STYLE_MASK As Integer = 15
    ''' <summary>
    ''' System metric indexes for GetSystemMetrics: 16 and 17 return the width and height of the
    ''' client area of a full-screen window.
    ''' </summary>
    Public Const SM_CXFULLSCREEN As Short = 16
    Public Const SM_CYFULLSCREEN As Short = 17
    ''' <summary>
    ''' Mouse-key bits as reported in the wParam of Windows mouse messages. A left press with Shift
    ''' held gives 1 Or 4 = 5.
    ''' </summary>
    Public Const MK_LBUTTON As Short = 1
    Public Const MK_RBUTTON As Short = 2
    Public Const MK_SHIFT As Short = 4
    Public Const MK_CONTROL As Short = 8
    Public Const MK_MBUTTON As Short = 16
    ''' <summary>
    ''' Four consecutive print command identifiers, 57606 to 57609. They are Integer because they
    ''' exceed Short.MaxValue.
    ''' </summary>
    Public Const ID_FILE_PRINT_SETUP As Integer = 57606
    Public Const ID_FILE_PRINT As Integer = 57607
    Public Const ID_FILE_PRINT_DIRECT As Integer = 57608
    Public Const ID_FILE_PRINT_PREVIEW As Integer = 57609
    ''' <summary>
    ''' WM_USER (&amp;H400) is the Windows base for private message numbers. Messages numbered from
    ''' it upward do not collide with the system messages below it.
    ''' </summary>
    Public Const WM_USER As Integer = 1024
    ''' <summary>
    ''' ID_VIEW_HOME (32774) is Integer because it exceeds Short.MaxValue. The ID_EXEC_ (31001 to
    ''' 31006) and ID_FUNC_ (32001 to 32003) values stay below 32767 and fit in a Short.
    ''' </summary>
    Public Const ID_VIEW_HOME As Integer = 32774
    Public Const ID_EXEC_EXTENTS As Short = 31001
    Public Const ID_EXEC_VIEW_PREVIOUS As Short = 31002
    Public Const ID_EXEC_ZOOM_PAN As Short = 31003
    Public Const ID_EXEC_ZOOM_WINDOW As Short = 31004
    Public Const ID_EXEC_ZOOM_IN As Short = 31005
    Public Const ID_EXEC_ZOOM_OUT As Short = 31006
    Public Const ID_FUNC_SETDEFAULTVIEWPOINT As Short = 32001
    Public Const ID_FUNC_SETVIEWPARAMETER As Short = 32002
    Public Const ID_FUNC_SETVIEWWINDOW As Short = 32003
    ''' <summary>
    ''' Setting identifiers come in blocks of a hundred: 1001-1023, 1101-1121, 1201-1209, 1301-1308
    ''' and 1401-1406, followed by the 1501, 1601, 1701, 1801, 1901 and 1951 blocks. Placing a new
    ''' identifier at its block's next free number keeps every value in this set unique.
    ''' </summary>
    Public Const ID_ENV_IDLESEL As Short = 1001
    Public Const ID_ENV_MSELECTINCMD As Short = 1002
    Public Const ID_ENV_KEEPSEL As Short = 1003
    Public Const ID_ENV_RBUTTONPMENU As Short = 1004
    Public Const ID_ENV_MODAL As Short = 1005
    Public Const ID_ENV_EXECCOMMAND As Short = 1006
    Public Const ID_ENV_STRICTSNAP As Short = 1007
    Public Const ID_ENV_DIMDRAFT As Short = 1008
    Public Const ID_ENV_AUTOFEP As Short = 1009
    Public Const ID_ENV_SEARCHDOT As Short = 1010
    Public Const ID_ENV_UNDOMAX As Short = 1011
    Public Const ID_ENV_CTRLRANGLE As Short = 1012
    Public Const ID_ENV_WHEELROTATE As Short = 1013
    Public Const ID_ENV_WHEELCLICK As Short = 1014
    Public Const ID_ENV_KEEPOPTIONSELECT As Short = 1015
    Public Const ID_ENV_SHIFTSNAP As Short = 1016
    Public Const ID_ENV_PANDYNAMIC As Short = 1017
    Public Const ID_ENV_MOVESELECTDATA As Short = 1018
    Public Const ID_ENV_SELECTBIGCROSS As Short = 1019
    Public Const ID_ENV_BASEPOINTCOPY As Short = 1020
    Public Const ID_ENV_VIEW_BACKUP As Short = 1021
    Public Const ID_ENV_DIALOG_HIDEEXEC As Short = 1022
    Public Const ID_ENV_CTRLCLICKROTATEANGLE As Short = 1023
    Public Const ID_ENV_HIGHLIGHT As Short = 1101
    Public Const ID_ENV_CTRLBOX As Short = 1102
    Public Const ID_ENV_POLYBOX As Short = 1103
    Public Const ID_ENV_SPLINEDRAW As Short = 1104
    Public Const ID_ENV_BLOCKRECT As Short = 1105
    Public Const ID_ENV_ARCLINE As Short = 1106
    Public Const ID_ENV_FONTWIDTH As Short = 1107
    Public Const ID_ENV_TEXTDRA As Short = 1108
    Public Const ID_ENV_FILLPOLY As Short = 1109
    Public Const ID_ENV_DRAWOR As Short = 1110
    Public Const ID_ENV_PAINTOR As Short = 1111
    Public Const ID_ENV_DRAWPRINTLINETYPE As Short = 1112
    Public Const ID_ENV_DRAWPRINTLINECOLOR As Short = 1113
    Public Const ID_ENV_DRAWPRINTLINEWIDTH As Short = 1114
    Public Const ID_ENV_CTRLSIZE As Short = 1115
    Public Const ID_ENV_POLYBOXSIZE As Short = 1116
    Public Const ID_ENV_FONTHEIGHTX As Short = 1117
    Public Const ID_ENV_DRAGLINE As Short = 1118
    Public Const ID_ENV_DIV3DCIRCLE As Short = 1119
    Public Const ID_ENV_ZOOMRATIO As Short = 1120
    Public Const ID_ENV_PANRATIO As Short = 1121
    Public Const ID_ENV_PRINTPOINT As Short = 1201
    Public Const ID_ENV_PRINTNOWHITE As Short = 1202
    Public Const ID_ENV_PRINTNOWIDTH0 As Short = 1203
    Public Const ID_ENV_ARCLINEPR As Short = 1204
    Public Const ID_ENV_FONTWIDTHPR As Short = 1205
    Public Const ID_ENV_TEXTDRAPR As Short = 1206
    Public Const ID_ENV_FILLPOLYPR As Short = 1207
    Public Const ID_ENV_PRINTPOINTSIZE As Short = 1208
    Public Const ID_ENV_PRINTPOINTTYPE As Short = 1209
    Public Const ID_ENV_AUTOBACKUP As Short = 1301
    Public Const ID_ENV_AUTOSAVE As Short = 1302
    Public Const ID_ENV_MAKETHUMBNAILSAVEAS As Short = 1303
    Public Const ID_ENV_INITNODOC As Short = 1304
    Public Const ID_ENV_INITMAXIMIZE As Short = 1305
    Public Const ID_ENV_AUTOLINKCHECK As Short = 1306
    Public Const ID_ENV_AUTOSAVETIME As Short = 1307
    Public Const ID_ENV_TMPPATH As Short = 1308
    Public Const ID_ENV_COPYBYPRINT As Short = 1401
    Public Const ID_ENV_COPYBLACK As Short = 1402
    Public Const ID_ENV_TEXTSTYLE_CONV As Short = 1403
    Public Const ID_ENV_TEXTSTYLE_CONVDLG As Short = 1404
    Public Const ID_ENV_RCLICK_MENU As Short = 1405
    Public Const ID_ENV_GCIN_ESC As Short = 1406
    ''' <summary>
    ''' File identifiers use 1501 and then a separate run from 1511 to 1513, leaving 1502 to 1510
    ''' free.
    ''' </summary>
    Public Const ID_FILE_COMMENT As Short = 1501
    Public Const ID_FILE_WBZSAVE As Short = 1511
    Public Const ID_FILE_WBZLOAD As Short = 1512
    Public Const ID_FILE_WBZADDLOAD As Short = 1513
    Public Const ID_SYSENV_FILEENVDIALOG As Short = 1601
    Public Const ID_ENV_USE3D As Short = 1701
    Public Const ID_ENV_3D_VISIBLE_IN_2D As Short = 1702
    Public Const ID_ENV_3D_EDITABLE_IN_2D As Short = 1703
    Public Const ID_ENV_2D_VISIBLE_IN_3D As Short = 1704
    Public Const ID_ENV_2D_EDITABLE_IN_3D As Short = 1705
    Public Const ID_ENV_HIDESURFACE As Short = 1706
    Public Const ID_ENV_HSCOLORSURFACE As Short = 1707
    Public Const ID_ENV_HSBACKFACE As Short = 1708
    Public Const ID_ENV_HSEDGE As Short = 1709
    Public Const ID_ENV_HSDISPLINE As Short = 1710
    Public Const ID_ENV_HSUSEMATERIAL As Short = 1711
    Public Const ID_ENV_SNAP_LIMIT_WORKPLANE As Short = 1801
    Public Const ID_ENV_SNAP_MARKER_DISP As Short = 1802
    Public Const ID_ENV_AUTOSNAP As Short = 1803
    Public Const ID_ENV_SNAP_NAME_DISP As Short = 1804
    Public Const ID_ENV_SNAP_MARKER_SIZE As Short = 1805
    Public Const ID_PRN_HEADERFOOTER As Short = 1901
    Public Const ID_DEBUG_MAKELOG As Short = 1902
    Public Const ID_DEBUG_SHOWLOG As Short = 1903
    Public Const ID_SYS_GETFONT As Short = 1951
    Public Const ID_SYS_SET_DRAGASCOPYCOMMAND As Short = 1952
    Public Const ID_SYS_SET_AUTODRAGDRAFT As Short = 1953
    Public Const ID_SYS_SET_IGNORESTARTDRAGMAGFACTOR As Short = 1954
    ''' <summary>
    ''' Drawing, document, view, coordinate, 3D and string identifiers use the thousands from 2000
    ''' to 7000. They overlap the SID_ numbers further down: ID_DRAW_XORG and SID_TEXT2LINE are both
    ''' 2001, and ID_DOC_NDATA and SID_XY2XYZ are both 3001. A number is therefore unique only
    ''' within its own set.
    ''' </summary>
    Public Const ID_DRAW_XORG As Short = 2001
    Public Const ID_DRAW_YORG As Short = 2002
    Public Const ID_DRAW_DRAWORG As Short = 2101
    Public Const ID_DRAW_WAKU_COLOR As Short = 2102
    Public Const ID_DRAW_WAKU_DRAWWAKU As Short = 2103
    Public Const ID_DOC_NDATA As Short = 3001
    Public Const ID_DOC_NBLOCK As Short = 3010
    Public Const ID_VIEW_CAMERA As Short = 4001
    Public Const ID_VIEW_INITAXON As Short = 4002
    Public Const ID_SET_DRADIALOG As Short = 4101
    Public Const ID_COORD_GRIDORG As Short = 5001
    Public Const ID_COORD_GRID As Short = 5002
    Public Const ID_COORD_GRID3X As Short = 5003
    Public Const ID_COORD_GRID3Y As Short = 5004
    Public Const ID_COORD_GRID3Z As Short = 5005
    Public Const ID_3D_2D3D As Short = 6001
    Public Const ID_3D_GRID_DIR As Short = 6002
    Public Const ID_3D_GRID_DRAWLINE As Short = 6003
    Public Const ID_3D_GRID_RATIO As Short = 6004
    Public Const ID_3D_COORD_AXIS As Short = 6011
    Public Const ID_ASTRING_INIT As Short = 7001
    Public Const ID_ASTRING_ADD As Short = 7002
    Public Const ID_ASTRING_NGET As Short = 7003
    Public Const ID_ASTRING_GET As Short = 7004
    ''' <summary>
    ''' Indexes for GetWindowLong and SetWindowLong: -21 selects the per-window user value and -4
    ''' the window procedure.
    ''' </summary>
    Public Const GWL_USERDATA As Short = -21
    Public Const GWL_WNDPROC As Short = -4
    ''' <summary>
    ''' WM_NCACTIVATE (&amp;H86) is the Windows message sent when a window's non-client area must be
    ''' redrawn as active or inactive.
    ''' </summary>
    Public Const WM_NCACTIVATE As Integer = 134
    ''' <summary>
    ''' Windows virtual-key codes for the left and right mouse buttons; they match MK_LBUTTON and
    ''' MK_RBUTTON (1 and 2).
    ''' </summary>
    Public Const VK_LBUTTON As Integer = 1
    Public Const VK_RBUTTON As Integer = 2
    ''' <summary>
    ''' Service identifiers run from 2000 to 2071, with 2013-2014, 2032, 2038-2039 and 2070
    ''' unassigned, then a second block from 3000 to 3005.
    ''' </summary>
    Public Const SID_SIMPLETEST As Short = 2000
    Public Const SID_TEXT2LINE As Short = 2001
    Public Const SID_HWBZSWAP As Short = 2002
    Public Const SID_HWBZCOPY As Short = 2003
    Public Const SID_HWBZADD As Short = 2004
    Public Const SID_HWBZINIT As Short = 2005
    Public Const SID_HWBZ2SWAP As Short = 2006
    Public Const SID_HWBZ2COPY As Short = 2007
    Public Const SID_HWBZ2ADD As Short = 2008
    Public Const SID_HWBZNADD As Short = 2009
    Public Const SID_COPYBLOCKWBZ As Short = 2010
    Public Const SID_WBZHWBZCOPY As Short = 2011
    Public Const SID_WBZHWBZADD As Short = 2012
    Public Const SID_SEARCHREFPOLYLINE As Short = 2015
    Public Const SID_SEARCHREFPACKAGE As Short = 2016
    Public Const SID_SEARCHREFPACKAGEDIM As Short = 2017
    Public Const SID_SEARCHREPACKAGELEADER As Short = 2018
    Public Const SID_SEARCHMASTERPOLYLINE As Short = 2019
    Public Const SID_SEARCHMASTERBLOCK As Short = 2020
    Public Const SID_SEARCHMASTERDIM As Short = 2021
    Public Const SID_SEARCHMASTERLEADER As Short = 2022
    Public Const SID_SEARCHNEWREFNO As Short = 2023
    Public Const SID_SEARCHNEWREFNOBLOCK As Short = 2024
    Public Const SID_SEARCHNEWREFNODIM As Short = 2025
    Public Const SID_SEARCHNEWREFNOLEADER As Short = 2026
    Public Const SID_MAKEREFPOLYLINE As Short = 2027
    Public Const SID_MAKEREFPACKAGE As Short = 2028
    Public Const SID_MAKEREFPACKAGEDIM As Short = 2029
    Public Const SID_MAKEREFPACKAGELEADER As Short = 2030
    Public Const SID_UPDATEREFERENCENO As Short = 2031
    Public Const SID_MAKEREFPACKAGEWBZ As Short = 2033
    Public Const SID_MAKEREFPACKAGEDIMWBZ As Short = 2034
    Public Const SID_MAKEREFPACKAGELEADERWBZ As Short = 2035
    Public Const SID_SETREFNO As Short = 2036
    Public Const SID_SETREFNOWBZ As Short = 2037
    Public Const SID_SETPREREDRAW As Short = 2040
    Public Const SID_SETPOSTREDRAW As Short = 2041
    Public Const SID_DRAWPREREDRAWDATA As Short = 2042
    Public Const SID_DRAWPOSTREDRAWDATA As Short = 2043
    Public Const SID_DRAWHWBZWDATA As Short = 2044
    Public Const SID_CHKMINMAX3DWBZ As Short = 2045
    Public Const SID_CHECKARCINPOLY As Short = 2046
    Public Const SID_CHECKPACKAGE2D3D As Short = 2047
    Public Const SID_IS2DPACKAGE As Short = 2048
    Public Const SID_IS3DPACKAGE As Short = 2049
    Public Const SID_IS2DOBJECT As Short = 2050
    Public Const SID_IS3DOBJECT As Short = 2051
    Public Const SID_REVERSEPOLYLINE As Short = 2052
    Public Const SID_REVERSEPOLYLINE2 As Short = 2053
    Public Const SID_REVERSEPOLYLINEWBZ As Short = 2054
    Public Const SID_MAKEPOLYARCTOPOLYLINE As Short = 2055
    Public Const SID_MAKEARCPOLYLINE As Short = 2056
    Public Const SID_MAKECIRCLEPOLYLINE As Short = 2057
    Public Const SID_UPDATEDIMNO As Short = 2058
    Public Const SID_UPDATEREFNO As Short = 2059
    Public Const SID_UPDATEREFNOBLOCK As Short = 2060
    Public Const SID_UPDATEREFNODIM As Short = 2061
    Public Const SID_UPDATEREFNOLEADER As Short = 2062
    Public Const SID_ISOPENED As Short = 2063
    Public Const SID_ISVISIBLEPOPUP As Short = 2064
    Public Const SID_SETVIEWSIZE As Short = 2065
    Public Const SID_STOREVIEWPREV As Short = 2066
    Public Const SID_VIEWPREVIOUS As Short = 2067
    Public Const SID_GETFONTPARAMETER As Short = 2068
    Public Const SID_ALLSELECT As Short = 2069
    Public Const SID_GETDRAWINDOWHANDLE As Short = 2071
    Public Const SID_SIMPLE3DTEST As Short = 3000
    Public Const SID_XY2XYZ As Short = 3001
    Public Const SID_REVTRANS As Short = 3002
    Public Const SID_ROTATEVIEWPOINT As Short = 3003
    Public Const SID_VIEWHIDESURFACE As Short = 3004
    Public Const SID_MOVEVIEWPOINT As Short = 3005
    ''' <summary>
    ''' The Windows path length limit of 260 characters, counting the terminating null. A buffer of
    ''' this size holds any standard path returned by the path calls below.
    ''' </summary>
    Public Const MAX_PATH As Short = 260

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until a ReDim sizes it, and UBound on it
    ''' throws before then. As module fields, these hold one copy for the whole process, with no
    ''' locking around access.
    ''' </summary>
    Public MpzRecords() As MPZ_tag
    ''' <summary>
    ''' As a module field, this starts at its type's default value: zeroed fields if MPZ_tag is a
    ''' structure, or Nothing if it is a class.
    ''' </summary>
    Public MpzCurrent As MPZ_tag
    ''' <summary>
    ''' Nothing until assigned. Len returns 0 for it, but calling .Length on it throws.
    ''' </summary>
    Public m_DraVersion As String

    '*******************************************************************************
    '*
    '*      windows api func decrarations
    '*
    '*
    '*******************************************************************************

    Public Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As Integer, ByVal hmod As Integer, ByVal dwThreadId As Integer) As Integer

    ''' <summary>
    ''' Removes a hook installed by SetWindowsHookEx, using the handle that call returned, and
    ''' returns nonzero on success. An installed hook keeps receiving calls until it is removed, so
    ''' every successful install needs exactly one matching unhook.
    ''' </summary>
    Public Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hHook As Integer) As Integer
    ''' <summary>
    ''' WH_MOUSE (7) is the SetWindowsHookEx id for a mouse hook. WM_NCLBUTTONDOWN (&amp;HA1) and
    ''' WM_NCRBUTTONDOWN (&amp;HA4) are the Windows messages for left and right presses over a
    ''' window's non-client area, such as the title bar.
    ''' </summary>
    Private Const WH_MOUSE As Integer = 7
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const WM_NCRBUTTONDOWN As Integer = &HA4
    ''' <summary>
    ''' Holds the hook handle between install and removal. SetWindowsHookEx returns 0 on failure, so
    ''' 0 here means there is no hook to remove.
    ''' </summary>
    Private hHookMouse As Integer
    ''' <summary>
    ''' A form reference held at module level. While the field refers to a form, that form object
    ''' stays reachable and cannot be collected.
    ''' </summary>
    Private hForm As Form


    ''' <summary>
    ''' Fills lpRect with the window's bounds in screen coordinates and returns nonzero on success.
    ''' RECT must lay out as four 32-bit integers in the order left, top, right, bottom, because the
    ''' native side writes those 16 bytes by position.
    ''' </summary>
    Public Declare Function GetWindowRect Lib "user32.dll" (ByVal hwnd As IntPtr, ByRef lpRect As RECT) As Integer


    ''' <summary>
    ''' Returns the handle of the active window attached to the calling thread's message queue, or 0
    ''' if there is none.
    ''' </summary>
    Public Declare Function GetActiveWindow Lib "user32" () As Integer
    ''' <summary>
    ''' Returns the previous value at nIndex, which must be kept in order to restore it, for example
    ''' after replacing the window procedure through GWL_WNDPROC. A return of 0 can mean either
    ''' failure or a previous value of 0.
    ''' </summary>
    Public Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer

    ''' <summary>
    ''' Reads the 32-bit value stored at nIndex, such as GWL_USERDATA (-21) or GWL_WNDPROC (-4).
    ''' </summary>
    Public Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    ''' <summary>
    ''' Plays a sound by name or file; uFlags combines the SND_ bits below with Or. For example,
    ''' SND_ASYNC Or SND_NODEFAULT = 3 returns at once and stays silent if the sound is not found.
    ''' SND_SYNC is 0, which is the same as passing no flags.
    ''' </summary>
    Public Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Private Const SND_SYNC As Integer = &H0
    Private Const SND_ASYNC As Integer = &H1
    Private Const SND_NODEFAULT As Integer = &H2
    Private Const SND_MEMORY As Integer = &H4
    Private Const SND_LOOP As Integer = &H8
    Private Const SND_NOSTOP As Integer = &H10
    ''' <summary>
    ''' Writes the cursor position in screen coordinates into the ByRef POINTAPI, which must hold
    ''' two 32-bit integers, x then y.
    ''' </summary>
    Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    ''' <summary>
    ''' Returns the system metric selected by nIndex, such as SM_CXFULLSCREEN (16).
    ''' </summary>
    Public Declare Function GetSystemMetrics Lib "user32" (ByVal nIndex As Integer) As Integer



    '*******************************************************************************
    '*
    '*      drago calling function
    '*
    '*
    '*******************************************************************************


    Private Declare Function ParseString32 Lib "DRAGEN12" Alias "ParseString" (
<MarshalAs(UnmanagedType.LPStr)> ByVal src As String, ByRef value As Double) As Integer

    ''' <summary>
    ''' Each native routine is declared twice, differing only in library and suffix, and Alias keeps
    ''' the exported name the same. A Declare loads its library on the first call, not when the
    ''' module loads, so a library that cannot load fails only when one of its declarations is first
    ''' called. Here the text is marshaled as an ANSI C string (LPStr), so characters outside the
    ''' system ANSI code page are replaced during conversion. The parsed number comes back through
    ''' value.
    ''' </summary>
    Private Declare Function ParseString64 Lib "DRAGEN1264" Alias "ParseString" (
<MarshalAs(UnmanagedType.LPStr)> ByVal src As String, ByRef value As Double) As Integer


    ''' <summary>
    ''' Takes a difference pair dx, dy and returns a Double. As with every pair here, both
    ''' declarations share this signature.
    ''' </summary>
    Private Declare Function SubKakudo32 Lib "DRAGEN12" Alias "SubKakudo" (ByVal dx As Double, ByVal dy As Double) As Double

    Private Declare Function SubKakudo64 Lib "DRAGEN1264" Alias "SubKakudo" (ByVal dx As Double, ByVal dy As Double) As Double


    ''' <summary>
    ''' Has the same parameters as SubKakudo but is a separate export, so choosing between them
    ''' depends on the Alias, not on the suffix.
    ''' </summary>
    Private Declare Function SubKakudoD32 Lib "DRAGEN12" Alias "SubKakudoD" (ByVal dx As Double, ByVal dy As Double) As Double

    Private Declare Function SubKakudoD64 Lib "DRAGEN1264" Alias "SubKakudoD" (ByVal dx As Double, ByVal dy As Double) As Double


    ''' <summary>
    ''' a is ByRef, so the native routine gets the caller's variable by address and may change it as
    ''' well as returning a Double. Pass a copy if the original value must be kept.
    ''' </summary>
    Private Declare Function NormalizeDegree32 Lib "DRAGEN12" Alias "NormalizeDegree" (ByRef a As Double) As Double

    Private Declare Function NormalizeDegree64 Lib "DRAGEN1264" Alias "NormalizeDegree" (ByRef a As Double) As Double


    ''' <summary>
    ''' All three components are ByRef, so the vector is changed in place and nothing is returned.
    ''' Pass variables, not expressions: Visual Basic gives a ByRef expression a temporary, and the
    ''' change is lost.
    ''' </summary>
    Private Declare Sub NormalizeVector32 Lib "DRAGEN12" Alias "NormalizeVector" (ByRef x As Double, ByRef y As Double, ByRef z As Double)

    Private Declare Sub NormalizeVector64 Lib "DRAGEN1264" Alias "NormalizeVector" (ByRef x As Double, ByRef y As Double, ByRef z As Double)


    ''' <summary>
    ''' di is In/Out, so the marshaler copies the native writes back into it. The native side sees
    ''' only a pointer, not the array's length, so di must already hold at least n_val elements.
    ''' </summary>
    Private Declare Sub GetVal32 Lib "DRAGEN12" Alias "GetVal" (<MarshalAs(UnmanagedType.LPStr)> ByVal str_Renamed As String, <[In](), Out()> ByVal di As Double(), ByVal n_val As Integer)

    Private Declare Sub GetVal64 Lib "DRAGEN1264" Alias "GetVal" (<MarshalAs(UnmanagedType.LPStr)> ByVal str_Renamed As String, <[In](), Out()> ByVal di As Double(), ByVal n_val As Integer)


    ''' <summary>
    ''' Takes two segments as eight coordinates, (x1,y1)-(x2,y2) and (x3,y3)-(x4,y4), and returns an
    ''' Integer.
    ''' </summary>
    Private Declare Function Parallel32 Lib "DRAGEN12" Alias "Parallel" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double) As Integer

    Private Declare Function Parallel64 Lib "DRAGEN1264" Alias "Parallel" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double) As Integer


    ''' <summary>
    ''' Takes a point (x0,y0) and a line through (x1,y1) and (x2,y2); the resulting point comes back
    ''' through the ByRef x and y.
    ''' </summary>
    Private Declare Function GetPerpend32 Lib "DRAGEN12" Alias "GetPerpend" (ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef x As Double, ByRef y As Double) As Integer

    Private Declare Function GetPerpend64 Lib "DRAGEN1264" Alias "GetPerpend" (ByVal x0 As Double, ByVal y0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef x As Double, ByRef y As Double) As Integer


    ''' <summary>
    ''' Returns a Short, while Parallel and GetPerpend return Integer; the point comes back through
    ''' x and y.
    ''' </summary>
    Private Declare Function GetIntersection32 Lib "DRAGEN12" Alias "GetIntersection" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByRef x As Double, ByRef y As Double) As Short

    Private Declare Function GetIntersection64 Lib "DRAGEN1264" Alias "GetIntersection" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByRef x As Double, ByRef y As Double) As Short


    ''' <summary>
    ''' The circle-line form writes up to two points through rx1, ry1 and rx2, ry2, and returns a
    ''' Short.
    ''' </summary>
    Private Declare Function GetInterCircleLine32 Lib "DRAGEN12" Alias "GetInterCircleLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal r0 As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterCircleLine64 Lib "DRAGEN1264" Alias "GetInterCircleLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal r0 As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' The segment form has exactly the parameters of the line form above, so the two are told
    ''' apart only by the export name.
    ''' </summary>
    Private Declare Function GetInterCircleSegment32 Lib "DRAGEN12" Alias "GetInterCircleSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal r0 As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterCircleSegment64 Lib "DRAGEN1264" Alias "GetInterCircleSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal r0 As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' The arc forms insert the start and end values s and e after the radius. Otherwise they keep
    ''' the circle layout, with two output points.
    ''' </summary>
    Private Declare Function GetInterArcLine32 Lib "DRAGEN12" Alias "GetInterArcLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterArcLine64 Lib "DRAGEN1264" Alias "GetInterArcLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    Private Declare Function GetInterArcSegment32 Lib "DRAGEN12" Alias "GetInterArcSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterArcSegment64 Lib "DRAGEN1264" Alias "GetInterArcSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' The two-curve forms pass the first curve's centre, radius and, for an arc, s and e, then the
    ''' same for the second curve, followed by two output points.
    ''' </summary>
    Private Declare Function GetInterArcArc32 Lib "DRAGEN12" Alias "GetInterArcArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterArcArc64 Lib "DRAGEN1264" Alias "GetInterArcArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    Private Declare Function GetInterCircleArc32 Lib "DRAGEN12" Alias "GetInterCircleArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterCircleArc64 Lib "DRAGEN1264" Alias "GetInterCircleArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' The circle-circle form has no s or e for either curve, so it takes six inputs before the
    ''' four outputs.
    ''' </summary>
    Private Declare Function GetInterCircleCircle32 Lib "DRAGEN12" Alias "GetInterCircleCircle" (ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterCircleCircle64 Lib "DRAGEN1264" Alias "GetInterCircleCircle" (ByVal x1 As Double, ByVal y1 As Double, ByVal r1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' The 3D forms add a z after every x and y. Parallel grows from 8 to 12 parameters, GetPerpend
    ''' from 8 to 12, and GetIntersection from 10 to 15. All three return Integer, whereas the 2D
    ''' GetIntersection returns Short.
    ''' </summary>
    Private Declare Function Parallel332 Lib "DRAGEN12" Alias "Parallel3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal z4 As Double) As Integer

    Private Declare Function Parallel364 Lib "DRAGEN1264" Alias "Parallel3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal z4 As Double) As Integer


    Private Declare Function GetPerpend332 Lib "DRAGEN12" Alias "GetPerpend3" (ByVal x0 As Double, ByVal y0 As Double, ByVal z0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

    Private Declare Function GetPerpend364 Lib "DRAGEN1264" Alias "GetPerpend3" (ByVal x0 As Double, ByVal y0 As Double, ByVal z0 As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer


    Private Declare Function GetIntersection332 Lib "DRAGEN12" Alias "GetIntersection3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal z4 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

    Private Declare Function GetIntersection364 Lib "DRAGEN1264" Alias "GetIntersection3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal z4 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer


    ''' <summary>
    ''' Takes the start s, end e and a value d, and returns an Integer.
    ''' </summary>
    Private Declare Function OnArcCheck32 Lib "DRAGEN12" Alias "OnArcCheck" (ByVal s As Double, ByVal e As Double, ByVal d As Double) As Integer

    Private Declare Function OnArcCheck64 Lib "DRAGEN1264" Alias "OnArcCheck" (ByVal s As Double, ByVal e As Double, ByVal d As Double) As Integer


    ''' <summary>
    ''' Takes its bounds in the order x1, x2, y1, y2, not x1, y1, x2, y2 as most declarations here
    ''' do, so arguments must be passed in that order.
    ''' </summary>
    Private Declare Function ClipCode32 Lib "DRAGEN12" Alias "ClipCode" (ByVal x As Double, ByVal y As Double, ByVal x1 As Double, ByVal x2 As Double, ByVal y1 As Double, ByVal y2 As Double) As Short

    Private Declare Function ClipCode64 Lib "DRAGEN1264" Alias "ClipCode" (ByVal x As Double, ByVal y As Double, ByVal x1 As Double, ByVal x2 As Double, ByVal y1 As Double, ByVal y2 As Double) As Short


    ''' <summary>
    ''' Takes a Short nType and returns nothing.
    ''' </summary>
    Private Declare Sub DraBeep32 Lib "DRAGEN12" Alias "DraBeep" (ByVal nType As Short)

    Private Declare Sub DraBeep64 Lib "DRAGEN1264" Alias "DraBeep" (ByVal nType As Short)


    ''' <summary>
    ''' The minmax routines all end with the same six ByRef bounds in the same order: xmin, ymin,
    ''' zmin, xmax, ymax, zmax. One set of six variables can therefore be threaded through
    ''' ClearMinmax and any number of these calls. Because the bounds are ByRef, each call can read
    ''' and write the caller's variables.
    ''' </summary>
    Private Declare Sub SetMinmaxXYZ32 Lib "DRAGEN12" Alias "SetMinmaxXYZ" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub SetMinmaxXYZ64 Lib "DRAGEN1264" Alias "SetMinmaxXYZ" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    Private Declare Sub GetMinmaxPoint32 Lib "DRAGEN12" Alias "GetMinmaxPoint" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxPoint64 Lib "DRAGEN1264" Alias "GetMinmaxPoint" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    ''' <summary>
    ''' The 2D shape forms place takasa and atumi after the shape's own values and before the six
    ''' bounds.
    ''' </summary>
    Private Declare Sub GetMinmaxLine32 Lib "DRAGEN12" Alias "GetMinmaxLine" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxLine64 Lib "DRAGEN1264" Alias "GetMinmaxLine" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    Private Declare Sub GetMinmaxCircle32 Lib "DRAGEN12" Alias "GetMinmaxCircle" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxCircle64 Lib "DRAGEN1264" Alias "GetMinmaxCircle" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    Private Declare Sub GetMinmaxArc32 Lib "DRAGEN12" Alias "GetMinmaxArc" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal q1 As Double, ByVal q2 As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxArc64 Lib "DRAGEN1264" Alias "GetMinmaxArc" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal q1 As Double, ByVal q2 As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    ''' <summary>
    ''' Takes the text as an ANSI C string, then the position, size and spacing values, with genten
    ''' as a Short last before the outputs.
    ''' </summary>
    Private Declare Sub GetMinmaxText32 Lib "DRAGEN12" Alias "GetMinmaxText" (<MarshalAs(UnmanagedType.LPStr)> ByVal text As String, ByVal xo As Double, ByVal yo As Double, ByVal h As Double, ByVal takasa As Double, ByVal haba As Double, ByVal kankaku As Double, ByVal pitch As Double, ByVal kaiten As Double, ByVal genten As Short, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxText64 Lib "DRAGEN1264" Alias "GetMinmaxText" (<MarshalAs(UnmanagedType.LPStr)> ByVal text As String, ByVal xo As Double, ByVal yo As Double, ByVal h As Double, ByVal takasa As Double, ByVal haba As Double, ByVal kankaku As Double, ByVal pitch As Double, ByVal kaiten As Double, ByVal genten As Short, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    ''' <summary>
    ''' GetMinmaxRectItem and GetMinmax3DLine take no takasa or atumi; the 3D line passes a z for
    ''' each end instead.
    ''' </summary>
    Private Declare Sub GetMinmaxRectItem32 Lib "DRAGEN12" Alias "GetMinmaxRectItem" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxRectItem64 Lib "DRAGEN1264" Alias "GetMinmaxRectItem" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    Private Declare Sub GetMinmax3DLine32 Lib "DRAGEN12" Alias "GetMinmax3DLine" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmax3DLine64 Lib "DRAGEN1264" Alias "GetMinmax3DLine" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    ''' <summary>
    ''' Takes only the six bounds, in the same order as every other minmax call.
    ''' </summary>
    Private Declare Sub ClearMinmax32 Lib "DRAGEN12" Alias "ClearMinmax" (ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub ClearMinmax64 Lib "DRAGEN1264" Alias "ClearMinmax" (ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    ''' <summary>
    ''' The text has no MarshalAs, but a Declare without Ansi, Unicode or Auto defaults to ANSI, so
    ''' it is marshaled like the LPStr text of GetMinmaxText. x and y are In/Out and must be sized
    ''' by the caller, since the native side cannot see their length.
    ''' </summary>
    Private Declare Sub GetTextCorner32 Lib "DRAGEN12" Alias "GetTextCorner" (ByVal text As String, ByVal xo As Double, ByVal yo As Double, ByVal h As Double, ByVal takasa As Double, ByVal haba As Double, ByVal kankaku As Double, ByVal pitch As Double, ByVal kaiten As Double, ByVal genten As Short, <[In](), Out()> ByVal x As Double(), <[In](), Out()> ByVal y As Double())

    Private Declare Sub GetTextCorner64 Lib "DRAGEN1264" Alias "GetTextCorner" (ByVal text As String, ByVal xo As Double, ByVal yo As Double, ByVal h As Double, ByVal takasa As Double, ByVal haba As Double, ByVal kankaku As Double, ByVal pitch As Double, ByVal kaiten As Double, ByVal genten As Short, <[In](), Out()> ByVal x As Double(), <[In](), Out()> ByVal y As Double())


    ''' <summary>
    ''' s is a StringBuilder buffer. The marshaler hands the native side a buffer of its current
    ''' Capacity, which the native side cannot grow, so Capacity must be large enough before the
    ''' call.
    ''' </summary>
    Private Declare Sub DoubleToString32 Lib "DRAGEN12" Alias "DoubleToString" (ByVal a As Double, <MarshalAs(UnmanagedType.LPStr)> ByVal s As System.Text.StringBuilder, ByVal nPoint As Integer)

    Private Declare Sub DoubleToString64 Lib "DRAGEN1264" Alias "DoubleToString" (ByVal a As Double, <MarshalAs(UnmanagedType.LPStr)> ByVal s As System.Text.StringBuilder, ByVal nPoint As Integer)


    ''' <summary>
    ''' Only the second array is In/Out, so only it is copied back to the caller; the first is
    ''' passed as input.
    ''' </summary>
    Private Declare Sub MSBinToIEEE32 Lib "DRAGEN12" Alias "MSBinToIEEE" (ByVal msbin As Single(), <[In](), Out()> ByVal ieee As Single())

    Private Declare Sub MSBinToIEEE64 Lib "DRAGEN1264" Alias "MSBinToIEEE" (ByVal msbin As Single(), <[In](), Out()> ByVal ieee As Single())


    Private Declare Sub IEEEToMSBin32 Lib "DRAGEN12" Alias "IEEEToMSBin" (ByVal ieee As Single(), <[In](), Out()> ByVal msbin As Single())

    Private Declare Sub IEEEToMSBin64 Lib "DRAGEN1264" Alias "IEEEToMSBin" (ByVal ieee As Single(), <[In](), Out()> ByVal msbin As Single())


    ''' <summary>
    ''' Takes a Short array and returns a Double; the native side sees only a pointer, not the
    ''' array's length.
    ''' </summary>
    Private Declare Function GetLTypeDefLength32 Lib "DRAGEN12" Alias "GetLTypeDefLength" (ByVal pDef As Short()) As Double

    Private Declare Function GetLTypeDefLength64 Lib "DRAGEN1264" Alias "GetLTypeDefLength" (ByVal pDef As Short()) As Double


    ''' <summary>
    ''' Takes a centre, radius r and value d, and writes one point to x and y.
    ''' </summary>
    Private Declare Sub GetArcPoint32 Lib "DRAGEN12" Alias "GetArcPoint" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal d As Double, ByRef x As Double, ByRef y As Double)

    Private Declare Sub GetArcPoint64 Lib "DRAGEN1264" Alias "GetArcPoint" (ByVal x0 As Double, ByVal y0 As Double, ByVal r As Double, ByVal d As Double, ByRef x As Double, ByRef y As Double)


    ''' <summary>
    ''' Both take and return packed Integer colors: XorPALETTERGB takes two and MakePALETTERGB takes
    ''' one.
    ''' </summary>
    Private Declare Function XorPALETTERGB32 Lib "DRAGEN12" Alias "XorPALETTERGB" (ByVal a As Integer, ByVal b As Integer) As Integer

    Private Declare Function XorPALETTERGB64 Lib "DRAGEN1264" Alias "XorPALETTERGB" (ByVal a As Integer, ByVal b As Integer) As Integer


    Private Declare Function MakePALETTERGB32 Lib "DRAGEN12" Alias "MakePALETTERGB" (ByVal a As Integer) As Integer

    Private Declare Function MakePALETTERGB64 Lib "DRAGEN1264" Alias "MakePALETTERGB" (ByVal a As Integer) As Integer


    ''' <summary>
    ''' The curve routines take control points and a parameter T and write one point to x and y.
    ''' GetSpline2Point takes three points; GetSpline3Point and GetBezierPoint take four.
    ''' </summary>
    Private Declare Sub GetSpline2Point32 Lib "DRAGEN12" Alias "GetSpline2Point" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)

    Private Declare Sub GetSpline2Point64 Lib "DRAGEN1264" Alias "GetSpline2Point" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)


    Private Declare Sub GetSpline3Point32 Lib "DRAGEN12" Alias "GetSpline3Point" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)

    Private Declare Sub GetSpline3Point64 Lib "DRAGEN1264" Alias "GetSpline3Point" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)


    Private Declare Sub GetBezierPoint32 Lib "DRAGEN12" Alias "GetBezierPoint" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)

    Private Declare Sub GetBezierPoint64 Lib "DRAGEN1264" Alias "GetBezierPoint" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal x4 As Double, ByVal y4 As Double, ByVal T As Double, ByRef x As Double, ByRef y As Double)


    ''' <summary>
    ''' swap is a ByRef Boolean, which a Declare marshals by default as a 4-byte Win32 BOOL, so the
    ''' native side must use a 4-byte integer for it. GetArcVal2 below passes its bSwap as an
    ''' Integer instead.
    ''' </summary>
    Private Declare Function CalcCenterArc32 Lib "DRAGEN12" Alias "CalcCenterArc" (ByVal x0 As Double, ByVal y0 As Double, ByVal xd As Double, ByVal yd As Double, ByVal x1 As Double, ByVal y1 As Double, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef swap As Boolean) As Integer

    Private Declare Function CalcCenterArc64 Lib "DRAGEN1264" Alias "CalcCenterArc" (ByVal x0 As Double, ByVal y0 As Double, ByVal xd As Double, ByVal yd As Double, ByVal x1 As Double, ByVal y1 As Double, ByRef x As Double, ByRef y As Double, ByRef r As Double, ByRef s As Double, ByRef e As Double, ByRef swap As Boolean) As Integer


    ''' <summary>
    ''' Takes three points and writes x0, y0, r0, s0 and e0. GetArcVal2 has the same layout with
    ''' bSwap added at the end.
    ''' </summary>
    Private Declare Function GetArcVal32 Lib "DRAGEN12" Alias "GetArcVal" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef s0 As Double, ByRef e0 As Double) As Integer

    Private Declare Function GetArcVal64 Lib "DRAGEN1264" Alias "GetArcVal" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef s0 As Double, ByRef e0 As Double) As Integer


    ''' <summary>
    ''' Takes a centre, rr and angle, and writes one point into x1 and y1.
    ''' </summary>
    Private Declare Sub GetAnglePosition32 Lib "DRAGEN12" Alias "GetAnglePosition" (ByVal x0 As Double, ByVal y0 As Double, ByVal rr As Double, ByVal angle As Double, ByRef x1 As Double, ByRef y1 As Double)

    Private Declare Sub GetAnglePosition64 Lib "DRAGEN1264" Alias "GetAnglePosition" (ByVal x0 As Double, ByVal y0 As Double, ByVal rr As Double, ByVal angle As Double, ByRef x1 As Double, ByRef y1 As Double)


    ''' <summary>
    ''' The first StringBuilder is ANSI by the Declare default and the second by its explicit LPStr,
    ''' so both cross as ANSI buffers. Any buffer the native side writes into needs enough Capacity
    ''' set before the call.
    ''' </summary>
    Private Declare Function HanToZen32 Lib "DRAGEN12" Alias "HanToZen" (ByVal strlwr As System.Text.StringBuilder, <MarshalAs(UnmanagedType.LPStr)> ByVal strupr As System.Text.StringBuilder) As Integer

    Private Declare Function HanToZen64 Lib "DRAGEN1264" Alias "HanToZen" (ByVal strlwr As System.Text.StringBuilder, <MarshalAs(UnmanagedType.LPStr)> ByVal strupr As System.Text.StringBuilder) As Integer


    ''' <summary>
    ''' Both StringBuilder arguments cross as ANSI buffers. Their Capacity is all the room the
    ''' native side has, so set it before the call.
    ''' </summary>
    Private Declare Function GetProductVersion32 Lib "DRAGEN12" Alias "GetProductVersion" (ByVal Path As System.Text.StringBuilder, <MarshalAs(UnmanagedType.LPStr)> ByVal Version As System.Text.StringBuilder) As Integer

    Private Declare Function GetProductVersion64 Lib "DRAGEN1264" Alias "GetProductVersion" (ByVal Path As System.Text.StringBuilder, <MarshalAs(UnmanagedType.LPStr)> ByVal Version As System.Text.StringBuilder) As Integer


    ''' <summary>
    ''' x, y and z are changed in place; the remaining ByVal values give a centre xo, yo, zo, a
    ''' direction nx, ny, nz and an angle.
    ''' </summary>
    Private Declare Sub RotateXYZ32 Lib "DRAGEN12" Alias "RotateXYZ" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal xo As Double, ByVal yo As Double, ByVal zo As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double, ByVal angle As Double)

    Private Declare Sub RotateXYZ64 Lib "DRAGEN1264" Alias "RotateXYZ" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal xo As Double, ByVal yo As Double, ByVal zo As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double, ByVal angle As Double)


    ''' <summary>
    ''' x1 and y1 carry nvtx1 input points. x2 and y2 are In/Out, so the caller must allocate them
    ''' large enough for every point the native side writes; the count written comes back in nvtx2.
    ''' bClose is an Integer, not a Boolean.
    ''' </summary>
    Private Declare Function CalcSpline3Frame32 Lib "DRAGEN12" Alias "CalcSpline3Frame" (ByVal nvtx1 As Integer, ByVal x1 As Double(), ByVal y1 As Double(), ByVal bClose As Integer, ByRef nvtx2 As Integer, <[In](), Out()> ByVal x2 As Double(), <[In](), Out()> ByVal y2 As Double(), ByVal roff As Double) As Integer

    Private Declare Function CalcSpline3Frame64 Lib "DRAGEN1264" Alias "CalcSpline3Frame" (ByVal nvtx1 As Integer, ByVal x1 As Double(), ByVal y1 As Double(), ByVal bClose As Integer, ByRef nvtx2 As Integer, <[In](), Out()> ByVal x2 As Double(), <[In](), Out()> ByVal y2 As Double(), ByVal roff As Double) As Integer


    Private Declare Function GetArcVal232 Lib "DRAGEN12" Alias "GetArcVal2" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef s0 As Double, ByRef e0 As Double, ByRef bSwap As Integer) As Integer

    Private Declare Function GetArcVal264 Lib "DRAGEN1264" Alias "GetArcVal2" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByRef x0 As Double, ByRef y0 As Double, ByRef r0 As Double, ByRef s0 As Double, ByRef e0 As Double, ByRef bSwap As Integer) As Integer


    ''' <summary>
    ''' Takes nvtx1 points in three parallel arrays, each at least nvtx1 long, and writes nx, ny and
    ''' nz. GetNormalVector3 below takes exactly three points instead.
    ''' </summary>
    Private Declare Function GetNormalVector32 Lib "DRAGEN12" Alias "GetNormalVector" (ByVal nvtx1 As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double(), ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer

    Private Declare Function GetNormalVector64 Lib "DRAGEN1264" Alias "GetNormalVector" (ByVal nvtx1 As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double(), ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer


    Private Declare Function GetNormalVector332 Lib "DRAGEN12" Alias "GetNormalVector3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer

    Private Declare Function GetNormalVector364 Lib "DRAGEN1264" Alias "GetNormalVector3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal z3 As Double, ByRef nx As Double, ByRef ny As Double, ByRef nz As Double) As Integer


    ''' <summary>
    ''' All three arrays are In/Out and reordered in place, so the native changes are copied back.
    ''' Each array must hold at least nvtx elements.
    ''' </summary>
    Private Declare Function ReversePolyline32 Lib "DRAGEN12" Alias "ReversePolyline" (ByVal nvtx As Integer, <[In](), Out()> ByVal x As Double(), <[In](), Out()> ByVal y As Double(), <[In](), Out()> ByVal z As Double()) As Integer

    Private Declare Function ReversePolyline64 Lib "DRAGEN1264" Alias "ReversePolyline" (ByVal nvtx As Integer, <[In](), Out()> ByVal x As Double(), <[In](), Out()> ByVal y As Double(), <[In](), Out()> ByVal z As Double()) As Integer


    ''' <summary>
    ''' Inside returns Integer, while Inside2 further down adds a Boolean bXY and returns Short, so
    ''' switching between them changes the result type.
    ''' </summary>
    Private Declare Function Inside32 Lib "DRAGEN12" Alias "Inside" (ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nvtx As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double()) As Integer

    Private Declare Function Inside64 Lib "DRAGEN1264" Alias "Inside" (ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nvtx As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double()) As Integer


    ''' <summary>
    ''' Projection, rotation and reverse rotation share one layout: the point is ByRef and changed
    ''' in place, followed by a plane point px, py, pz and a normal nx, ny, nz.
    ''' </summary>
    Private Declare Function ProjectXYZtoPlane32 Lib "DRAGEN12" Alias "ProjectXYZtoPlane" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer

    Private Declare Function ProjectXYZtoPlane64 Lib "DRAGEN1264" Alias "ProjectXYZtoPlane" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer


    Private Declare Function RotateXYZtoPlane32 Lib "DRAGEN12" Alias "RotateXYZtoPlane" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer

    Private Declare Function RotateXYZtoPlane64 Lib "DRAGEN1264" Alias "RotateXYZtoPlane" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer


    Private Declare Function RevRotateXYZtoPlane32 Lib "DRAGEN12" Alias "RevRotateXYZtoPlane" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer

    Private Declare Function RevRotateXYZtoPlane64 Lib "DRAGEN1264" Alias "RevRotateXYZtoPlane" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nx As Double, ByVal ny As Double, ByVal nz As Double) As Integer


    ''' <summary>
    ''' The distance and angle routines take every point and vector ByVal and return a Double, so
    ''' none of them changes its arguments.
    ''' </summary>
    Private Declare Function GetDistancePointToLine32 Lib "DRAGEN12" Alias "GetDistancePointToLine" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double) As Double

    Private Declare Function GetDistancePointToLine64 Lib "DRAGEN1264" Alias "GetDistancePointToLine" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double) As Double


    Private Declare Function GetDistance2Lines32 Lib "DRAGEN12" Alias "GetDistance2Lines" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double

    Private Declare Function GetDistance2Lines64 Lib "DRAGEN1264" Alias "GetDistance2Lines" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double


    Private Declare Function GetAngle2Vectors32 Lib "DRAGEN12" Alias "GetAngle2Vectors" (ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double

    Private Declare Function GetAngle2Vectors64 Lib "DRAGEN1264" Alias "GetAngle2Vectors" (ByVal vx1 As Double, ByVal vy1 As Double, ByVal vz1 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double


    Private Declare Function GetDistancePointToPlane32 Lib "DRAGEN12" Alias "GetDistancePointToPlane" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double) As Double

    Private Declare Function GetDistancePointToPlane64 Lib "DRAGEN1264" Alias "GetDistancePointToPlane" (ByVal x As Double, ByVal y As Double, ByVal z As Double, ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double) As Double


    Private Declare Function GetAngleLineToPlane32 Lib "DRAGEN12" Alias "GetAngleLineToPlane" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double

    Private Declare Function GetAngleLineToPlane64 Lib "DRAGEN1264" Alias "GetAngleLineToPlane" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double) As Double


    Private Declare Function GetAngle2Planes32 Lib "DRAGEN12" Alias "GetAngle2Planes" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double) As Double

    Private Declare Function GetAngle2Planes64 Lib "DRAGEN1264" Alias "GetAngle2Planes" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double) As Double


    ''' <summary>
    ''' The plane intersection routines return an Integer and write their result point, or point and
    ''' direction, through the trailing ByRef parameters.
    ''' </summary>
    Private Declare Function GetIntersectionPointLineToPlane32 Lib "DRAGEN12" Alias "GetIntersectionPointLineToPlane" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

    Private Declare Function GetIntersectionPointLineToPlane64 Lib "DRAGEN1264" Alias "GetIntersectionPointLineToPlane" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal vx2 As Double, ByVal vy2 As Double, ByVal vz2 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer


    Private Declare Function GetIntersectionPoint3Planes32 Lib "DRAGEN12" Alias "GetIntersectionPoint3Planes" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double, ByVal px3 As Double, ByVal py3 As Double, ByVal pz3 As Double, ByVal nx3 As Double, ByVal ny3 As Double, ByVal nz3 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer

    Private Declare Function GetIntersectionPoint3Planes64 Lib "DRAGEN1264" Alias "GetIntersectionPoint3Planes" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double, ByVal px3 As Double, ByVal py3 As Double, ByVal pz3 As Double, ByVal nx3 As Double, ByVal ny3 As Double, ByVal nz3 As Double, ByRef x As Double, ByRef y As Double, ByRef z As Double) As Integer


    Private Declare Function GetIntersectionLine2Planes32 Lib "DRAGEN12" Alias "GetIntersectionLine2Planes" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef vx As Double, ByRef vy As Double, ByRef vz As Double) As Integer

    Private Declare Function GetIntersectionLine2Planes64 Lib "DRAGEN1264" Alias "GetIntersectionLine2Planes" (ByVal px1 As Double, ByVal py1 As Double, ByVal pz1 As Double, ByVal nx1 As Double, ByVal ny1 As Double, ByVal nz1 As Double, ByVal px2 As Double, ByVal py2 As Double, ByVal pz2 As Double, ByVal nx2 As Double, ByVal ny2 As Double, ByVal nz2 As Double, ByRef px As Double, ByRef py As Double, ByRef pz As Double, ByRef vx As Double, ByRef vy As Double, ByRef vz As Double) As Integer


    ''' <summary>
    ''' The 2D inner and outer products both take two vectors ByVal and return a Double.
    ''' </summary>
    Private Declare Function InnerProduct232 Lib "DRAGEN12" Alias "InnerProduct2" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double

    Private Declare Function InnerProduct264 Lib "DRAGEN1264" Alias "InnerProduct2" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double


    Private Declare Function OuterProduct232 Lib "DRAGEN12" Alias "OuterProduct2" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double

    Private Declare Function OuterProduct264 Lib "DRAGEN1264" Alias "OuterProduct2" (ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double) As Double


    Private Declare Function InnerProduct332 Lib "DRAGEN12" Alias "InnerProduct3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As Double

    Private Declare Function InnerProduct364 Lib "DRAGEN1264" Alias "InnerProduct3" (ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double) As Double


    ''' <summary>
    ''' Unlike the other products, OuterProduct3 is a Sub. Its result vector comes first, in the
    ''' ByRef x, y and z, ahead of the two input vectors.
    ''' </summary>
    Private Declare Sub OuterProduct332 Lib "DRAGEN12" Alias "OuterProduct3" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)

    Private Declare Sub OuterProduct364 Lib "DRAGEN1264" Alias "OuterProduct3" (ByRef x As Double, ByRef y As Double, ByRef z As Double, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)


    ''' <summary>
    ''' Vector lengths for two and three components, returned as Double.
    ''' </summary>
    Private Declare Function GetVectorLength232 Lib "DRAGEN12" Alias "GetVectorLength2" (ByVal x As Double, ByVal y As Double) As Double

    Private Declare Function GetVectorLength264 Lib "DRAGEN1264" Alias "GetVectorLength2" (ByVal x As Double, ByVal y As Double) As Double


    Private Declare Function GetVectorLength332 Lib "DRAGEN12" Alias "GetVectorLength3" (ByVal x As Double, ByVal y As Double, ByVal z As Double) As Double

    Private Declare Function GetVectorLength364 Lib "DRAGEN1264" Alias "GetVectorLength3" (ByVal x As Double, ByVal y As Double, ByVal z As Double) As Double


    ''' <summary>
    ''' Takes and returns a packed Integer color.
    ''' </summary>
    Private Declare Function GrayScaleRGB32 Lib "DRAGEN12" Alias "GrayScaleRGB" (ByVal rgb_Renamed As Integer) As Integer

    Private Declare Function GrayScaleRGB64 Lib "DRAGEN1264" Alias "GrayScaleRGB" (ByVal rgb_Renamed As Integer) As Integer


    ''' <summary>
    ''' The ellipse forms pass a centre x0, y0, two radii rx, ry and an angle where the circle forms
    ''' pass one radius. The line and segment forms write two points.
    ''' </summary>
    Private Declare Function GetInterEllipseLine32 Lib "DRAGEN12" Alias "GetInterEllipseLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterEllipseLine64 Lib "DRAGEN1264" Alias "GetInterEllipseLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    Private Declare Function GetInterEllipseSegment32 Lib "DRAGEN12" Alias "GetInterEllipseSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterEllipseSegment64 Lib "DRAGEN1264" Alias "GetInterEllipseSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    Private Declare Function GetInterEArcLine32 Lib "DRAGEN12" Alias "GetInterEArcLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterEArcLine64 Lib "DRAGEN1264" Alias "GetInterEArcLine" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    Private Declare Function GetInterEArcSegment32 Lib "DRAGEN12" Alias "GetInterEArcSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetInterEArcSegment64 Lib "DRAGEN1264" Alias "GetInterEArcSegment" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double,
    ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' Forms that pair an ellipse or elliptical arc with another curve write up to four points,
    ''' through ix0, iy0 to ix3, iy3, so all eight ByRef outputs must be supplied.
    ''' </summary>
    Private Declare Function GetInterEllipseCircle32 Lib "DRAGEN12" Alias "GetInterEllipseCircle" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEllipseCircle64 Lib "DRAGEN1264" Alias "GetInterEllipseCircle" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetInterEllipseArc32 Lib "DRAGEN12" Alias "GetInterEllipseArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEllipseArc64 Lib "DRAGEN1264" Alias "GetInterEllipseArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetInterEllipseEllipse32 Lib "DRAGEN12" Alias "GetInterEllipseEllipse" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEllipseEllipse64 Lib "DRAGEN1264" Alias "GetInterEllipseEllipse" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetInterEllipseEArc32 Lib "DRAGEN12" Alias "GetInterEllipseEArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEllipseEArc64 Lib "DRAGEN1264" Alias "GetInterEllipseEArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetInterEArcCircle32 Lib "DRAGEN12" Alias "GetInterEArcCircle" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEArcCircle64 Lib "DRAGEN1264" Alias "GetInterEArcCircle" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetInterEArcArc32 Lib "DRAGEN12" Alias "GetInterEArcArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEArcArc64 Lib "DRAGEN1264" Alias "GetInterEArcArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal r2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetInterEArcEArc32 Lib "DRAGEN12" Alias "GetInterEArcEArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetInterEArcEArc64 Lib "DRAGEN1264" Alias "GetInterEArcEArc" (ByVal x1 As Double, ByVal y1 As Double, ByVal rx1 As Double, ByVal ry1 As Double, ByVal angle1 As Double, ByVal s1 As Double, ByVal e1 As Double,
    ByVal x2 As Double, ByVal y2 As Double, ByVal rx2 As Double, ByVal ry2 As Double, ByVal angle2 As Double, ByVal s2 As Double, ByVal e2 As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    ''' <summary>
    ''' GetPerpendEllipse and GetPerpendEArc also write four points, while GetTangentEllipse below
    ''' writes two.
    ''' </summary>
    Private Declare Function GetPerpendEllipse32 Lib "DRAGEN12" Alias "GetPerpendEllipse" (ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetPerpendEllipse64 Lib "DRAGEN1264" Alias "GetPerpendEllipse" (ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetPerpendEArc32 Lib "DRAGEN12" Alias "GetPerpendEArc" (ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short

    Private Declare Function GetPerpendEArc64 Lib "DRAGEN1264" Alias "GetPerpendEArc" (ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal s As Double, ByVal e As Double,
    ByRef ix0 As Double, ByRef iy0 As Double, ByRef ix1 As Double, ByRef iy1 As Double, ByRef ix2 As Double, ByRef iy2 As Double, ByRef ix3 As Double, ByRef iy3 As Double) As Short


    Private Declare Function GetTangentEllipse32 Lib "DRAGEN12" Alias "GetTangentEllipse" (ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short

    Private Declare Function GetTangentEllipse64 Lib "DRAGEN1264" Alias "GetTangentEllipse" (ByVal x As Double, ByVal y As Double, ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double,
    ByRef rx1 As Double, ByRef ry1 As Double, ByRef rx2 As Double, ByRef ry2 As Double) As Short


    ''' <summary>
    ''' Takes a centre, two radii, a rotation and a point, and returns a Short.
    ''' </summary>
    Private Declare Function OnEllipseCheck32 Lib "DRAGEN12" Alias "OnEllipseCheck" (ByVal x0 As Double, ByVal y0 As Double, ByVal xr As Double, ByVal yr As Double, ByVal rotate As Double, ByVal x As Double, ByVal y As Double) As Short

    Private Declare Function OnEllipseCheck64 Lib "DRAGEN1264" Alias "OnEllipseCheck" (ByVal x0 As Double, ByVal y0 As Double, ByVal xr As Double, ByVal yr As Double, ByVal rotate As Double, ByVal x As Double, ByVal y As Double) As Short


    ''' <summary>
    ''' The ellipse minmax forms keep the shared layout: shape values, then takasa and atumi, then
    ''' the six bounds.
    ''' </summary>
    Private Declare Sub GetMinmaxEllipse32 Lib "DRAGEN12" Alias "GetMinmaxEllipse" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxEllipse64 Lib "DRAGEN1264" Alias "GetMinmaxEllipse" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    Private Declare Sub GetMinmaxEArc32 Lib "DRAGEN12" Alias "GetMinmaxEArc" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal q1 As Double, ByVal q2 As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)

    Private Declare Sub GetMinmaxEArc64 Lib "DRAGEN1264" Alias "GetMinmaxEArc" (ByVal x0 As Double, ByVal y0 As Double, ByVal rx As Double, ByVal ry As Double, ByVal angle As Double, ByVal q1 As Double, ByVal q2 As Double, ByVal takasa As Double, ByVal atumi As Double, ByRef xmin As Double, ByRef ymin As Double, ByRef zmin As Double, ByRef xmax As Double, ByRef ymax As Double, ByRef zmax As Double)


    Private Declare Sub GetEArcPoint32 Lib "DRAGEN12" Alias "GetEArcPoint" (ByVal x0 As Double, ByVal y0 As Double, ByVal xr As Double, ByVal yr As Double, ByVal rotate As Double, ByVal d As Double, ByRef x As Double, ByRef y As Double)

    Private Declare Sub GetEArcPoint64 Lib "DRAGEN1264" Alias "GetEArcPoint" (ByVal x0 As Double, ByVal y0 As Double, ByVal xr As Double, ByVal yr As Double, ByVal rotate As Double, ByVal d As Double, ByRef x As Double, ByRef y As Double)


    ''' <summary>
    ''' The two Boolean flags are passed ByVal and marshaled as 4-byte BOOL values, the Declare
    ''' default.
    ''' </summary>
    Private Declare Function GetEllipseAngle32 Lib "DRAGEN12" Alias "GetEllipseAngle" (ByVal rx As Double, ByVal ry As Double, ByVal degRotate As Double, ByVal angle As Double, ByVal nE2C As Boolean, ByVal nRadian As Boolean) As Double

    Private Declare Function GetEllipseAngle64 Lib "DRAGEN1264" Alias "GetEllipseAngle" (ByVal rx As Double, ByVal ry As Double, ByVal degRotate As Double, ByVal angle As Double, ByVal nE2C As Boolean, ByVal nRadian As Boolean) As Double


    ''' <summary>
    ''' Takes the same point and arrays as Inside, plus bXY, and returns a Short.
    ''' </summary>
    Private Declare Function Inside232 Lib "DRAGEN12" Alias "Inside2" (ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nvtx As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double(), ByVal bXY As Boolean) As Short

    Private Declare Function Inside264 Lib "DRAGEN1264" Alias "Inside2" (ByVal px As Double, ByVal py As Double, ByVal pz As Double, ByVal nvtx As Integer, ByVal x As Double(), ByVal y As Double(), ByVal z As Double(), ByVal bXY As Boolean) As Short


    ''' <summary>
    ''' strPath crosses as an ANSI buffer whose Capacity is all the room the native side has.
    ''' MAX_PATH (260) is the size that holds any standard path.
    ''' </summary>
    Private Declare Function GetCommonAppDataPath32 Lib "DRAGEN12" Alias "GetCommonAppDataPath" (<MarshalAs(UnmanagedType.LPStr)> ByVal strPath As StringBuilder) As Integer

    Private Declare Function GetCommonAppDataPath64 Lib "DRAGEN1264" Alias "GetCommonAppDataPath" (<MarshalAs(UnmanagedType.LPStr)> ByVal strPath As StringBuilder) As Integer


    ''' <summary>
    ''' Writes the system folder path into lpBuffer. It returns the number of characters copied
    ''' (excluding the null), or the size needed if nSize is too small, or 0 on failure. A ByVal
    ''' String in a Declare is passed as a writable ANSI buffer, so pass a string already nSize
    ''' characters long, such as Space(MAX_PATH), then cut it to the returned length.
    ''' </summary>
    Public Declare Function GetSystemDirectory Lib "kernel32.dll" Alias "GetSystemDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Integer) As Integer

End Module
