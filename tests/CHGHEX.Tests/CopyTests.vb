''' <summary>
''' The copy boxes and the copies they make.
''' </summary>
Public Class CopyTests

    <Fact>
    Public Sub CopyAllBoxFollowsEveryItemBox()
        Dim form = StartForm()
        Try
            ' Copy-all ticks the item boxes, and unticking any one of them clears it. Reticking
            ' brings it back, so it stays ticked only while all of them are.
            Click(form.chkCopyAll)
            Assert.True(form.chkEbcdicVert.Checked And form.chkJefData.Checked)
            For Each box In {form.chkEbcdicVert, form.chkJefData}
                Click(box)
                Assert.False(form.chkCopyAll.Checked)
                Click(box)
                Assert.True(form.chkCopyAll.Checked)
            Next
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DoubleClickAndCopyButtonCopyTheirField()
        Dim form = StartForm()
        Try
            Convert(form, form.rbtString, form.txtString, "漢字")

            ' Double-click copies the field's text. The JEF vertical button copies the top and
            ' bottom hex digits of B4C1BBFA as two lines.
            DoubleClick(form.txtShiftJisData)
            Assert.Equal("8ABF8E9A", Clipboard.GetText())
            form.cmdCopyJefVert.PerformClick()
            Assert.Equal("BCBF" & vbCrLf & "41BA", Clipboard.GetText())
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CtrlCCopiesTheTickedFieldsInOrder()
        Dim form = StartForm()
        Try
            Convert(form, form.rbtString, form.txtString, "漢字")
            Click(form.chkUnicodeData)
            Click(form.chkString)

            ' Focus is in a text box, so a True from PressKey shows that the form made the copy
            ' and the box did not.
            Assert.Same(form.txtString, form.ActiveControl)
            Assert.True(PressKey(form, Keys.Control Or Keys.C))
            Assert.Equal("漢字" & vbCrLf & vbCrLf & "6F225B57" & vbCrLf & vbCrLf & vbCrLf, Clipboard.GetText())
        Finally
            form.Close()
        End Try
    End Sub

End Class
