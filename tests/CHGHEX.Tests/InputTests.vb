''' <summary>
''' Input in each code: the input's radio button, its field and Enter. Expected codes come from
''' real converters: Python's cp932, iso2022_jp, euc_jp and utf-8, and ICU's ibm-930.
''' </summary>
Public Class InputTests

    ''' <summary>
    ''' 曜 (4BFE) and 玉 (45FD) sit in the last two cells of their lead byte.
    ''' </summary>
    <Fact>
    Public Sub EbcdicCodesOfTheLastCellsGoBothWays()
        Dim form = StartForm()
        Try
            ' Converting from the string to EBCDIC and back from those codes checks the last cells
            ' both ways, with 亜 as a code outside them.
            Convert(form, form.rbtString, form.txtString, "曜玉亜")
            Assert.Equal("4BFE45FD4867", form.txtEbcdicData.Text)

            Convert(form, form.rbtEbcdic, form.txtEbcdicData, "4BFE45FD4867")
            Assert.Equal("曜玉亜", form.txtString.Text)
            Assert.Equal("976A8BCA889F", form.txtShiftJisData.Text)
            Assert.StartsWith("[EBCDIC]", form.sbrStatus.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ShiftJisCodesFillEveryField()
        Dim form = StartForm()
        Try
            ' Spaces between the codes are skipped, and the single bytes 41 and B1 mix with the
            ' two-byte codes.
            Convert(form, form.rbtShiftJis, form.txtShiftJisData, "82A0 8ABF 41 B1")
            Assert.Equal("あ漢Aｱ", form.txtString.Text)
            ' The vertical field puts the first hex digit of each byte on the top line and the
            ' second digit below it. For example, 82 A0 8A BF 41 B1 gives 8A8B4B over 20AF11.
            Assert.Equal("8A8B4B" & vbCrLf & "20AF11", form.txtShiftJisVert.Text)
            ' ｱ comes out as the two-byte code 2522 and not as a single byte.
            Assert.Equal("24223441412522", form.txtJisData.Text)
            Assert.Equal("44814F58C181", form.txtEbcdicData.Text)
            Assert.Equal("A4A2B4C1C181", form.txtJefData.Text)
            Assert.Equal("E38182E6BCA241EFBDB1", form.txtUtf8Data.Text)
            ' The Unicode field keeps A as the letter itself rather than 41.
            Assert.Equal("30426F22AFF71", form.txtUnicodeData.Text)
            ' Shift JIS input leaves the status bar empty, while EBCDIC, JIS and JEF input start
            ' it with their bracketed names.
            Assert.Equal(String.Empty, form.sbrStatus.Text)

            ' 人 is 3F4D in JIS, and a tab is one byte below 0x10.
            Convert(form, form.rbtString, form.txtString, "人" & vbTab)
            Assert.Equal("906C09", form.txtShiftJisData.Text)
            Assert.Equal("3F4D09", form.txtJisData.Text)
            Assert.Equal("E4BABA09", form.txtUtf8Data.Text)

            ' An odd number of hex digits is refused as a whole, with no string and the
            ' unconvertible-code message.
            Convert(form, form.rbtShiftJis, form.txtShiftJisData, "82A")
            Assert.Equal(String.Empty, form.txtString.Text)
            Assert.Equal("変換できないコードが入力されました。", form.sbrStatus.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub JisAndJefCodesGiveTheStringBack()
        Dim form = StartForm()
        Try
            Convert(form, form.rbtJis, form.txtJisData, "30213441")
            Assert.Equal("亜漢", form.txtString.Text)
            Assert.Equal("889F8ABF", form.txtShiftJisData.Text)
            Assert.StartsWith("[JIS]", form.sbrStatus.Text)

            ' JEF here is JIS plus 8080. B0A1 less 8080 is 3021, the 亜 just read from JIS, and the
            ' single byte C1 is A, as in the EBCDIC field.
            Convert(form, form.rbtJef, form.txtJefData, "B0A1C1")
            Assert.Equal("亜A", form.txtString.Text)
            Assert.Equal("889F41", form.txtShiftJisData.Text)
            Assert.StartsWith("[JEF]", form.sbrStatus.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Utf8AndUnicodeCodesGiveTheStringBack()
        Dim form = StartForm()
        Try
            Convert(form, form.rbtUtf8, form.txtUtf8Data, "41E6BCA2")
            Assert.Equal("A漢", form.txtString.Text)
            Assert.Equal("418ABF", form.txtShiftJisData.Text)
            ' A four-byte UTF-8 sequence gives one character outside the BMP.
            Convert(form, form.rbtUtf8, form.txtUtf8Data, "F0A0AE9F")
            Assert.Equal(Char.ConvertFromUtf32(&H20B9F), form.txtString.Text)
            ' The bad pair ZZ is dropped, and the bytes around it still convert, with the code
            ' message in the status bar.
            Convert(form, form.rbtUtf8, form.txtUtf8Data, "41ZZ42")
            Assert.Equal("AB", form.txtString.Text)
            Assert.Equal("変換できないコードが入力されました。", form.sbrStatus.Text)

            Convert(form, form.rbtUnicode, form.txtUnicodeData, "6F22")
            Assert.Equal("漢", form.txtString.Text)
            Assert.Equal("E6BCA2", form.txtUtf8Data.Text)
            Convert(form, form.rbtUnicode, form.txtUnicodeData, "20B9F")
            Assert.Equal(Char.ConvertFromUtf32(&H20B9F), form.txtString.Text)

            form.txtEscape.Text = "\u"
            Convert(form, form.rbtUnicode, form.txtUnicodeData, "\u6F22\u5B57")
            Assert.Equal("漢字", form.txtString.Text)
            Assert.Equal("E6BCA2E5AD97", form.txtUtf8Data.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub VerticalPasteFillsTheInputAndConverts()
        Dim form = StartForm()
        Try
            form.rbtShiftJis.PerformClick()
            ' Each line holds one hex digit per byte, top digits first, so 8/A, B/F, 8/E and 9/A
            ' join into 8ABF8E9A, with spaces ignored.
            Clipboard.SetText("8B 89" & vbCrLf & "AF EA" & vbCrLf)
            form.cmdVertPaste.PerformClick()
            Assert.Equal("8ABF8E9A", form.txtShiftJisData.Text)
            Assert.Equal("漢字", form.txtString.Text)

            ' A single line, two lines of unequal length and three lines are each refused, leaving
            ' the string empty.
            For Each refused In {"8B89", "8B89" & vbCrLf & "AFE", "8B" & vbCrLf & "AF" & vbCrLf & "89"}
                Clipboard.SetText(refused)
                form.cmdVertPaste.PerformClick()
                Assert.Equal("▲貼り付けることができない形式です。", form.sbrStatus.Text)
                Assert.Equal(String.Empty, form.txtString.Text)
            Next
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnconvertibleInputIsReported()
        Dim form = StartForm()
        Try
            ' 한 has no Shift JIS code, so only the 41 for A is written and the status names an
            ' unconvertible character.
            Convert(form, form.rbtString, form.txtString, "A한")
            Assert.Equal("41", form.txtShiftJisData.Text)
            Assert.Equal("変換できない文字が入力されました。", form.sbrStatus.Text)

            ' Without an escape text, the digits 12 are refused whole, and the message begins by
            ' naming that case.
            Convert(form, form.rbtUnicode, form.txtUnicodeData, "12")
            Assert.Equal(String.Empty, form.txtString.Text)
            Assert.Equal(String.Empty, form.txtShiftJisData.Text)
            Assert.StartsWith("▲エスケープしない場合", form.sbrStatus.Text)

            form.txtEscape.Text = "\u"
            ' With escapes, the bad code becomes 〓 while the good one converts, and the message
            ' says that only part failed.
            Convert(form, form.rbtUnicode, form.txtUnicodeData, "\u6F22\uZZZZ")
            Assert.Equal("漢〓", form.txtString.Text)
            Assert.Equal("一部に変換できないコードが入力されました。", form.sbrStatus.Text)
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The module's Shift JIS and JEF hex calls, which the form does not use.
    ''' </summary>
    <Fact>
    Public Sub ShiftJisAndJefHexConvertEachOther()
        ' DBA1 less 8080 is JIS 5B21. The odd row 5B gives the lead (5B+1)/2+70 = 9E and the cell
        ' 21+1F = 40.
        Assert.Equal("B0A1", shiftjisHexToJef("889F"))
        Assert.Equal("889F", jefToShiftjis("B0A1"))
        Assert.Equal("9E40", jefToShiftjis("DBA1"))
    End Sub

End Class
