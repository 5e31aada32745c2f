''' <summary>
''' The keys that the status bar offers: [F1] the version box and [Ctrl]+P the screen print.
''' </summary>
Public Class KeyTests

    <Fact>
    Public Sub F1OpensTheVersionBoxAndOkClosesIt()
        Dim form = StartForm()
        Dim title As String = Nothing, product As String = Nothing, description As String = Nothing
        ' The version box holds PressKey until it closes. This timer, started first, reads the box
        ' from inside that wait and clicks OK, and its saved values are checked after PressKey
        ' returns.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick,
            Sub()
                closer.Stop()
                Dim box = Application.OpenForms.OfType(Of frmAbout).Single()
                title = box.Text
                product = box.lblProductName.Text
                description = box.lblDescription.Text
                box.cmdOK.PerformClick()
            End Sub
        Try
            closer.Start()
            PressKey(form, Keys.F1)

            Assert.Equal("バージョン情報", title)
            Assert.Equal("CHGHEX", product)
            Assert.Equal(Global.CHGHEX.My.Resources.Resources.Description, description)
            ' No version box stays open, and the main form still converts afterwards.
            Assert.Empty(Application.OpenForms.OfType(Of frmAbout))
            Convert(form, form.rbtString, form.txtString, "A")
            Assert.Equal("41", form.txtShiftJisData.Text)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CtrlPPrintsTheWindowToTheDefaultPrinter()
        ' The default printer is expected to write PDFs into this folder, and files that were
        ' there before the print are left out.
        Dim folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before = If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf"), {})
        Dim form = StartForm()
        Try
            Convert(form, form.rbtString, form.txtString, "漢字")
            ' Lets the form paint the converted text, since the print copies the window from the
            ' screen.
            Application.DoEvents()
            PressKey(form, Keys.Control Or Keys.P)

            Dim printed As String() = {}
            ' Polls for up to 60 × 500 ms = 30 s. A new file counts only once it has some length.
            For i = 1 To 60
                If Directory.Exists(folder) Then
                    printed = Directory.GetFiles(folder, "*.pdf").Except(before).Where(Function(f) New FileInfo(f).Length > 0).ToArray()
                End If
                If printed.Length > 0 Then Exit For
                Threading.Thread.Sleep(500)
            Next
            Assert.Single(printed)
        Finally
            form.Close()
        End Try
    End Sub

End Class
