''' <summary>
''' The start (tables and settings) and string input. Expected codes come from real converters:
''' Python's cp932, iso2022_jp (after NFKC, as code page 50220 widens half-width katakana),
''' euc_jp (JEF is JIS + 8080) and utf-8, and ICU's ibm-930 for EBCDIC.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub SettingsChangedInOneSessionAreBackInTheNext()
        Dim form = StartForm()
        form.rbtUnicode.PerformClick()
        form.txtEscape.Text = "\u"
        Click(form.chkShiftjisVert)
        Click(form.chkJefData)
        Click(form.chkChangeASCII)
        form.Close()

        form = StartForm(keepSettings:=True)
        Try
            Assert.True(form.rbtUnicode.Checked)
            Assert.Equal(Color.White, form.txtUnicodeData.BackColor)
            Assert.Equal("\u", form.txtEscape.Text)
            Assert.True(form.chkShiftjisVert.Checked)
            Assert.True(form.chkJefData.Checked)
            Assert.False(form.chkString.Checked)
            Assert.True(form.chkChangeASCII.Checked)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TypedStringFillsEveryCode()
        Dim form = StartForm()
        Try
            Convert(form, form.rbtString, form.txtString, "Aｱ漢字")

            Assert.Equal("41B18ABF8E9A", form.txtShiftJisData.Text)
            Assert.Equal("4B8B89" & vbCrLf & "11AFEA", form.txtShiftJisVert.Text)
            Assert.Equal("41252234413B7A", form.txtJisData.Text)
            Assert.Equal("C1814F5848F2", form.txtEbcdicData.Text)
            Assert.Equal("C181B4C1BBFA", form.txtJefData.Text)
            Assert.Equal("41EFBDB1E6BCA2E5AD97", form.txtUtf8Data.Text)
            Assert.Equal("AFF716F225B57", form.txtUnicodeData.Text)
            Assert.Equal("4", form.sbrLength.Text)
        Finally
            form.Close()
        End Try
    End Sub

End Class
