' Most wrappers here forward a drawing, block, print-setup or buffer request to the host by
' raising an event whose ByRef arguments the handler fills in, then read the answer back from a
' local. Boolean inputs are turned into 0/1 integers before the event, and numeric replies are
' turned back into Boolean or Integer results afterwards. The ellipse, arc, symbol, overlay and
' image inserts follow a fixed order: the insert event yields a register number, and only when it
' is zero or more are DraSetCreateDate and DraDrawObject raised for it. VBInsertDim applies that
' order to each record the new dimension spans, walking them through UserCommand.mObj and
' DraOptModule.MpzCurrent. If no handler answers, the reply locals keep their default 0.
Partial Public Class DraOptCmd500
    Inherits UserControl

    ''' <summary>
    ''' Both coordinate searches raise the same DraSearchByCoord event and differ only in the call
    ''' type, 0 here and 1 in VBSearchByCoordWBZ; the handler writes the answer into Ret, and
    ''' because every argument is ByRef, dx, dy, dz, pos, nStart and nEnd may also come back
    ''' changed.
    ''' </summary>
    Friend Function VBSearchByCoord(ByRef bx As Boolean, ByRef by As Boolean, ByRef bz As Boolean, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, ByRef pos As Integer, Optional ByRef nStart As Integer = 0, Optional ByRef nEnd As Integer = -1) As Integer
        Dim iCallType As Integer = 0
        Dim ixyz As Integer
        Dim iy As Integer
        Dim iz As Integer
        Dim Ret As Integer

        ' The axis flags travel as integers, False as 0 and True as 1, so bx = True, by = False,
        ' bz = True sends 1, 0, 1.
        ixyz = CInt(IIf(bx = False, 0, 1))
        iy = CInt(IIf(by = False, 0, 1))
        iz = CInt(IIf(bz = False, 0, 1))

        RaiseEvent DraSearchByCoord(iCallType, ixyz, iy, iz, dx, dy, dz, pos, nStart, nEnd, Ret)

        Return Ret
    End Function

    ''' <summary>
    ''' Same flag packing as VBSearchByCoord; call type 1 is the only difference, and the default
    ''' nEnd of -1 is passed through unchanged.
    ''' </summary>
    Friend Function VBSearchByCoordWBZ(ByRef bx As Boolean, ByRef by As Boolean, ByRef bz As Boolean, ByRef dx As Double, ByRef dy As Double, ByRef dz As Double, ByRef pos As Integer, Optional ByRef nStart As Integer = 0, Optional ByRef nEnd As Integer = -1) As Integer
        Dim iCallType As Integer = 1
        Dim ixyz As Integer
        Dim iy As Integer
        Dim iz As Integer
        Dim Ret As Integer

        ixyz = CInt(IIf(bx = False, 0, 1))
        iy = CInt(IIf(by = False, 0, 1))
        iz = CInt(IIf(bz = False, 0, 1))

        RaiseEvent DraSearchByCoord(iCallType, ixyz, iy, iz, dx, dy, dz, pos, nStart, nEnd, Ret)

        Return Ret
    End Function


    ''' <summary>
    ''' The four header/footer wrappers share DraPrintHeaderFooter: the first leading argument is 1
    ''' in the setters and 2 in the getters, the second is 1 in the header pair and 2 in the footer
    ''' pair. The getters rely on ByRef so the handler can write text, position, font name, family,
    ''' charset and takasa back to the caller; each wrapper returns Nothing.
    ''' </summary>
    Friend Function VBSetPrintHeader(ByRef Header As String, ByRef nPos As Integer, ByRef Fontname As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
        RaiseEvent DraPrintHeaderFooter(1, 1, Header, nPos, Fontname, family, charset, takasa)
        Return Nothing
    End Function

    Friend Function VBGetPrintHeader(ByRef Header As String, ByRef nPos As Integer, ByRef Fontname As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
        RaiseEvent DraPrintHeaderFooter(2, 1, Header, nPos, Fontname, family, charset, takasa)
        Return Nothing
    End Function

    Friend Function VBSetPrintFooter(ByRef Footer As String, ByRef nPos As Integer, ByRef Fontname As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
        RaiseEvent DraPrintHeaderFooter(1, 2, Footer, nPos, Fontname, family, charset, takasa)
        Return Nothing
    End Function

    Friend Function VBGetPrintFooter(ByRef Footer As String, ByRef nPos As Integer, ByRef Fontname As String, ByRef family As Integer, ByRef charset As Integer, ByRef takasa As Double)
        RaiseEvent DraPrintHeaderFooter(2, 2, Footer, nPos, Fontname, family, charset, takasa)
        Return Nothing
    End Function

    '_DRA_EX_SET_PRINTHEADERFOOTERENABLE	1901
    Friend Function VBSetPrintHeaderFooterEnable(ByRef bEnable As Boolean)
        Dim Ret As Integer
        ' The enable flag is sent under code 1901 through DraSetLong, True as 1 and False as 0.
        Ret = CInt(IIf(bEnable = True, 1, 0))

        RaiseEvent DraSetLong(1901, Ret)
        Return Nothing
    End Function

    '_DRA_EX_GET_PRINTHEADERFOOTERENABLE	1901
    Friend Function VBGetPrintHeaderFooterEnable() As Boolean
        Dim ret As Integer

        ' Reading uses the same code 1901 through DraGet4; only an exact reply of 1 gives True, so
        ' 0, 2 or an unanswered event all give False.
        RaiseEvent DraGet4(1901, ret)
        Return CBool(IIf(ret = 1, True, False))
    End Function


    '_DRA_EX_DEBUG_PRINT_MAKELOG	1902
    Friend Function VBDebugPrintMakeLog(Optional ByRef bEnable As Boolean = True)
        Dim ret As Integer
        ' The optional default of True means a bare call sends 1 under code 1902.
        ret = CInt(IIf(bEnable = True, 1, 0))

        RaiseEvent DraSetLong(1902, ret)
        Return Nothing
    End Function

    '_DRA_EX_DEBUG_PRINT_SHOWLOG	1903
    Friend Function VBDebugPrintShowLog()
        ' Code 1903 carries no value of its own; 0 only fills the value slot.
        RaiseEvent DraSetLong(1903, 0)
        Return Nothing
    End Function

    Friend Function VBText2Line(ByRef nTextPos As Integer) As Integer
        Dim nReturn As Integer
        Dim bcursor As Integer

        ' DraSimpleCommand carries a command code plus three integer slots; here 2001 sends the
        ' text position, bcursor goes out as 0, and the result is read from the fourth slot.
        RaiseEvent DraSimpleCommand(2001, nTextPos, bcursor, nReturn)

        Return nReturn
    End Function


    Friend Function VBGetTextCorner(ByRef nTextPos As Integer, ByRef X1 As Double, ByRef Y1 As Double, ByRef X2 As Double, ByRef Y2 As Double, ByRef X3 As Double, ByRef Y3 As Double, ByRef X4 As Double, ByRef Y4 As Double)
        ' The handler fills the four corner points through the ByRef arguments; the wrapper itself
        ' returns Nothing.
        RaiseEvent DraGetTextCorner(nTextPos, X1, Y1, X2, Y2, X3, Y3, X4, Y4)
        Return Nothing
    End Function

    Friend Function SwapWbzSource(ByRef Source As Integer) As Boolean
        Dim nCount As Integer
        Dim ret As Integer
        ' Commands 2002 to 2005 pass Source with a zero nCount slot. Swap and Init succeed only on
        ' a reply of exactly 1, while Copy and Add accept any positive reply, so a reply of 3 is
        ' True for CopyWbzSource but False for SwapWbzSource.
        RaiseEvent DraSimpleCommand(2002, Source, nCount, ret)
        Return CBool(IIf(ret = 1, True, False))
    End Function

    Friend Function CopyWbzSource(ByRef Source As Integer) As Boolean
        Dim nCount As Integer
        Dim ret As Integer
        RaiseEvent DraSimpleCommand(2003, Source, nCount, ret)
        ' Any positive reply counts as success here, not only 1.
        Return CBool(IIf(ret > 0, True, False))
    End Function

    Friend Function AddWbzSource(ByRef Source As Integer) As Boolean
        Dim nCount As Integer
        Dim ret As Integer
        RaiseEvent DraSimpleCommand(2004, Source, nCount, ret)
        Return CBool(IIf(ret > 0, True, False))
    End Function

    Friend Function InitWbzSource(ByRef Source As Integer) As Boolean
        Dim nCount As Integer
        Dim Ret As Integer
        ' As in SwapWbzSource, only a reply of exactly 1 is success.
        RaiseEvent DraSimpleCommand(2005, Source, nCount, Ret)
        Return CBool(IIf(Ret = 1, True, False))
    End Function

    Friend Function SwapWbzSourceDist(ByRef dist As Integer, ByRef Source As Integer) As Boolean
        Dim Ret As Integer
        ' The Dist variants 2006 to 2008 put dist in the second slot and Source in the third, with
        ' the same tests as before: exactly 1 for swap, above 0 for copy and add.
        RaiseEvent DraSimpleCommand(2006, dist, Source, Ret)
        Return CBool(IIf(Ret = 1, True, False))
    End Function

    Friend Function CopyWbzSourceDist(ByRef dist As Integer, ByRef Source As Integer) As Boolean
        Dim Ret As Integer
        RaiseEvent DraSimpleCommand(2007, dist, Source, Ret)
        Return CBool(IIf(Ret > 0, True, False))
    End Function

    Friend Function AddWbzSourceDist(ByRef dist As Integer, ByRef Source As Integer) As Boolean
        Dim Ret As Integer
        RaiseEvent DraSimpleCommand(2008, dist, Source, Ret)
        Return CBool(IIf(Ret > 0, True, False))
    End Function

    Friend Function AddWbzRange(ByRef Source As Integer, ByRef nStart As Integer, ByRef nCount As Integer)
        ' Command 2009 uses all three slots as inputs, Source, start and count, and reads no
        ' reply; anything the handler writes into nCount still reaches the caller through ByRef.
        RaiseEvent DraSimpleCommand(2009, Source, nStart, nCount)
        Return Nothing
    End Function

    '    _DRA_EX_WBZHWBZCOPY	2011
    Friend Function CopyWbzBlock(ByRef dist As Integer) As Integer
        Dim nCount As Integer
        Dim Ret As Integer
        ' Unlike the Boolean wrappers above, 2011 and 2012 return the raw reply, so zero and
        ' negative values reach the caller unchanged.
        RaiseEvent DraSimpleCommand(2011, dist, nCount, Ret)
        Return Ret
    End Function

    '    _DRA_EX_WBZHWBZADD	2012
    Friend Function AddWbzBlock(ByRef dist As Integer) As Integer
        Dim nCount As Integer
        Dim Ret As Integer
        RaiseEvent DraSimpleCommand(2012, dist, nCount, Ret)
        Return Ret
    End Function


    '_DRA_EX_GET_NBLOCK	3010
    Friend Function VBGetnBlock() As Integer
        Dim Ret As Integer
        ' Code 3010 through DraGet4; the result is the raw integer reply, 0 if unanswered.
        RaiseEvent DraGet4(3010, Ret)
        Return Ret
    End Function

    Friend Function VBGetBlockDEF(ByRef n As Integer, ByRef Name_Renamed As String, ByRef Xmax As Double, ByRef Ymax As Double, ByRef zmax As Double, ByRef Xmin As Double, ByRef Ymin As Double, ByRef zmin As Double)
        ' The leading 0 is a fixed call type for DraBlockDEF; block n's name and its max/min
        ' extents come back through the ByRef arguments.
        RaiseEvent DraBlockDEF(0, n, Name_Renamed, Xmax, Ymax, zmax, Xmin, Ymin, zmin)
        Return Nothing
    End Function

    Friend Function VBRegisterBlockSelectedData(ByRef Name_Renamed As String, ByRef xx As Double, ByRef yy As Double, Optional ByRef zz As Double = 0) As Boolean
        Dim nCount As Integer
        Dim Ret As Integer

        ' Success is judged by nCount, not Ret: the handler must write exactly 1 into the sixth
        ' argument for True, and the value it puts in Ret is discarded.
        RaiseEvent DraRegisterBlockSelectedData(Name_Renamed, xx, yy, zz, Ret, nCount)

        Return CBool(IIf(nCount = 1, True, False))
    End Function


    '_DRA_EX_COPY_BLOCKTO_WBZ	2010
    Friend Function VBCopyBlocktoWBZ(ByRef blockno As Integer) As Integer
        Dim Ret As Integer
        Dim nCount As Integer
        ' Command 2010 sends the block number in the first slot and returns the raw reply.
        RaiseEvent DraSimpleCommand(2010, blockno, nCount, Ret)
        Return Ret
    End Function


    Friend Function VBInsertBlock(ByRef blockName As String, ByRef x0 As Double, ByRef y0 As Double, ByRef z0 As Double, ByRef XScale As Double, ByRef YScale As Double, ByRef rotate As Double) As Integer

        Dim Ret As Integer
        ' Unlike the symbol, overlay and image inserts, no create-date or draw event follows here;
        ' the raw reply is returned.
        RaiseEvent DraInsertBlock(blockName, x0, y0, z0, XScale, YScale, rotate, Ret)
        Return Ret
    End Function


    Friend Function VBSetDraDialog(ByRef bShow As Boolean)
        Dim nShow As Integer
        ' Code 4101 through DraSetLong, True as 1 and False as 0.
        nShow = CInt(IIf(bShow = True, 1, 0))
        RaiseEvent DraSetLong(4101, nShow)

        Return Nothing
    End Function

    Friend Function VBSetEllipse(ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double) As Integer
        Dim nRegnum As Integer
        Dim s As Double
        Dim e As Double
        Dim reverse As Integer

        ' Start and end both go out as 0, and reverse as 0, to DraSetEllipse; reverse is not what
        ' DraSetCreateDate receives, which is the literal 1.
        s = 0.0#
        e = 0.0#
        reverse = 0

        RaiseEvent DraSetEllipse(reverse, x, y, xr, yr, rotate, s, e, nRegnum)

        ' A negative register number skips stamping and drawing and is returned as is; 0 or more
        ' gets DraSetCreateDate then DraDrawObject, in that order. If no handler sets nRegnum it
        ' stays 0 and still passes this test.
        If nRegnum >= 0 Then
            RaiseEvent DraSetCreateDate(nRegnum, 1)
            RaiseEvent DraDrawObject(nRegnum, 1)
        End If
        Return nRegnum
    End Function

    Friend Function VBSetEArc(ByRef x As Double, ByRef y As Double, ByRef xr As Double, ByRef yr As Double, ByRef rotate As Double, ByRef s As Double, ByRef e As Double) As Integer
        Dim nRegnum As Integer
        Dim closeflag As Double
        Dim nOption As Double
        Dim reverse As Integer
        Dim nCallType As Integer

        ' closeflag, nOption and the call type go out as 0; reverse is 1 and only serves as the
        ' second argument to DraSetCreateDate, matching the literal 1 of the other inserts.
        closeflag = 0.0#
        nOption = 0.0#
        reverse = 1
        nCallType = 0
        RaiseEvent DraSetEArc(nCallType, x, y, xr, yr, rotate, s, e, closeflag, nOption, nRegnum)

        If nRegnum >= 0 Then
            RaiseEvent DraSetCreateDate(nRegnum, reverse)
            RaiseEvent DraDrawObject(nRegnum, 1)
        End If
        Return nRegnum
    End Function

    Friend Function VBInsertSymbol(ByRef Path As String, ByRef x0 As Double, ByRef y0 As Double, Optional ByRef z0 As Double = 0.0#, Optional ByRef symid As Integer = 0, Optional ByRef symflag As Integer = 0, Optional ByRef symlayer As Integer = 0, Optional ByRef XScale As Double = 1.0#, Optional ByRef YScale As Double = 1.0#, Optional ByRef zscale As Double = 1.0#, Optional ByRef XRotate As Double = 0.0#, Optional ByRef YRotate As Double = 0.0#, Optional ByRef zrotate As Double = 0.0#) As Integer
        Dim nRegnum As Integer
        Dim nCallType As Integer
        ' Call type 0 for DraInsertSymbol; when omitted, the scales default to 1 and the rotations
        ' to 0.
        nCallType = 0

        RaiseEvent DraInsertSymbol(nCallType, Path, symid, symflag, symlayer, x0, y0, z0, XScale, YScale, zscale, XRotate, YRotate, zrotate, nRegnum)

        ' Same register-number rule as VBSetEllipse: stamp, then draw, only for 0 or more.
        If nRegnum >= 0 Then
            RaiseEvent DraSetCreateDate(nRegnum, 1)
            RaiseEvent DraDrawObject(nRegnum, 1)
        End If
        Return nRegnum

    End Function

    Friend Function VBInsertOverlay(ByRef Path As String, Optional ByRef x0 As Double = 0.0#, Optional ByRef y0 As Double = 0.0#, Optional ByRef z0 As Double = 0.0#, Optional ByRef olayid As Integer = 0, Optional ByRef olayflag As Integer = 0, Optional ByRef olaylayer As Integer = 0, Optional ByRef XScale As Double = 1.0#, Optional ByRef YScale As Double = 1.0#, Optional ByRef zscale As Double = 1.0#, Optional ByRef XRotate As Double = 0.0#, Optional ByRef YRotate As Double = 0.0#, Optional ByRef zrotate As Double = 0.0#) As Integer
        Dim nRegnum As Integer
        Dim nCallType As Integer
        ' The overlay insert mirrors VBInsertSymbol, except that its position is optional too and
        ' defaults to the origin.
        nCallType = 0

        RaiseEvent DraInsertOverlay(nCallType, Path, olayid, olayflag, olaylayer, x0, y0, z0, XScale, YScale, zscale, XRotate, YRotate, zrotate, nRegnum)

        If nRegnum >= 0 Then
            RaiseEvent DraSetCreateDate(nRegnum, 1)
            RaiseEvent DraDrawObject(nRegnum, 1)
        End If
        Return nRegnum
    End Function


    ' DraInsertImage
    Friend Function VBInsertImage(ByRef Path As String, Optional ByRef x0 As Double = 0.0#, Optional ByRef y0 As Double = 0.0#, Optional ByRef z0 As Double = 0.0#, Optional ByRef imageid As Integer = 0, Optional ByRef imageflag As Integer = 0, Optional ByRef tp As Integer = 0, Optional ByRef maskrgb As Integer = 0, Optional ByRef XScale As Double = 1.0#, Optional ByRef YScale As Double = 1.0#, Optional ByRef zrotate As Double = 0.0#) As Integer
        Dim nRegnum As Integer
        Dim nCallType As Integer
        nCallType = 0

        ' The image insert takes x/y scales and only a z rotation, with tp and maskrgb passed
        ' through as given.
        RaiseEvent DraInsertImage(nCallType, Path, imageid, imageflag, tp, maskrgb, x0, y0, z0, XScale, YScale, zrotate, nRegnum)

        ' The same stamp-then-draw step, for a non-negative register number only.
        If nRegnum >= 0 Then
            RaiseEvent DraSetCreateDate(nRegnum, 1)
            RaiseEvent DraDrawObject(nRegnum, 1)
        End If
        Return nRegnum
    End Function

    Friend Function VBInsertDim(ByRef dimid As Integer, ByRef dimflag As Integer, ByRef dimflag2 As Integer, ByRef arrowstyle1 As Integer, ByRef arrowdir1 As Integer, ByRef arrowstyle2 As Integer, ByRef arrowdir2 As Integer, ByRef textpos As Integer, ByRef dimno As Integer, ByRef xdim1 As Double, ByRef ydim1 As Double, ByRef xdim2 As Double, ByRef ydim2 As Double, ByRef xext1 As Double, ByRef yext1 As Double, ByRef xext2 As Double, ByRef yext2 As Double, ByRef xdim0 As Double, ByRef ydim0 As Double, ByRef dimext1 As Double, ByRef dimext2 As Double, ByRef ext1offset As Double, ByRef ext2offset As Double, ByRef ext1ext As Double, ByRef ext2ext As Double, ByRef s1arr1 As Double, ByRef s2arr1 As Double, ByRef s1arr2 As Double, ByRef s2arr2 As Double, ByRef textoffset As Double, ByRef rotate As Double, ByRef oblique As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef value As Double, ByRef Text As String, Optional ByRef bMakeRefPackage As Boolean = True) As Integer
        Dim Ret As Integer
        Dim nx As Integer
        Dim Regnum As Integer
        Dim CallType As Integer

        ' Call type 0 marks the variant that also stamps and draws the results; VBInsertDimWBZ
        ' sends 1 and skips that.
        CallType = 0

        Dim iMakeRefPackage As Integer
        ' bMakeRefPackage travels as 1 or 0.
        iMakeRefPackage = CInt(IIf(bMakeRefPackage = True, 1, 0))
        Dim nData As Integer

        RaiseEvent DraInsertDim(CallType, dimid, dimflag, dimflag2, arrowstyle1, arrowdir1, arrowstyle2, arrowdir2,
                            textpos, dimno, xdim1, ydim1, xdim2, ydim2, xext1, yext1, xext2, yext2, xdim0, ydim0,
                            dimext1, dimext2, ext1offset, ext2offset, ext1ext, ext2ext, s1arr1, s2arr1, s1arr2,
                            s2arr2, textoffset, rotate, oblique, xtext, ytext, rtext, genten, value, Text, iMakeRefPackage, Ret)

        ' A non-negative Ret is used as the first record of the new dimension; each record reached
        ' from there up to VBGetiendp is stamped and drawn.
        If Ret >= 0 Then
            nx = UserCommand.mObj.VBGetiendp
            nData = Ret
            ' Each pass loads record nData with VBGetData and reads its ndata from MpzCurrent to
            ' jump to the next record; a zero or negative ndata steps by 1, so the loop always
            ' advances. Example: Ret = 10, nx = 16, ndata 3 at 10, 0 at 13 and 2 at 14 visits 10,
            ' 13 and 14, then stops at 16.
            While nData < nx
                UserCommand.mObj.VBGetData(nData)
                Regnum = DraOptModule.MpzCurrent.ndata
                RaiseEvent DraSetCreateDate(nData, 1)
                RaiseEvent DraDrawObject(nData, 1)
                nData += IIf((0 < Regnum), Regnum, 1)
            End While
        End If

        Return Ret

    End Function

    Friend Function VBInsertDimWBZ(ByRef dimid As Integer, ByRef dimflag As Integer, ByRef dimflag2 As Integer, ByRef arrowstyle1 As Integer, ByRef arrowdir1 As Integer, ByRef arrowstyle2 As Integer, ByRef arrowdir2 As Integer, ByRef textpos As Integer, ByRef dimno As Integer, ByRef xdim1 As Double, ByRef ydim1 As Double, ByRef xdim2 As Double, ByRef ydim2 As Double, ByRef xext1 As Double, ByRef yext1 As Double, ByRef xext2 As Double, ByRef yext2 As Double, ByRef xdim0 As Double, ByRef ydim0 As Double, ByRef dimext1 As Double, ByRef dimext2 As Double, ByRef ext1offset As Double, ByRef ext2offset As Double, ByRef ext1ext As Double, ByRef ext2ext As Double, ByRef s1arr1 As Double, ByRef s2arr1 As Double, ByRef s1arr2 As Double, ByRef s2arr2 As Double, ByRef textoffset As Double, ByRef rotate As Double, ByRef oblique As Double, ByRef xtext As Double, ByRef ytext As Double, ByRef rtext As Double, ByRef genten As Integer, ByRef value As Double, ByRef Text As String, Optional ByRef bMakeRefPackage As Boolean = True) As Integer
        Dim Ret As Integer
        Dim iMakeRefPackage As Integer
        iMakeRefPackage = CInt(IIf(bMakeRefPackage = True, 1, 0))
        Dim CallType As Integer
        ' Call type 1 sends the same argument list, but no records are stamped or drawn, and the
        ' raw Ret is returned, including negatives.
        CallType = 1

        RaiseEvent DraInsertDim(CallType,
                                dimid, dimflag, dimflag2, arrowstyle1, arrowdir1, arrowstyle2, arrowdir2,
                                textpos, dimno, xdim1, ydim1, xdim2, ydim2, xext1, yext1, xext2, yext2, xdim0, ydim0,
                                dimext1, dimext2, ext1offset, ext2offset, ext1ext, ext2ext, s1arr1, s2arr1, s1arr2,
                                s2arr2, textoffset, rotate, oblique, xtext, ytext, rtext, genten, value, Text, iMakeRefPackage, Ret)

        Return Ret
    End Function

End Class
