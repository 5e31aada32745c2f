''' <summary>
''' The screen around the conversions: choosing the input code, clearing, and the status bar.
''' </summary>
Public Class ScreenTests

    <Fact>
    Public Sub ChosenInputCodeIsTheOnlyWhiteInput()
        Dim form = StartForm()
        Try
            ' Each tuple holds a radio button, its input field, and whether vertical paste is on
            ' for it. Paste is on only for the four codes that have a vertical field.
            Dim codes = {(form.rbtString, form.txtString, False), (form.rbtShiftJis, form.txtShiftJisData, True),
                         (form.rbtJis, form.txtJisData, True), (form.rbtEbcdic, form.txtEbcdicData, True),
                         (form.rbtJef, form.txtJefData, True), (form.rbtUtf8, form.txtUtf8Data, False),
                         (form.rbtUnicode, form.txtUnicodeData, False)}
            For Each code In codes
                code.Item1.PerformClick()
                ' Only the chosen input field is white and takes a tab stop, and every other field
                ' loses both.
                For Each other In codes
                    Assert.Equal(other.Item2 Is code.Item2, other.Item2.TabStop)
                    Assert.Equal(other.Item2 Is code.Item2, other.Item2.BackColor = Color.White)
                Next
                Assert.Equal(code.Item3, form.cmdVertPaste.Enabled)
            Next
            ' The escape field stays white while Unicode, the last code chosen, is the input.
            ' Choosing JEF then whitens its vertical field too and leaves the escape field without
            ' a tab stop.
            Assert.Equal(Color.White, form.txtEscape.BackColor)
            form.rbtJef.PerformClick()
            Assert.Equal(Color.White, form.txtJefVert.BackColor)
            Assert.False(form.txtEscape.TabStop)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EscClearsEveryField()
        Dim form = StartForm()
        Try
            Convert(form, form.rbtString, form.txtString, "漢字")

            ' Esc clears the codes and brings back the key help in the status bar.
            PressKey(form, Keys.Escape)
            For Each field In {form.txtString, form.txtShiftJisData, form.txtShiftJisVert, form.txtJisData, form.txtJisVert,
                               form.txtEbcdicData, form.txtEbcdicVert, form.txtJefData, form.txtJefVert, form.txtUtf8Data, form.txtUnicodeData}
                Assert.Equal(String.Empty, field.Text)
            Next
            Assert.Equal("[F1] バージョン情報/[Ctrl]+C コピー/[Ctrl]+P 画面印刷", form.sbrStatus.Text)
            Assert.Equal(String.Empty, form.sbrLength.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StatusBarCountsCharactersAndNamesWhatTheyHold()
        Const Changed = "▼JIS X 0213:2004で字形変更された文字があります。"
        Const Added = "▼JIS X 0213:2004で追加された文字があります(変換できません)。"
        Dim form = StartForm()
        Try
            ' The length counts U+20B9F as one character, although it takes two UTF-16 units.
            Convert(form, form.rbtString, form.txtString, Char.ConvertFromUtf32(&H20B9F))
            Assert.Equal("1", form.sbrLength.Text)
            Assert.Equal("サロゲートペアを含む", form.sbrSurrogate.Text)
            Assert.Equal(Added, form.lblJIS2004.Text)

            ' A with its combining accent counts as one, so three chars give 2.
            Convert(form, form.rbtString, form.txtString, "A" & ChrW(&H301) & "逢")
            Assert.Equal("2", form.sbrLength.Text)
            Assert.Equal("結合文字を含む", form.sbrSurrogate.Text)
            Assert.Equal(Changed, form.lblJIS2004.Text)

            ' With neither a surrogate nor a combining mark, the note is blank. Both JIS X 0213
            ' notes are joined, with the changed one first.
            Convert(form, form.rbtString, form.txtString, "逢俱")
            Assert.Equal(String.Empty, form.sbrSurrogate.Text)
            Assert.Equal(Changed & Added, form.lblJIS2004.Text)
        Finally
            form.Close()
        End Try
    End Sub

End Class
