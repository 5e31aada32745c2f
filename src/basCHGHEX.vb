Option Explicit On

Imports System.Text

''' <summary>
''' The lookup tables must be filled before any conversion is called; conversions report failure
''' through blnError.
''' </summary>
Module basCHGHEX

    ''' <summary>
    ''' One character per DBCS code, in code order at 190 cells per lead byte, starting at lead 0x41
    ''' and trail 0x40; position p is 1-based.
    ''' </summary>
    Public EBCDIC_DBCS_TABLE As String
    ''' <summary>
    ''' Index 0 lists characters, and 1 and 2 hold the first and second hex digit of each one's
    ''' EBCDIC byte at the same position. Index 3 lists characters with their Shift-JIS digits in 4
    ''' and 5. Lengths must match within each group of three, since positions are shared.
    ''' </summary>
    Public EBCDIC_SBCS_TABLE() As String
    ''' <summary>
    ''' JEF_DBCS_TABLE(0) lists characters. For the nth one, tables 1 and 2 hold its four hex digits
    ''' at positions 2n-1 and 2n, with table 1 giving each byte's first digit and table 2 its
    ''' second.
    ''' </summary>
    Public JEF_DBCS_TABLE() As String
    ''' <summary>
    ''' Set to True by any conversion that meets input it cannot map. Nothing in this module sets it
    ''' back to False, so it stays set until a caller clears it.
    ''' </summary>
    Public blnError As Boolean

    ''' <summary>
    ''' è¶¾à½×°ğºİÌ×ÄŞ°¥·¬jisµ‰À¸/ºİÌõ¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function stringToShiftjis(ByVal strString As String) As String
        Dim strReturn As String = String.Empty
        Dim strHex As String = String.Empty
        Dim i As Integer = 0
        Dim bytBuffer() As Byte = System.Text.Encoding.GetEncoding(932).GetBytes(strString)
        For i = 0 To UBound(bytBuffer, 1)
            ' Code page 932 substitutes 0x3F for characters it cannot encode; such bytes are
            ' dropped and flagged.
            If Hex(bytBuffer(i)) = "3F" Then
                blnError = True
            Else
                strHex = Right("0" & Hex(bytBuffer(i)), 2)
                strReturn = strReturn & strHex
            End If
        Next i
        stringToShiftjis = strReturn
    End Function

    ''' <summary>
    ''' ÌõÆİş°ÄÑjis¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function stringToJis(ByVal strString As String) As String
        Dim strReturn As String = String.Empty
        Dim strHex As String = String.Empty
        Dim i As Integer = 0
        Dim mojiCount As Integer
        ' Code page 50220 emits ISO-2022-JP with escape sequences. Bytes equal to 0x3F outside a
        ' double-byte run (from ESC $ to ESC () are dropped here too, without setting blnError.
        Dim blnKanji As Boolean = False
        Dim bytBuffer() As Byte = System.Text.Encoding.GetEncoding(50220).GetBytes(strString)
        For i = 0 To UBound(bytBuffer, 1)
            If i < UBound(bytBuffer, 1) AndAlso bytBuffer(i) = &H1B Then blnKanji = (bytBuffer(i + 1) = &H24)
            If Hex(bytBuffer(i)) <> "3F" Or blnKanji Then
                strHex = Right("0" & Hex(bytBuffer(i)), 2)
                strReturn = strReturn & strHex
            End If
        Next i
        '======================
        '¿è°ÄŞ°‹@ºİÌõ¸ŞíÞ°É°Ù
        '======================
        mojiCount = 1
        stringToJis = String.Empty
        Do While mojiCount <= Len(strReturn)
            ' Fewer than six digits left cannot hold an escape, so the rest is copied a pair at a
            ' time.
            If mojiCount + 5 <= Len(strReturn) Then
                If Mid(strReturn, mojiCount, 6) = "1B2442" Or Mid(strReturn, mojiCount, 6) = "1B2842" Or Mid(strReturn, mojiCount, 6) = "1B2849" Then
                    mojiCount = mojiCount + 6
                Else
                    stringToJis = stringToJis & Mid(strReturn, mojiCount, 2)
                    mojiCount = mojiCount + 2
                End If
            Else
                stringToJis = stringToJis & Mid(strReturn, mojiCount, 2)
                mojiCount = mojiCount + 2
            End If
        Loop

    End Function

    ''' <summary>
    ''' ÌõÆİş°ÄÑºİÌõ¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function stringToEbcdic(ByVal strString As String) As String
        Dim i As Integer
        Dim flagNo As Integer
        Dim intLead As Integer
        Dim intTrail As Integer
        Dim strReturn As String = String.Empty
        Dim strTemp As String = String.Empty

        For i = 1 To Len(strString)
            flagNo = EBCDIC_DBCS_TABLE.IndexOf(Mid(strString, i, 1)) + 1
            ' Positions past 11971 are not treated as double-byte; such a character falls through
            ' to the space and single-byte checks.
            If flagNo > 0 And flagNo <= 11971 Then
                ' Forward mapping of DBCS table position p, the inverse of ebcdicToString's: lead =
                ' (p - 2) \ 190 + 0x41, trail = (p - 2) Mod 190 + 0x41. Position 192 gives "4241",
                ' and position 191 gives "41FE".
                intLead = ((flagNo - 2) \ 190) + 65
                intTrail = ((flagNo - 2) Mod 190) + 65
                strTemp = Hex(intLead) & Hex(intTrail)
                ' Position 1 would come out as "4140"; it is written as "4040", the form
                ' ebcdicToString reads as the full-width space.
                If strTemp = "4140" Then
                    strTemp = "4040"
                End If
                strReturn = strReturn & strTemp
            Else
                If Mid(strString, i, 1) = Space(1) Then
                    strTemp = "40"
                Else
                    ' A character in neither table adds nothing to the output and sets blnError.
                    flagNo = EBCDIC_SBCS_TABLE(0).IndexOf(Mid(strString, i, 1))
                    If flagNo >= 0 Then
                        strTemp = Mid(EBCDIC_SBCS_TABLE(1), flagNo + 1, 1) + Mid(EBCDIC_SBCS_TABLE(2), flagNo + 1, 1)
                    Else
                        strTemp = String.Empty
                        blnError = True
                    End If
                End If
                strReturn = strReturn & strTemp
            End If
        Next i
        stringToEbcdic = strReturn
    End Function

    ''' <summary>
    ''' ÌõÆİş°ÄÑJEF¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function stringToJef(ByVal strString As String) As String
        Dim mojiCount As Integer
        Dim flagNo As Integer
        Dim strReturn As String = String.Empty
        Dim strSBCS As String = String.Empty

        For mojiCount = 1 To Len(strString)
            If Mid(strString, mojiCount, 1) = Space(1) Then
                strReturn = strReturn & "40"
            Else
                ' For table-0 character n the code is read as table 1, table 2, table 1, table 2
                ' at positions 2n-1, 2n-1, 2n, 2n; n = 3 uses positions 5 and 6.
                flagNo = JEF_DBCS_TABLE(0).IndexOf(Mid(strString, mojiCount, 1)) + 1
                If flagNo > 0 Then
                    strReturn = strReturn + _
                              Mid(JEF_DBCS_TABLE(1), (flagNo * 2) - 1, 1) + _
                              Mid(JEF_DBCS_TABLE(2), (flagNo * 2) - 1, 1) + _
                              Mid(JEF_DBCS_TABLE(1), flagNo * 2, 1) + _
                              Mid(JEF_DBCS_TABLE(2), flagNo * 2, 1)
                Else
                    If Mid(strString, mojiCount, 1) = Space(1) Then
                        strSBCS = "40"
                    Else
                        flagNo = EBCDIC_SBCS_TABLE(0).IndexOf(Mid(strString, mojiCount, 1))
                        If flagNo >= 0 Then
                            strSBCS = Mid(EBCDIC_SBCS_TABLE(1), flagNo + 1, 1) + Mid(EBCDIC_SBCS_TABLE(2), flagNo + 1, 1)
                        Else
                            strSBCS = String.Empty
                            blnError = True
                        End If
                    End If
                    strReturn = strReturn & strSBCS
                End If
            End If
        Next
        stringToJef = strReturn
    End Function

    ''' <summary>
    ''' shiftjis16ishº°ÄÑJEF¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function shiftjisHexToJef(ByVal strString As String) As String
        Dim mojiCount As Integer
        Dim mojiBuff1 As Integer
        Dim mojiBuff2 As Integer
        Dim strReturn As String
        Dim strSBCS As String = String.Empty

        mojiCount = 0
        mojiBuff1 = 0
        mojiBuff2 = 0
        strReturn = String.Empty
        shiftjisHexToJef = String.Empty

        ' Odd digit counts are flagged and return an empty string.
        If Len(strString) Mod 2 <> 0 Then
            blnError = True
            Exit Function
        End If
        Do While mojiCount + 1 <= Len(strString)
            If mojiCount + 3 <= Len(strString) Then
                Try
                    ' Input is not passed through cleanData here. A non-hex pair makes
                    ' Convert.ToInt32 throw, which sets blnError and returns an empty result,
                    ' discarding output built so far.
                    mojiBuff1 = Convert.ToInt32(Mid(strString, mojiCount + 1, 2), 16)
                    mojiBuff2 = Convert.ToInt32(Mid(strString, mojiCount + 3, 2), 16)
                    'JIS consersion
                    If mojiBuff1 <= &H9F Then
                        ' Shift-JIS to JIS, then +0x80 on both bytes gives JEF. For "889F": lead
                        ' 0x88 - 0x71 = 0x17, times 2 plus 1 is 0x2F. Trail 0x9F drops to 0x9E,
                        ' which is at least 0x9E, so the trail becomes 0x21 and the lead 0x30. JIS
                        ' "3021" becomes JEF "B0A1".
                        mojiBuff1 = mojiBuff1 - &H71
                    Else
                        mojiBuff1 = mojiBuff1 - &HB1
                    End If
                    mojiBuff1 = mojiBuff1 * 2
                    mojiBuff1 = mojiBuff1 + 1
                    If mojiBuff2 >= &H7F Then
                        mojiBuff2 = mojiBuff2 - 1
                    End If
                    If mojiBuff2 >= &H9E Then
                        mojiBuff2 = mojiBuff2 - 125
                        mojiBuff1 = mojiBuff1 + 1
                    Else
                        mojiBuff2 = mojiBuff2 - &H1F
                    End If
                    ' Only a pair landing in JIS rows and cells 0x21-0x7E is double-byte.
                    ' Otherwise the first pair alone is taken as a single-byte code and only two
                    ' digits are consumed.
                    If mojiBuff1 >= 33 And mojiBuff1 <= 126 And mojiBuff2 >= 33 And mojiBuff2 <= 126 Then
                        mojiBuff1 = mojiBuff1 + 128
                        mojiBuff2 = mojiBuff2 + 128
                        strReturn = strReturn + Hex(mojiBuff1) + Hex(mojiBuff2)
                        mojiCount = mojiCount + 4
                    Else
                        ' shiftjisToEbcdicSbcs returns an empty string for an unmapped byte and
                        ' does not set blnError.
                        strSBCS = shiftjisToEbcdicSbcs(Mid(strString, mojiCount + 1, 2))
                        strReturn = strReturn + strSBCS
                        mojiCount = mojiCount + 2
                    End If

                Catch ex As Exception
                    blnError = True
                    Exit Function
                End Try
            ElseIf mojiCount + 1 <= Len(strString) Then
                strSBCS = shiftjisToEbcdicSbcs(Mid(strString, mojiCount + 1, 2))
                strReturn = strReturn + strSBCS
                mojiCount = mojiCount + 2
            End If
        Loop
        shiftjisHexToJef = strReturn
    End Function

    ''' <summary>
    ''' ÌõÆİş°ÄÑUTF8¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function stringToUtf8(ByVal strString As String) As String
        Dim strReturn As String = String.Empty
        Dim strHex As String = String.Empty
        Dim i As Integer = 0
        Dim bytBuffer() As Byte = System.Text.Encoding.UTF8.GetBytes(strString)
        For i = 0 To UBound(bytBuffer, 1)
            strHex = Right("0" & Hex(bytBuffer(i)), 2)
            strReturn = strReturn & strHex
        Next i
        stringToUtf8 = strReturn
    End Function

    ''' <summary>
    ''' »Û³Ş(16)¸Ş®³shift-jis¾à½×°¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function shiftjisToString(ByVal strShiftjisData As String) As String
        Dim strReturn As String = String.Empty
        Dim strBuff As String
        Dim strBuff2 As String = String.Empty

        shiftjisToString = String.Empty
        strBuff2 = cleanData(strShiftjisData)
        ' Odd digit counts cannot form whole bytes, so they are flagged and return an empty
        ' string.
        If Len(strBuff2) Mod 2 <> 0 Then
            blnError = True
            Exit Function
        End If
        Dim i As Integer = 0
        Do While i + 1 <= Len(strBuff2)
            Try
                ' Four digits are read as one code, and Chr maps values above 255 through the
                ' current ANSI code page. Near the end Mid yields only two digits, so the last
                ' byte is read as a single-byte code.
                strBuff = Chr(Convert.ToInt32(Mid(strBuff2, i + 1, 4), 16))
                ' A character that takes two bytes in code page 932 consumes all four digits;
                ' otherwise only the first two are consumed.
                If Encoding.GetEncoding(932).GetByteCount(strBuff) = 2 Then
                    strReturn += strBuff
                    i = i + 4
                ElseIf EBCDIC_SBCS_TABLE(3).IndexOf(strBuff) >= 0 Then
                    strReturn += strBuff
                    i = i + 2
                Else
                    i = i + 2
                    blnError = True
                End If
            Catch ex As Exception
                ' A conversion error stops decoding but keeps the characters decoded so far.
                blnError = True
                Exit Do
            End Try
        Loop
        shiftjisToString = strReturn
    End Function

    ''' <summary>
    ''' »Û³Ş(16)¸Ş®³jis¾à½×°¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function jisToShiftjis(ByVal strJisData As String) As String
        Dim i As Integer = 0
        Dim strBuff1 As String
        Dim strBuff2 As String
        Dim strBuff3 As String
        Dim strDBCS As String = String.Empty
        Dim strReturn As String = String.Empty
        Dim strBuff4 As String = String.Empty

        strBuff4 = cleanData(strJisData)
        If Len(strBuff4) Mod 2 <> 0 Then
            blnError = True
            Return strReturn
        End If
        Do While i + 1 <= Len(strBuff4)
            ' Only a full four-digit group is converted; a trailing two digits are copied through.
            If i + 4 <= Len(strBuff4) Then
                Try
                    strBuff1 = Mid(strBuff4, i + 1, 2)
                    strBuff3 = Mid(strBuff4, i + 3, 2)
                    ' JIS to Shift-JIS for the lead byte: subtract 0x21, keep the low bit as the
                    ' row parity, then halve. For JIS "3021", 0x30 - 0x21 = 0x0F = 00001111,
                    ' parity 1, halved 0000111 = 7.
                    strBuff1 = Hex(CLng("&H" & strBuff1) - &H21)
                    strBuff2 = Convert.ToString(Convert.ToInt32(strBuff1, 16), 2)
                    ' The binary text is read as a decimal number only to left-pad it to eight
                    ' digits, so "1111" becomes "00001111" and digit 8 is always the low bit.
                    strBuff2 = CDbl(strBuff2).ToString("00000000")
                    strDBCS = Mid(strBuff2, 8, 1)
                    strBuff2 = Mid(strBuff2, 1, 7)
                    strBuff1 = Convert.ToInt32(strBuff2, 2).ToString("X")
                    'HighByte°Ğİ
                    Select Case CLng("&H" & strBuff1)
                        ' Halved rows 0 to 0x1E land on leads from 0x81; higher rows take +0xC1.
                        ' For "3021", 7 + 0x81 = 0x88.
                        Case 0 To &H1E
                            strBuff1 = Hex(CLng("&H" & strBuff1) + &H81)
                        Case Else
                            strBuff1 = Hex(CLng("&H" & strBuff1) + &HC1)
                    End Select
                    ' Parity 0 adds 0x1F to the trail byte and then moves it by one when outside
                    ' 0x40-0x7E; parity 1 adds 0x7E, so "3021" gets trail 0x21 + 0x7E = 0x9F and
                    ' the result is "889F".
                    If strDBCS = "0" Then
                        strBuff3 = Hex(CLng("&H" & strBuff3) + &H1F)
                        Select Case CLng("&H" & strBuff3)
                            Case Is < &H40, Is > &H7E
                                strBuff3 = Hex(CLng("&H" & strBuff3) + &H1)
                        End Select
                    Else
                        strBuff3 = Hex(CLng("&H" & strBuff3) + &H7E)
                    End If
                    Try
                        ' This Chr call only serves as a check: if it throws, the lead pair is
                        ' copied through unchanged and blnError is set. The character it returns
                        ' is not kept.
                        strDBCS = Chr(CInt("&H" & strBuff1 & strBuff3) - &H10000)
                        strReturn = strReturn + strBuff1 + strBuff3
                        i = i + 4
                    Catch ex As Exception
                        strReturn = strReturn + Mid(strBuff4, i + 1, 2)
                        i = i + 2
                        blnError = True
                    End Try
                Catch ex As Exception
                    strReturn = strReturn + Mid(strBuff4, i + 1, 2)
                    i = i + 2
                End Try
            Else
                strReturn = strReturn + Mid(strBuff4, i + 1, 2)
                i = i + 2
            End If
        Loop
        Return strReturn
    End Function

    ''' <summary>
    ''' ¾à½×°ºİÌõ¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function ebcdicToString(ByVal strEbcdicData As String) As String
        Dim i As Integer = 0
        Dim intTablePos As Integer = 0
        Dim strBuff As String = cleanData(strEbcdicData)
        ebcdicToString = String.Empty
        If Len(strBuff) Mod 2 <> 0 Then
            blnError = True
            Exit Function
        End If
        Do Until i + 1 > Len(strBuff)
            ' "4040" is the double-byte space and becomes a full-width space, matching the rewrite
            ' in stringToEbcdic.
            If Mid(strBuff, i + 1, 4) = "4040" Then
                ebcdicToString = ebcdicToString & "　"
                i = i + 4
            Else
                ' These range tests compare two-digit text. cleanData has made it upper-case hex,
                ' so text order matches numeric order. Near the end Mid returns "", which fails
                ' the trail test and sends the pair to the single-byte path.
                If Mid(strBuff, i + 1, 2) >= "41" And Mid(strBuff, i + 1, 2) <= "7F" And _
                   Mid(strBuff, i + 3, 2) >= "41" And Mid(strBuff, i + 3, 2) <= "FE" Then
                    ' DBCS table position is (lead - 0x41) * 190 + (trail - 0x40) + 1, with 190
                    ' cells per lead byte; "4241" gives 1 * 190 + 1 + 1 = 192.
                    ebcdicToString = ebcdicToString & Mid(EBCDIC_DBCS_TABLE, (CInt("&h" & Mid(strBuff, i + 1, 2)) - &H41) * 190 + (CInt("&h" & Mid(strBuff, i + 3, 2)) - &H40) + 1, 1)
                    i = i + 4
                Else
                    If i + 2 <= Len(strBuff) Then
                        If Mid(strBuff, i + 1, 2) = "40" Then
                            ebcdicToString = ebcdicToString & Space(1)
                            i = i + 2
                        Else
                            Dim strString As String = String.Empty
                            ' Single-byte reverse lookup: the character at position n of table 0
                            ' has its two hex digits at position n of tables 1 and 2.
                            For intTablePos = 1 To Len(EBCDIC_SBCS_TABLE(0))
                                If Mid(strBuff, i + 1, 1) = Mid(EBCDIC_SBCS_TABLE(1), intTablePos, 1) And Mid(strBuff, i + 2, 1) = Mid(EBCDIC_SBCS_TABLE(2), intTablePos, 1) Then
                                    strString = Mid(EBCDIC_SBCS_TABLE(0), intTablePos, 1)
                                    Exit For
                                End If
                            Next
                            If strString <> String.Empty Then
                                ebcdicToString = ebcdicToString & strString
                                i = i + 2
                            Else
                                ' An unknown byte is left out of the result and flagged, and
                                ' decoding carries on with the next pair.
                                blnError = True
                                i = i + 2
                            End If
                        End If
                    Else
                        blnError = True
                        Exit Do
                    End If
                End If
            End If
        Loop
    End Function

    ''' <summary>
    ''' ¾à½×°JEFº°ÄÑshift-jis¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function jefToString(ByVal strJef As String) As String

        '------------------------------
        '¸ŞÓİ±¸ŞÙ@·°À°ÊŞÀŞ @
        '------------------------------
        Dim i As Integer = 0
        Dim intTablePos As Integer = 0
        Dim strBuff2 As String = String.Empty
        Dim strBuff As String = cleanData(strJef)
        jefToString = String.Empty
        If Len(strBuff) Mod 2 <> 0 Then
            blnError = True
            Exit Function
        End If
        Do Until i + 1 > Len(strBuff)
            If i + 3 <= Len(strBuff) Then
                ' A0~AF or C0~CF or D0~Dfƒ[ƒuƒ`ƒFƒbƒN
                strBuff2 = String.Empty
                ' Steps over table 1 two digits at a time, and a match needs all four digits.
                ' Table position k belongs to character (k + 1) \ 2, so k = 5 is the third
                ' character.
                For intTablePos = 1 To Len(JEF_DBCS_TABLE(1)) - 1 Step 2
                    If Mid(strBuff, i + 1, 1) = Mid(JEF_DBCS_TABLE(1), intTablePos, 1) And _
                       Mid(strBuff, i + 3, 1) = Mid(JEF_DBCS_TABLE(1), intTablePos + 1, 1) And _
                       Mid(strBuff, i + 2, 1) = Mid(JEF_DBCS_TABLE(2), intTablePos, 1) And _
                       Mid(strBuff, i + 4, 1) = Mid(JEF_DBCS_TABLE(2), intTablePos + 1, 1) Then
                        strBuff2 = Mid(JEF_DBCS_TABLE(0), (intTablePos + 1) \ 2, 1)
                        Exit For
                    End If
                Next
                If strBuff2 <> String.Empty Then
                    jefToString = jefToString & strBuff2
                    i = i + 4
                Else
                    ' With no JEF match, the first byte alone is decoded as EBCDIC single-byte,
                    ' which sets blnError itself if unknown.
                    jefToString = jefToString & ebcdicToString(Mid(strBuff, i + 1, 2))
                    i = i + 2
                End If
            Else
                If i + 1 <= Len(strBuff) Then
                    jefToString = jefToString & ebcdicToString(Mid(strBuff, i + 1, 2))
                    i = i + 2
                Else
                    blnError = True
                    Exit Do
                End If
            End If
        Loop
    End Function

    ''' <summary>
    ''' Œ˜ı°Êß”ŞÀº°ÄÑºİÌõ¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function dataToVertical(ByVal strData As String) As String
        Dim i As Integer = 0
        Dim strBuff1 As String
        Dim strBuff2 As String = String.Empty
        Dim strBuff3 As String = String.Empty

        strBuff1 = cleanData(strData)

        'Odd
        For i = 1 To Len(strBuff1) - 1 Step 2
            strBuff2 = strBuff2 & Mid(strBuff1, i, 1)
            strBuff3 = strBuff3 & Mid(strBuff1, i + 1, 1)
        Next
        Return strBuff2 & vbCrLf & strBuff3
    End Function

    ''' <summary>
    ''' ã°Ä×°ÄŞ°À°Ş
    ''' </summary>
    Public Function cleanData(ByVal strData As String) As String
        Dim strOut As String = String.Empty
        Dim i As Integer

        ' Upper-cases first so a-f survive the filter. Every other character, spaces and
        ' separators included, is dropped, so "c1 c2" gives "C1C2".
        strData = StrConv(strData, VbStrConv.Uppercase)
        For i = 1 To Len(strData)
            If InStr(1, "01234567890ABCDEF", Mid(strData, i, 1), CompareMethod.Binary) > 0 Then
                strOut = strOut & Mid(strData, i, 1)
            End If
        Next
        cleanData = strOut
    End Function

    ''' <summary>
    ''' ¾à½×°JEF¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function jefToShiftjis(ByVal strJef As String) As String
        Dim i As Integer = 0
        Dim mojiBuff3 As Integer
        Dim mojiBuff1 As Integer
        Dim mojiBuff2 As Integer
        Dim strReturn As String = String.Empty
        Dim strSBCS As String

        jefToShiftjis = String.Empty
        Do While i + 1 <= Len(strJef)
            If i + 3 <= Len(strJef) Then
                Try
                    ' The input is not cleaned. A non-hex group throws, sets blnError and returns
                    ' an empty result.
                    mojiBuff3 = Convert.ToInt32(Mid(strJef, i + 1, 4), 16)

                    Select Case mojiBuff3
                        Case &HA1A1 To &HFEFE
                            ' A four-digit value in A1A1-FEFE is taken as double-byte JEF, and
                            ' removing 0x80 from each byte gives JIS. For "B0A1", JIS is 0x30,
                            ' 0x21; 0x30 is even, so the trail is 0x21 + 0x7D = 0x9E, which is
                            ' 0x7F or more and gains one to 0x9F. The lead is (0x30 - 0x21) \ 2 +
                            ' 0x81 = 0x88, giving "889F", the inverse of shiftjisHexToJef.
                            mojiBuff1 = Convert.ToInt32(Mid(strJef, i + 1, 2), 16) - &H80
                            mojiBuff2 = Convert.ToInt32(Mid(strJef, i + 3, 2), 16) - &H80
                            'JIS conversion
                            If mojiBuff1 Mod 2 = 1 Then
                                mojiBuff2 = mojiBuff2 + &H1F
                            Else
                                mojiBuff2 = mojiBuff2 + &H7D
                            End If
                            If mojiBuff2 >= &H7F Then
                                mojiBuff2 = mojiBuff2 + &H1
                            End If
                            mojiBuff1 = (mojiBuff1 - &H21) \ 2 + &H81
                            If mojiBuff1 > &H9F Then
                                mojiBuff1 = mojiBuff1 + &H40
                            End If
                            strReturn = strReturn & Hex(mojiBuff1) & Hex(mojiBuff2)
                            i = i + 4
                        Case Else
                            strSBCS = ebcdicSbcsToShiftjis(Mid(strJef, i + 1, 2))
                            strReturn = strReturn & strSBCS
                            i = i + 2
                    End Select
                Catch ex As Exception
                    blnError = True
                    Exit Function
                End Try
            Else
                ' A trailing two digits are read as one single-byte code.
                If i + 1 <= Len(strJef) Then
                    strSBCS = ebcdicSbcsToShiftjis(Mid(strJef, i + 1, 2))
                    strReturn = strReturn & strSBCS
                    i = i + 2
                End If
            End If
        Loop
        jefToShiftjis = strReturn
    End Function

    ''' <summary>
    ''' UTF8º°ÄÑ»Û³Ş(16)¸Ş Ã·°½šØ°Ñ
    ''' </summary>
    Public Function utf8ToString(ByVal strUtf8Data As String) As String
        Dim mojiCount As Integer = 0
        Dim strBuff1 As String = String.Empty
        Dim strBuff2 As String = String.Empty
        utf8ToString = String.Empty
        ' The input is only upper-cased, not cleaned, so separators between bytes stop sequences
        ' from matching.
        strUtf8Data = StrConv(strUtf8Data, VbStrConv.Uppercase)
        ' Lead ranges are tried longest first: FC-FD six bytes, F8-FB five, F0-F7 four, E0-EF
        ' three, C0-DF two, 00-7F one. Each continuation byte must start with 8-B.
        Do While mojiCount + 1 <= Len(strUtf8Data)
            ' Mid past the end returns "", which fails every range test, so a short sequence
            ' cannot match a longer form.
            If Mid(strUtf8Data, mojiCount + 1, 1) = "F" And Mid(strUtf8Data, mojiCount + 2, 1) >= "C" And Mid(strUtf8Data, mojiCount + 2, 1) <= "D" And _
                Mid(strUtf8Data, mojiCount + 3, 1) >= "8" And Mid(strUtf8Data, mojiCount + 3, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 4, 1) >= "0" And Mid(strUtf8Data, mojiCount + 4, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 5, 1) >= "8" And Mid(strUtf8Data, mojiCount + 5, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 6, 1) >= "0" And Mid(strUtf8Data, mojiCount + 6, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 7, 1) >= "8" And Mid(strUtf8Data, mojiCount + 7, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 8, 1) >= "0" And Mid(strUtf8Data, mojiCount + 8, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 9, 1) >= "8" And Mid(strUtf8Data, mojiCount + 9, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 10, 1) >= "0" And Mid(strUtf8Data, mojiCount + 10, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 11, 1) >= "8" And Mid(strUtf8Data, mojiCount + 11, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 12, 1) >= "0" And Mid(strUtf8Data, mojiCount + 12, 1) <= "F" Then
                strBuff1 = utf8BinToUnicodeHex(Mid(strUtf8Data, mojiCount + 1, 12))
                mojiCount = mojiCount + 12
            ElseIf Mid(strUtf8Data, mojiCount + 1, 1) = "F" And Mid(strUtf8Data, mojiCount + 2, 1) >= "8" And Mid(strUtf8Data, mojiCount + 2, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 3, 1) >= "8" And Mid(strUtf8Data, mojiCount + 3, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 4, 1) >= "0" And Mid(strUtf8Data, mojiCount + 4, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 5, 1) >= "8" And Mid(strUtf8Data, mojiCount + 5, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 6, 1) >= "0" And Mid(strUtf8Data, mojiCount + 6, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 7, 1) >= "8" And Mid(strUtf8Data, mojiCount + 7, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 8, 1) >= "0" And Mid(strUtf8Data, mojiCount + 8, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 9, 1) >= "8" And Mid(strUtf8Data, mojiCount + 9, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 10, 1) >= "0" And Mid(strUtf8Data, mojiCount + 10, 1) <= "F" Then
                strBuff1 = utf8BinToUnicodeHex(Mid(strUtf8Data, mojiCount + 1, 10))
                mojiCount = mojiCount + 10
            ElseIf Mid(strUtf8Data, mojiCount + 1, 1) = "F" And Mid(strUtf8Data, mojiCount + 2, 1) >= "0" And Mid(strUtf8Data, mojiCount + 2, 1) <= "7" And _
                Mid(strUtf8Data, mojiCount + 3, 1) >= "8" And Mid(strUtf8Data, mojiCount + 3, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 4, 1) >= "0" And Mid(strUtf8Data, mojiCount + 4, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 5, 1) >= "8" And Mid(strUtf8Data, mojiCount + 5, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 6, 1) >= "0" And Mid(strUtf8Data, mojiCount + 6, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 7, 1) >= "8" And Mid(strUtf8Data, mojiCount + 7, 1) <= "B" And _
                Mid(strUtf8Data, mojiCount + 8, 1) >= "0" And Mid(strUtf8Data, mojiCount + 8, 1) <= "F" Then
                strBuff1 = utf8BinToUnicodeHex(Mid(strUtf8Data, mojiCount + 1, 8))
                mojiCount = mojiCount + 8
            ElseIf Mid(strUtf8Data, mojiCount + 1, 1) = "E" And Mid(strUtf8Data, mojiCount + 2, 1) >= "0" And Mid(strUtf8Data, mojiCount + 2, 1) <= "F" And _
                Mid(strUtf8Data, mojiCount + 3, 1) >= "8" And Mid(strUtf8Data, mojiCount + 3, 1) <= "B" And _
                 Mid(strUtf8Data, mojiCount + 4, 1) >= "0" And Mid(strUtf8Data, mojiCount + 4, 1) <= "F" And _
                 Mid(strUtf8Data, mojiCount + 5, 1) >= "8" And Mid(strUtf8Data, mojiCount + 5, 1) <= "B" And _
                 Mid(strUtf8Data, mojiCount + 6, 1) >= "0" And Mid(strUtf8Data, mojiCount + 6, 1) <= "F" Then
                strBuff1 = utf8BinToUnicodeHex(Mid(strUtf8Data, mojiCount + 1, 6))
                mojiCount = mojiCount + 6
            ElseIf Mid(strUtf8Data, mojiCount + 1, 1) >= "C" And Mid(strUtf8Data, mojiCount + 1, 1) <= "D" And Mid(strUtf8Data, mojiCount + 2, 1) >= "0" And Mid(strUtf8Data, mojiCount + 2, 1) <= "F" _
                And Mid(strUtf8Data, mojiCount + 3, 1) >= "8" And Mid(strUtf8Data, mojiCount + 3, 1) <= "B" And Mid(strUtf8Data, mojiCount + 4, 1) >= "0" And Mid(strUtf8Data, mojiCount + 4, 1) <= "F" Then
                strBuff1 = utf8BinToUnicodeHex(Mid(strUtf8Data, mojiCount + 1, 4))
                mojiCount = mojiCount + 4
            ElseIf Mid(strUtf8Data, mojiCount + 1, 1) >= "0" And Mid(strUtf8Data, mojiCount + 1, 1) <= "7" And Mid(strUtf8Data, mojiCount + 2, 1) >= "0" And Mid(strUtf8Data, mojiCount + 2, 1) <= "F" Then
                strBuff1 = utf8BinToUnicodeHex(Mid(strUtf8Data, mojiCount + 1, 2))
                mojiCount = mojiCount + 2
            Else
                ' A pair matching no form is flagged and skipped.
                blnError = True
                strBuff1 = String.Empty
                mojiCount = mojiCount + 2
            End If
            If strBuff1 <> String.Empty Then
                If strBuff1 <> "?" And Len(strBuff1) > 4 Then
                    utf8ToString = utf8ToString & unicodeHexToString(strBuff1)
                ElseIf strBuff1 <> "?" Then
                    utf8ToString = utf8ToString & ChrW(Convert.ToInt32(strBuff1, 16))
                Else
                    blnError = True
                End If
            End If
        Loop

    End Function

    ''' <summary>
    ''' UTF8º°ÄÑUnicodeÊŞÀ¼Ş1¸ŞÂ¯½ÆÊŞ Ã·°½šØ°Ñ
    ''' </summary>
    Private Function utf8BinToUnicodeHex(ByVal strUtf8Data As String) As String
        Dim mojiCount As Integer
        Dim strBuff1 As String = String.Empty
        Dim strBuff2 As String = String.Empty
        Dim strBuff3 As String = String.Empty
        utf8BinToUnicodeHex = String.Empty
        ' Each hex digit becomes four bits; characters outside 0-9 and A-F add nothing.
        For mojiCount = 1 To Len(strUtf8Data)
            Select Case Mid(strUtf8Data, mojiCount, 1)
                Case "0"
                    strBuff1 = strBuff1 + "0000"
                Case "1"
                    strBuff1 = strBuff1 + "0001"
                Case "2"
                    strBuff1 = strBuff1 + "0010"
                Case "3"
                    strBuff1 = strBuff1 + "0011"
                Case "4"
                    strBuff1 = strBuff1 + "0100"
                Case "5"
                    strBuff1 = strBuff1 + "0101"
                Case "6"
                    strBuff1 = strBuff1 + "0110"
                Case "7"
                    strBuff1 = strBuff1 + "0111"
                Case "8"
                    strBuff1 = strBuff1 + "1000"
                Case "9"
                    strBuff1 = strBuff1 + "1001"
                Case "A"
                    strBuff1 = strBuff1 + "1010"
                Case "B"
                    strBuff1 = strBuff1 + "1011"
                Case "C"
                    strBuff1 = strBuff1 + "1100"
                Case "D"
                    strBuff1 = strBuff1 + "1101"
                Case "E"
                    strBuff1 = strBuff1 + "1110"
                Case "F"
                    strBuff1 = strBuff1 + "1111"
            End Select
        Next
        ' A single byte keeps all eight bits, so "41" comes back as "41".
        If Len(strBuff1) = 8 Then
            strBuff2 = strBuff1
        ElseIf Len(strBuff1) = 16 Then
            ' Two-byte form 110xxxxx 10yyyyyy: five payload bits start at bit 4 and six at bit 11,
            ' and a leading "0" pads the eleven bits to twelve. "C3A9" gives 0 00011 101001, which
            ' is hex 0E9.
            strBuff2 = "0" + Mid(strBuff1, 4, 5) + Mid(strBuff1, 11, 6)
        Else
            ' Longer forms keep the four low bits of the lead byte and the six low bits of each
            ' following byte, padded on the left with zeros to whole hex digits. "E38182" gives
            ' 0011 000001 000010, which is hex 3042; "F09F9880" gives 00 0000 011111 011000 000000,
            ' which is hex 01F600.
            strBuff2 = Mid(strBuff1, 5, 4)
            For mojiCount = 9 To Len(strBuff1) - 7 Step 8
                strBuff2 = strBuff2 + Mid(strBuff1, mojiCount + 2, 6)
            Next
            strBuff2 = StrDup((4 - Len(strBuff2) Mod 4) Mod 4, "0") + strBuff2
        End If
        ' Bits go back to hex four at a time; bits past the last full group of four are not
        ' emitted.
        For mojiCount = 1 To Len(strBuff2) - 3 Step 4
            Select Case Mid(strBuff2, mojiCount, 4)
                Case "0000"
                    strBuff3 = strBuff3 + "0"
                Case "0001"
                    strBuff3 = strBuff3 + "1"
                Case "0010"
                    strBuff3 = strBuff3 + "2"
                Case "0011"
                    strBuff3 = strBuff3 + "3"
                Case "0100"
                    strBuff3 = strBuff3 + "4"
                Case "0101"
                    strBuff3 = strBuff3 + "5"
                Case "0110"
                    strBuff3 = strBuff3 + "6"
                Case "0111"
                    strBuff3 = strBuff3 + "7"
                Case "1000"
                    strBuff3 = strBuff3 + "8"
                Case "1001"
                    strBuff3 = strBuff3 + "9"
                Case "1010"
                    strBuff3 = strBuff3 + "A"
                Case "1011"
                    strBuff3 = strBuff3 + "B"
                Case "1100"
                    strBuff3 = strBuff3 + "C"
                Case "1101"
                    strBuff3 = strBuff3 + "D"
                Case "1110"
                    strBuff3 = strBuff3 + "E"
                Case "1111"
                    strBuff3 = strBuff3 + "F"
            End Select
        Next
        utf8BinToUnicodeHex = strBuff3
    End Function

    ''' <summary>
    ''' Ã‰ÅÂ¯½ÆUTF8/ÕÙ°ÀÊŞÀ¼Ş(bin) Ã·°½šØ°Ñ
    ''' </summary>
    Public Function utf8ToUnicode(ByVal strString As String, _
                                  ByVal strEscape As String, _
                                  ByVal blnAsciiConvert As Boolean) As String
        Dim i As Integer = 0
        Dim strBuff1 As String = String.Empty
        Dim strBuff2 As String = String.Empty
        Dim strReturn As String = String.Empty
        utf8ToUnicode = String.Empty
        Try
            ' Each hex pair becomes eight bits, zero-padded on the left. An odd last digit is
            ' ignored, and a non-hex pair sets blnError and returns empty.
            For i = 1 To Len(strString) - 1 Step 2
                strBuff1 = strBuff1 & Right(StrDup(8, "0") & Convert.ToString(Convert.ToInt32(Mid(strString, i, 2), 16), 2), 8)
            Next
        Catch ex As Exception
            blnError = True
            Exit Function
        End Try
        i = 0
        Do While i + 1 <= Len(strBuff1)
            ' Leading bits pick the sequence length, and payload bits skip the 10 prefix of each
            ' continuation byte at offsets 11, 19, 27 and on. A byte matching no lead pattern, a
            ' stray continuation byte included, is read alone.
            Select Case True
                Case Mid(strBuff1, i + 1, 7) = "1111110"
                    strBuff2 = Mid(strBuff1, i + 8, 1) & Mid(strBuff1, i + 11, 6) & Mid(strBuff1, i + 19, 6) & Mid(strBuff1, i + 27, 6) & Mid(strBuff1, i + 35, 6) & Mid(strBuff1, i + 43, 6)
                    i = i + 48
                Case Mid(strBuff1, i + 1, 6) = "111110"
                    strBuff2 = Mid(strBuff1, i + 7, 2) & Mid(strBuff1, i + 11, 6) & Mid(strBuff1, i + 19, 6) & Mid(strBuff1, i + 27, 6) & Mid(strBuff1, i + 35, 6)
                    i = i + 40
                Case Mid(strBuff1, i + 1, 5) = "11110"
                    strBuff2 = Mid(strBuff1, i + 6, 3) & Mid(strBuff1, i + 11, 6) & Mid(strBuff1, i + 19, 6) & Mid(strBuff1, i + 27, 6)
                    i = i + 32
                Case Mid(strBuff1, i + 1, 4) = "1110"
                    strBuff2 = Mid(strBuff1, i + 5, 4) & Mid(strBuff1, i + 11, 6) & Mid(strBuff1, i + 19, 6)
                    i = i + 24
                Case Mid(strBuff1, i + 1, 3) = "110"
                    strBuff2 = Mid(strBuff1, i + 4, 5) & Mid(strBuff1, i + 11, 6)
                    i = i + 16
                Case Else
                    strBuff2 = Mid(strBuff1, i + 1, 8)
                    i = i + 8
            End Select
            ' Only a single byte yields exactly eight bits (two bytes give 11, three give 16), so
            ' multi-byte characters always take the escape form; "E38182" becomes the trimmed
            ' escape followed by "3042". A single byte is escaped only when blnAsciiConvert is
            ' True and is otherwise emitted through Chr.
            If strBuff2.Length <> 8 Then
                strReturn = strReturn & strEscape.Trim() & StrConv(Convert.ToString(Convert.ToInt32(strBuff2, 2), 16), VbStrConv.Uppercase)
            Else
                If blnAsciiConvert = True Then
                    strReturn = strReturn & strEscape.Trim() & StrConv(Convert.ToString(Convert.ToInt32(strBuff2, 2), 16), VbStrConv.Uppercase)
                Else
                    strReturn = strReturn & Chr(Convert.ToInt32(strBuff2, 2))
                End If
            End If
        Loop
        Return strReturn
    End Function

    Public Function unicodeHexToString(strUnicodeHex As String) As String
        Dim i As Integer
        Dim strBuff As String = Trim(StrConv(strUnicodeHex, VbStrConv.Uppercase))
        Dim strBuff2 As String
        Dim strReturn As String = String.Empty
        Dim intCode1 As Integer
        Dim intHighSurrogate As Integer
        Dim intLowSurrogate As Integer
        ' Accepts four to six hex digits. A six-digit value must begin with 0 or 10, which keeps it
        ' at most 10FFFF.
        If Len(strBuff) < 4 Or Len(strBuff) > 6 Then
            blnError = True
            Return strReturn
        End If
        If Len(strBuff) = 6 Then
            If Mid(strBuff, 1, 1) <> "0" And Mid(strBuff, 1, 2) <> "10" Then
                blnError = True
                Return strReturn
            End If
        End If
        ' Right of five followed by Trim keeps the last five digits, or all four of a short value.
        ' With six digits the first was already checked, so every digit gets tested.
        strBuff2 = Trim(Right(Space(5) & strBuff, 5))
        For i = 1 To Len(strBuff2)
            Select Case Mid(strBuff2, i, 1)
                Case "0" To "9", "A" To "F"
                Case Else
                    blnError = True
                    Return strReturn
            End Select
        Next
        ' Values of five or six digits become a UTF-16 surrogate pair. For 1F600: 1F600 - 10000 =
        ' F600, high = D800 + F600 \ 400 = D83D, low = DC00 + F600 Mod 400 = DE00.
        If Len(strBuff) > 4 Then
            intCode1 = Convert.ToInt32(strBuff, 16) - &H10000
            intHighSurrogate = &HD800 + intCode1 \ &H400
            intLowSurrogate = &HDC00 + intCode1 Mod &H400
            strReturn = ChrW(intHighSurrogate) + ChrW(intLowSurrogate)
        Else
            strReturn = ChrW(Convert.ToInt32(strBuff, 16))
        End If
        Return strReturn
    End Function

    ''' <summary>
    ''' Converts a Shift-JIS single-byte hex pair to its EBCDIC hex pair.
    ''' </summary>
    Private Function shiftjisToEbcdicSbcs(ByVal strShiftjisData As String) As String
        Dim i As Integer
        Dim strChar As String = String.Empty
        For i = 1 To Len(EBCDIC_SBCS_TABLE(3))
            ' The two hex digits are matched against tables 4 and 5 at one position to find the
            ' character, whose EBCDIC digits then come from table 0's position. Every table-3
            ' character needs an entry in table 0, since otherwise i is 0 and Mid throws.
            If Mid(strShiftjisData, 1, 1) = Mid(EBCDIC_SBCS_TABLE(4), i, 1) And Mid(strShiftjisData, 2, 1) = Mid(EBCDIC_SBCS_TABLE(5), i, 1) Then
                strChar = Mid(EBCDIC_SBCS_TABLE(3), i, 1)
                Exit For
            End If
        Next
        ' Unmapped input returns an empty string and leaves blnError unchanged.
        If strChar = String.Empty Then
            shiftjisToEbcdicSbcs = String.Empty
        Else
            i = EBCDIC_SBCS_TABLE(0).IndexOf(strChar) + 1
            shiftjisToEbcdicSbcs = Mid(EBCDIC_SBCS_TABLE(1), i, 1) + Mid(EBCDIC_SBCS_TABLE(2), i, 1)
        End If
    End Function

    ''' <summary>
    ''' Converts an EBCDIC single-byte hex pair to its Shift-JIS hex pair.
    ''' </summary>
    Private Function ebcdicSbcsToShiftjis(ByVal strEbcdic As String) As String
        Dim i As Integer
        Dim strChar As String = String.Empty
        For i = 1 To Len(EBCDIC_SBCS_TABLE(1))
            ' The EBCDIC digits in tables 1 and 2 give the character, and its Shift-JIS digits
            ' come from tables 4 and 5. Every table-0 character needs an entry in table 3.
            If Mid(strEbcdic, 1, 1) = Mid(EBCDIC_SBCS_TABLE(1), i, 1) And Mid(strEbcdic, 2, 1) = Mid(EBCDIC_SBCS_TABLE(2), i, 1) Then
                strChar = Mid(EBCDIC_SBCS_TABLE(0), i, 1)
                Exit For
            End If
        Next
        ' Unmapped input returns an empty string and leaves blnError unchanged.
        If strChar = String.Empty Then
            ebcdicSbcsToShiftjis = String.Empty
        Else
            i = EBCDIC_SBCS_TABLE(3).IndexOf(strChar) + 1
            ebcdicSbcsToShiftjis = Mid(EBCDIC_SBCS_TABLE(4), i, 1) + Mid(EBCDIC_SBCS_TABLE(5), i, 1)
        End If
    End Function
End Module
