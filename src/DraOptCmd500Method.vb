' Declares a dual COM interface of twenty-six members whose names cover starting and restarting a
' command, escape, urgent exit, the end of selection, dialog and drawing input, drags, and mouse
' and keyboard events. Every member returns Object, which COM sees as a VARIANT. Every parameter
' is ByRef, so each argument crosses as a pointer that the implementer may write back through, and
' the caller sees any change after the call. An implementing class and its COM callers must agree
' exactly on the member order, parameter types and dispatch identifiers declared here.
Imports System.Runtime.InteropServices

''' <summary>
''' InterfaceIsDual exposes the members through IDispatch, where late-bound callers find them by
''' DispId, and through a vtable whose slots follow declaration order. Reordering, inserting or
''' removing members therefore breaks early-bound clients even if every DispId is kept.
''' </summary>
<InterfaceType(ComInterfaceType.InterfaceIsDual)>
Public Interface DraOptCmd500Method
    ''' <summary>
    ''' DispIds run consecutively from &amp;H60030000 to &amp;H60030019, one per member in
    ''' declaration order. Late-bound callers invoke by these numbers, so changing one breaks those
    ''' callers even though the name still compiles.
    ''' </summary>
    <DispId(&H60030000)>
    Function DraInitCommand() As Object
    ''' <summary>
    ''' sw is a Short and marshals as a 16-bit value, while psw elsewhere is a 32-bit Integer.
    ''' Widening it would change the size of the value the COM side reads and writes through the
    ''' pointer.
    ''' </summary>
    <DispId(&H60030001)>
    Function DraSelectEnd(ByRef sw As Short,
                          ByRef nSelect As Integer) As Object
    ''' <summary>
    ''' Takes seventeen parameters: four Integers, eight Doubles, then psw, pnFlags, pnFlagsUp, pkey
    ''' and a ByRef String. Each Integer and Double is paired with an Up counterpart. The ByRef
    ''' String marshals as a BSTR pointer, so the callee may replace the string.
    ''' </summary>
    <DispId(&H60030002)>
    Function DraGCINEnd(ByRef pmcx As Integer,
                        ByRef pmcy As Integer,
                        ByRef pmcxUp As Integer,
                        ByRef pmcyUp As Integer,
                        ByRef pgcx As Double,
                        ByRef pgcy As Double,
                        ByRef pgcxUp As Double,
                        ByRef pgcyUp As Double,
                        ByRef pdcx As Double,
                        ByRef pdcy As Double,
                        ByRef pdcxUp As Double,
                        ByRef pdcyUp As Double,
                        ByRef psw As Integer,
                        ByRef pnFlags As Integer,
                        ByRef pnFlagsUp As Integer,
                        ByRef pkey As Integer,
                        ByRef pstr As String) As Object
    ''' <summary>
    ''' Matches DraGCINEnd parameter for parameter, in the same order and with the same types, so
    ''' one set of variables can be passed to either call.
    ''' </summary>
    <DispId(&H60030003)>
    Function DraTransDrag(ByRef pmcx As Integer,
                          ByRef pmcy As Integer,
                          ByRef pmcxUp As Integer,
                          ByRef pmcyUp As Integer,
                          ByRef pgcx As Double,
                          ByRef pgcy As Double,
                          ByRef pgcxUp As Double,
                          ByRef pgcyUp As Double,
                          ByRef pdcx As Double,
                          ByRef pdcy As Double,
                          ByRef pdcxUp As Double,
                          ByRef pdcyUp As Double,
                          ByRef psw As Integer,
                          ByRef pnFlags As Integer,
                          ByRef pnFlagsUp As Integer,
                          ByRef pkey As Integer,
                          ByRef pstr As String) As Object
    <DispId(&H60030004)>
    Function DraEscape() As Object
    ''' <summary>
    ''' Takes psw followed by three points indexed 0 to 2. All three Integer pairs come first, then
    ''' all three Double pairs, rather than the values being grouped point by point.
    ''' </summary>
    <DispId(&H60030005)>
    Function DraFromDrawingEnd(ByRef psw As Integer,
                               ByRef pFDmcx0 As Integer,
                               ByRef pFDmcy0 As Integer,
                               ByRef pFDmcx1 As Integer,
                               ByRef pFDmcy1 As Integer,
                               ByRef pFDmcx2 As Integer,
                               ByRef pFDmcy2 As Integer,
                               ByRef pFDgcx0 As Double,
                               ByRef pFDgcy0 As Double,
                               ByRef pFDgcx1 As Double,
                               ByRef pFDgcy1 As Double,
                               ByRef pFDgcx2 As Double,
                               ByRef pFDgcy2 As Double) As Object
    <DispId(&H60030006)>
    Function DraUrgentExit() As Object
    ''' <summary>
    ''' The nine button handlers and DraOnMouseMove share one shape: nFlags, pointX, pointY and
    ''' cont, all 32-bit Integers passed by reference. The implementer can overwrite cont or the
    ''' point, and the caller sees the new values once the call returns.
    ''' </summary>
    <DispId(&H60030007)>
    Function DraOnLButtonDown(ByRef nFlags As Integer,
                              ByRef pointX As Integer,
                              ByRef pointY As Integer,
                              ByRef cont As Integer) As Object
    <DispId(&H60030008)>
    Function DraOnLButtonDblClk(ByRef nFlags As Integer,
                                ByRef pointX As Integer,
                                ByRef pointY As Integer,
                                ByRef cont As Integer) As Object
    <DispId(&H60030009)>
    Function DraOnLButtonUp(ByRef nFlags As Integer,
                            ByRef pointX As Integer,
                            ByRef pointY As Integer,
                            ByRef cont As Integer) As Object
    <DispId(&H6003000A)>
    Function DraOnMButtonDown(ByRef nFlags As Integer,
                              ByRef pointX As Integer,
                              ByRef pointY As Integer,
                              ByRef cont As Integer) As Object
    <DispId(&H6003000B)>
    Function DraOnMButtonDblClk(ByRef nFlags As Integer,
                                ByRef pointX As Integer,
                                ByRef pointY As Integer,
                                ByRef cont As Integer) As Object
    <DispId(&H6003000C)>
    Function DraOnMButtonUp(ByRef nFlags As Integer,
                            ByRef pointX As Integer,
                            ByRef pointY As Integer,
                            ByRef cont As Integer) As Object
    <DispId(&H6003000D)>
    Function DraOnRButtonDown(ByRef nFlags As Integer,
                              ByRef pointX As Integer,
                              ByRef pointY As Integer,
                              ByRef cont As Integer) As Object
    <DispId(&H6003000E)>
    Function DraOnRButtonDblClk(ByRef nFlags As Integer,
                                ByRef pointX As Integer,
                                ByRef pointY As Integer,
                                ByRef cont As Integer) As Object
    <DispId(&H6003000F)>
    Function DraOnRButtonUp(ByRef nFlags As Integer,
                            ByRef pointX As Integer,
                            ByRef pointY As Integer,
                            ByRef cont As Integer) As Object
    <DispId(&H60030010)>
    Function DraOnMouseMove(ByRef nFlags As Integer,
                            ByRef pointX As Integer,
                            ByRef pointY As Integer,
                            ByRef cont As Integer) As Object
    ''' <summary>
    ''' zDelta is inserted as the second parameter and is a 16-bit Short. The wheel handler
    ''' therefore does not fit the four-parameter shape shared by the other mouse members.
    ''' </summary>
    <DispId(&H60030011)>
    Function DraOnMouseWheel(ByRef nFlags As Integer,
                             ByRef zDelta As Short,
                             ByRef pointX As Integer,
                             ByRef pointY As Integer,
                             ByRef cont As Integer) As Object
    ''' <summary>
    ''' The five keyboard members share nChar, nRepCnt, nFlags and cont in that order. Like the
    ''' mouse handlers, each ends with a ByRef cont.
    ''' </summary>
    <DispId(&H60030012)>
    Function DraOnChar(ByRef nChar As Integer,
                       ByRef nRepCnt As Integer,
                       ByRef nFlags As Integer,
                       ByRef cont As Integer) As Object
    <DispId(&H60030013)>
    Function DraOnKeyDown(ByRef nChar As Integer,
                          ByRef nRepCnt As Integer,
                          ByRef nFlags As Integer,
                          ByRef cont As Integer) As Object
    <DispId(&H60030014)>
    Function DraOnKeyUp(ByRef nChar As Integer,
                        ByRef nRepCnt As Integer,
                        ByRef nFlags As Integer,
                        ByRef cont As Integer) As Object
    <DispId(&H60030015)>
    Function DraOnSysKeyDown(ByRef nChar As Integer,
                             ByRef nRepCnt As Integer,
                             ByRef nFlags As Integer,
                             ByRef cont As Integer) As Object
    <DispId(&H60030016)>
    Function DraOnSysKeyUp(ByRef nChar As Integer,
                           ByRef nRepCnt As Integer,
                           ByRef nFlags As Integer,
                           ByRef cont As Integer) As Object
    <DispId(&H60030017)>
    Function DraRestartCommand(ByRef mode As Integer) As Object
    ''' <summary>
    ''' Extends the drag signature to thirty-one parameters. It starts with the same four Integers,
    ''' then four pvc Doubles, followed by six Doubles each for pdc, pgc and psc, with x, y and z
    ''' plus Up counterparts. It ends with the same five trailing parameters as DraTransDrag. Here
    ''' pgc follows pdc, whereas DraTransDrag lists pgc first, so arguments cannot be copied across
    ''' positionally.
    ''' </summary>
    <DispId(&H60030018)>
    Function DraTransDrag3D(ByRef pmcx As Integer,
                            ByRef pmcy As Integer,
                            ByRef pmcxUp As Integer,
                            ByRef pmcyUp As Integer,
                            ByRef pvcx As Double,
                            ByRef pvcy As Double,
                            ByRef pvcxUp As Double,
                            ByRef pvcyUp As Double,
                            ByRef pdcx As Double,
                            ByRef pdcy As Double,
                            ByRef pdcz As Double,
                            ByRef pdcxUp As Double,
                            ByRef pdcyUp As Double,
                            ByRef pdczUp As Double,
                            ByRef pgcx As Double,
                            ByRef pgcy As Double,
                            ByRef pgcz As Double,
                            ByRef pgcxUp As Double,
                            ByRef pgcyUp As Double,
                            ByRef pgczUp As Double,
                            ByRef pscx As Double,
                            ByRef pscy As Double,
                            ByRef pscz As Double,
                            ByRef pscxUp As Double,
                            ByRef pscyUp As Double,
                            ByRef psczUp As Double,
                            ByRef psw As Integer,
                            ByRef pnFlags As Integer,
                            ByRef pnFlagsUp As Integer,
                            ByRef pkey As Integer,
                            ByRef pstr As String) As Object
    ''' <summary>
    ''' Takes only psw, a 32-bit Integer passed by reference, through which the implementer can
    ''' return a value to the caller.
    ''' </summary>
    <DispId(&H60030019)>
    Function DraEndDialog(ByRef psw As Integer) As Object
End Interface
