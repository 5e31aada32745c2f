''' <summary>
''' The copy boxes and the copies they make.
''' </summary>
Public Class CopyTests

    <Fact>
    Public Sub CopyAllBoxFollowsEveryItemBox()
        Dim form = StartForm()
        Try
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

End Class
