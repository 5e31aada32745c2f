''' <summary>
''' Input in each code: the input's radio button, its field and Enter. Expected codes come from
''' real converters: Python's cp932, iso2022_jp, euc_jp and utf-8, and ICU's ibm-930.
''' </summary>
Public Class InputTests

    Private Shared Function Convert(form As frmCHGHEX, code As RadioButton, field As TextBox, text As String) As frmCHGHEX
        code.PerformClick()
        field.Text = text
        PressKey(form, Keys.Enter)
        Return form
    End Function

    ''' <summary>
    ''' 曜 (4BFE) and 玉 (45FD) sit in the last two cells of their lead byte.
    ''' </summary>
    <Fact>
    Public Sub EbcdicCodesOfTheLastCellsGoBothWays()
        Dim form = StartForm()
        Try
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

End Class
